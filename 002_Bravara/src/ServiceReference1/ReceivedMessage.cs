namespace Bravara.ServiceReference1 {

    /// <summary>A message received by the SMS service, as ISmsService.GetReceivedMessages returns it
    /// (no member is read by the program).</summary>
    [System.Runtime.Serialization.DataContract(Namespace = "http://sapack.ir")]
    public partial class ReceivedMessage {
    }
}
