''' <summary>Which messages the address gets by e-mail or SMS (order received, error, goods received).</summary>
Public Class AdrDetailsNachricht
    Inherits AdrDetailsFelder

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        MyBase.New(nAdresse, nMainForm, {"?Nachricht_Bestelleingang_eMail", "?Nachricht_Bestelleingang_SMS", "?Nachricht_Fehlermeldung_eMail",
                                        "?Nachricht_Fehlermeldung_SMS", "?Nachricht_Wareneingang_eMail", "?Nachricht_Wareneingang_SMS"})
    End Sub
End Class
