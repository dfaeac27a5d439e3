/*
 * Carries a query result table across the service boundary as a data contract.
 */
using System.Data;
using System.Runtime.Serialization;


namespace ServidorPRINOVIO
{
 [DataContract]
	   public class DataPRINOVIO
        {
            [DataMember]
            public DataTable Informacion { get; set; } 
      
        }
    
}
