' Builds a SOAP proxy that is pointed at the chosen server on construction.
Imports BelleTra.WebService.SOAP

Public Class SoapClass
    Inherits Item4bitWebservice
    Public Sub New(ServerNr As Integer)
        Debug.WriteLine("SoapClass.New()")
        Module1.ServiceInit(Me, ServerNr, UrlTyp.SOAP)
    End Sub
End Class
