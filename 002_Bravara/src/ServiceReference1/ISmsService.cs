namespace Bravara.ServiceReference1 {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://sapack.ir", ConfigurationName="ServiceReference1.ISmsService")]
    public interface ISmsService {
        
        [System.ServiceModel.OperationContractAttribute(Action="http://sapack.ir/ISmsService/SendMessage", ReplyAction="http://sapack.ir/ISmsService/SendMessageResponse")]
        string[] SendMessage(string username, string password, string senderNumber, string[] recipientNumbers, string message, int saveType);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://sapack.ir/ISmsService/SendMessages", ReplyAction="http://sapack.ir/ISmsService/SendMessagesResponse")]
        string[] SendMessages(string username, string password, string senderNumber, string[] recipientNumbers, string[] messages, int saveType);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://sapack.ir/ISmsService/GetDeliveryStatuses", ReplyAction="http://sapack.ir/ISmsService/GetDeliveryStatusesResponse")]
        string[] GetDeliveryStatuses(string username, string password, long[] messageIds);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://sapack.ir/ISmsService/GetCredit", ReplyAction="http://sapack.ir/ISmsService/GetCreditResponse")]
        string GetCredit(string username, string password, int messageEncoding);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://sapack.ir/ISmsService/GetReceivedMessages", ReplyAction="http://sapack.ir/ISmsService/GetReceivedMessagesResponse")]
        ReceivedMessage[] GetReceivedMessages(string username, string password, string fromDateTime);
    }
}
