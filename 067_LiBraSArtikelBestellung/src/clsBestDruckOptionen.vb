''' <summary>
''' Holds the print options for orders as Boolean flags read from custom properties. Assigning a
''' non-Nothing Connection reloads every flag through LoadVariablen, so the flags reflect the
''' settings as they were at that assignment or at an explicit LoadVariablen call.
''' </summary>
Public Class clsBestDruckOptionen
    Private objConnection As SqlClient.SqlConnection
    Public Property Connection() As SqlClient.SqlConnection
        Get
            Return Me.objConnection
        End Get
        Set(ByVal Value As SqlClient.SqlConnection)
            Me.objConnection = Value
            ' Assigning Nothing only clears the field, and the flags keep their previously loaded
            ' values.
            If Value Is Nothing = False Then
                Me.LoadVariablen()
            End If
        End Set
    End Property
    Public Property PreiseDrucken() As Boolean
    Public Property BestellNrDrucken() As Boolean
    Public Property RabattDrucken() As Boolean
    Public Property MatchcodeDrucken() As Boolean
    Public Property AutorDrucken() As Boolean
    Public Property VerlagDrucken() As Boolean
    Public Property AbholernameDrucken() As Boolean
    Public Property AbsenderBeiBestellung As Boolean
    Public Property AbsenderBeiRemission As Boolean
    Public Sub LoadVariablen()
        ' Each setting defaults to "0" when it is absent, so these flags are False unless the
        ' property holds a nonzero value; for example, "1" gives True.
        Me.PreiseDrucken = Belletra.Basis.Variables.GlobalVar.GetCustomPropertyDefault("Artikel_BestellungMitPreis", "0") <> 0
        Me.BestellNrDrucken = Belletra.Basis.Variables.GlobalVar.GetCustomPropertyDefault("LiefBestNrDrucken", "0") <> 0
        Me.RabattDrucken = Belletra.Basis.Variables.GlobalVar.GetCustomPropertyDefault("RabattAufBestDrucken", "0") <> 0
        Me.MatchcodeDrucken = Belletra.Basis.Variables.GlobalVar.GetCustomPropertyDefault("MatchcodeAufBestDrucken", "0") <> 0
        Me.AutorDrucken = Belletra.Basis.Variables.GlobalVar.GetCustomPropertyDefault("AutorAufBestDrucken", "0") <> 0
        Me.VerlagDrucken = Belletra.Basis.Variables.GlobalVar.GetCustomPropertyDefault("VerlagAufBestDrucken", "0") <> 0
        Me.AbholernameDrucken = Belletra.Basis.Variables.GlobalVar.GetCustomPropertyDefault("BestellungAbholerDrucken", "0") <> 0

        ' The test is inverted here: an absent or zero setting yields True and 1 yields False, so
        ' these two flags are on by default.
        Me.AbsenderBeiBestellung = Belletra.Basis.Variables.GlobalVar.GetCustomPropertyDefault("Bestellung_AbsWeg", "0") = 0
        Me.AbsenderBeiRemission = Belletra.Basis.Variables.GlobalVar.GetCustomPropertyDefault("Anfrage_AbsWeg", "0") = 0
    End Sub
End Class
