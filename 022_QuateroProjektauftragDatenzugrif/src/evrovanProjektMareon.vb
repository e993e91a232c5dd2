' Ties the cart-position base class to the name "Mareon" and adds one call that creates a cart for
' sending under the code "M".
Imports Quatero.Basis.Allgemein
Public Class evrovanProjektMareon
    Inherits quateroWarenkorbPosition
#Region "Versand"

    ''' <summary>
    ''' Mareonbuch muss per Hand angemeldet werden
    ''' </summary>
    Public Function CreateMareonVorgang() As Integer
        ' Passes the base method's Integer result straight through; the other arguments stay blank
        ' or zero.
        Return CreateWarenkorbFürVersenden("M", "", "", 0, "")
    End Function


#End Region

    Sub New(objCon As SqlClient.SqlConnection)
        MyBase.New(objCon, "Mareon")
    End Sub

End Class
