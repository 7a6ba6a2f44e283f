' Declares the completion callbacks for the BSWS web-service proxy's asynchronous calls: balance
' queries, a dynamic sender ID check, a password change and three SMS submission variants. Each
' handler receives the sender plus an event-args object named after the same operation, which is
' where the outcome of the finished call is read.
Namespace BSWS
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub BSAcBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As BSAcBalanceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub BSAcBalanceExtCompletedEventHandler(ByVal sender As Object, ByVal e As BSAcBalanceExtCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub BSAcIsDynamicSenderIDCompletedEventHandler(ByVal sender As Object, ByVal e As BSAcIsDynamicSenderIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub BSChangePwdCompletedEventHandler(ByVal sender As Object, ByVal e As BSChangePwdCompletedEventArgs)
    
    ''' <summary>
    ''' Each SMS submission variant has its own handler type tied to its own event-args type, so a
    ''' handler is written for one specific variant rather than shared across all three by name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub SubmitSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SubmitSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub SubmitSMSDLTCompletedEventHandler(ByVal sender As Object, ByVal e As SubmitSMSDLTCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub SubmitSMSICompletedEventHandler(ByVal sender As Object, ByVal e As SubmitSMSICompletedEventArgs)
    
End Namespace
