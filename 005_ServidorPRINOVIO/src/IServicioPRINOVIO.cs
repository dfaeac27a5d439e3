/*
 * Service contract with two operations, each declaring ErrorPRINOVIO as its fault: one runs a
 * non-query statement, the other returns selected rows.
 */
using System.ServiceModel;

namespace ServidorPRINOVIO
{
    [ServiceContract]
    public interface IServicioPRINOVIO
    {
        
        [FaultContract(typeof(ErrorPRINOVIO))]
        [OperationContract]
        bool Operacion(string cadena, string operacion);
    
        [FaultContract(typeof(ErrorPRINOVIO))]
        [OperationContract]
        DataPRINOVIO DevuelveDTS(string cadena, string campos, string tabla, string condicion);

    
    }
}
