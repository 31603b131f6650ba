/*
 * A SOAP client for the SMS web service, built on SoapHttpClientProtocol. The constructor takes
 * the service URL from appSettings, and SendMessage posts one synchronous call through Invoke,
 * returning the first element of the reply as a string array. The CompletedEventArgs classes each
 * hold the raw results array of one operation and cast its first element when Result is read.
 * Their constructors are internal, so only code in this assembly creates them.
 */
using System.Web.Services;
using System.Web.Services.Protocols;

namespace Bravara.mesapak.api {

    /// <summary>
    /// Client of the SMS web service (namespace http://sapack.ir) that Frm_ER_SMS and FormRep send
    /// texts through: SendMessage returns one id per recipient, or a short error code. The address
    /// is the appSettings entry "Bravara.mesapak.api.ISmsService" (the README points it at this machine).
    /// </summary>
    [WebServiceBinding(Name = "BasicHttpBinding_ISmsService", Namespace = "http://sapack.ir")]
    public partial class ISmsService : SoapHttpClientProtocol {

        public ISmsService() {
            // ConfigurationManager.AppSettings gives null when the key is absent, so the fallback
            // URL after ?? is used only then. A key that is present but empty is kept as an empty
            // Url.
            this.Url = System.Configuration.ConfigurationManager.AppSettings["Bravara.mesapak.api.ISmsService"]
                ?? "http://127.0.0.1:8085/SmsService.svc";
        }

        /// <summary>
        /// The SOAP action, the wrapped literal style and the request and response namespaces
        /// together decide the shape of the message. All of them must match the service contract,
        /// or the call fails or binds no values.
        /// </summary>
        [SoapDocumentMethod("http://sapack.ir/ISmsService/SendMessage", RequestNamespace = "http://sapack.ir",
            ResponseNamespace = "http://sapack.ir", Use = System.Web.Services.Description.SoapBindingUse.Literal,
            ParameterStyle = SoapParameterStyle.Wrapped)]
        public string[] SendMessage(string username, string password, string senderNumber, string[] recipientNumbers, string message, int saveType) {
            // Invoke blocks the calling thread until the reply or a fault arrives. The argument
            // array must follow the order of the method's parameters, because values are mapped to
            // the SOAP parameters by position.
            object[] results = this.Invoke("SendMessage", new object[] { username, password, senderNumber, recipientNumbers, message, saveType });
            return (string[])results[0];
        }
    }

    public partial class SendMessageCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        private readonly object[] results;
        internal SendMessageCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { this.results = results; }
        /// <summary>
        /// RaiseExceptionIfNecessary throws before the array is touched: a
        /// TargetInvocationException wrapping Error when the call failed, or an
        /// InvalidOperationException when it was cancelled. Result is therefore only read after a
        /// successful call.
        /// </summary>
        public string[] Result { get { this.RaiseExceptionIfNecessary(); return (string[])this.results[0]; } }
    }

    public partial class SendMessagesCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        private readonly object[] results;
        internal SendMessagesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { this.results = results; }
        /// <summary>
        /// Guarded the same way as SendMessage's result, by RaiseExceptionIfNecessary, then cast to
        /// a string array.
        /// </summary>
        public string[] Result { get { this.RaiseExceptionIfNecessary(); return (string[])this.results[0]; } }
    }

    public partial class GetDeliveryStatusesCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        private readonly object[] results;
        internal GetDeliveryStatusesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { this.results = results; }
        /// <summary>
        /// Follows the same pattern: the first result element cast to string[].
        /// </summary>
        public string[] Result { get { this.RaiseExceptionIfNecessary(); return (string[])this.results[0]; } }
    }

    public partial class GetCreditCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        private readonly object[] results;
        internal GetCreditCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { this.results = results; }
        /// <summary>
        /// Unlike the other operations, GetCredit's result is a single string, not an array.
        /// </summary>
        public string Result { get { this.RaiseExceptionIfNecessary(); return (string)this.results[0]; } }
    }

    public partial class GetReceivedMessagesCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        private readonly object[] results;
        internal GetReceivedMessagesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { this.results = results; }
        /// <summary>
        /// The first result element is cast to an array of ReceivedMessage, the partial class
        /// declared below.
        /// </summary>
        public ReceivedMessage[] Result { get { this.RaiseExceptionIfNecessary(); return (ReceivedMessage[])this.results[0]; } }
    }

    /// <summary>A message received by the SMS service (no member is read by the program).</summary>
    public partial class ReceivedMessage {
    }
}
