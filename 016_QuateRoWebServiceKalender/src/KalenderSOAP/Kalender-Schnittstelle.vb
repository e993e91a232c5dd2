' Nine delegate types define the handler signatures for the completion events of the calendar web
' service's asynchronous calls, one per operation. Each handler receives the sending object and an
' event-args object typed to that operation. Assign or subscribe a method with this exact
' signature. The types carry no logic of their own. The events that use them are raised by
' whichever client class declares them, once a pending call ends in success, error or
' cancellation.
Namespace KalenderSOAP
    ''' <summary>
    ''' Handler for the completion of the asynchronous customer-creation call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0")>  _
    Public Delegate Sub AnlegenKalenderKundeCompletedEventHandler(ByVal sender As Object, ByVal e As AnlegenKalenderKundeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0")>  _
    Public Delegate Sub GetAnzahlKalenderCompletedEventHandler(ByVal sender As Object, ByVal e As GetAnzahlKalenderCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0")>  _
    Public Delegate Sub GetAuthUrlCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuthUrlCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0")>  _
    Public Delegate Sub GetServerDateTimeCompletedEventHandler(ByVal sender As Object, ByVal e As GetServerDateTimeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0")>  _
    Public Delegate Sub KalenderListeCompletedEventHandler(ByVal sender As Object, ByVal e As KalenderListeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0")>  _
    Public Delegate Sub StapelEintragenCompletedEventHandler(ByVal sender As Object, ByVal e As StapelEintragenCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0")>  _
    Public Delegate Sub StapelLoeschenCompletedEventHandler(ByVal sender As Object, ByVal e As StapelLoeschenCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0")>  _
    Public Delegate Sub TermineLesenCompletedEventHandler(ByVal sender As Object, ByVal e As TermineLesenCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0")>  _
    Public Delegate Sub UpdateKalenderKundeCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateKalenderKundeCompletedEventArgs)
End Namespace
