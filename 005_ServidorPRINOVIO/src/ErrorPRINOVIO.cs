/*
 * Fault detail sent to clients when an operation fails: a short title plus a detailed message.
 */
using System.Runtime.Serialization;
using System.ServiceModel;

 namespace ServidorPRINOVIO
{
     [DataContract]
	   public class ErrorPRINOVIO
        {
            [DataMember]
            public string titulo { get; set; }
            [DataMember]
            public string Mensaje { get; set; }
        }

}
