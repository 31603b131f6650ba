namespace Bravara.mesapak.api {
    
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.9157")]
    public delegate void GetReceivedMessagesCompletedEventHandler(object sender, GetReceivedMessagesCompletedEventArgs e);
}
