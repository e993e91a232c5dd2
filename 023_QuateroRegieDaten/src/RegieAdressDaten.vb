' Holds one customer's address fields for a Regie order and derives e-mail addresses by querying
' the Adressen table through RegieAuftrag.SqlConnector. Email builds on RechnungsEmail, so both
' read the database on every access instead of caching. Init returns the object to a blank state.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

Public Class RegieAdressDaten
    Implements IRegieAdressDaten

    Public Property KundenNummer As Integer Implements IRegieAdressDaten.KundenNummer
    Public Property Gruppe As Short Implements IRegieAdressDaten.Gruppe
    Public Property Anrede As String Implements IRegieAdressDaten.Anrede
    Public Property Suchname As String Implements IRegieAdressDaten.Suchname
    Public Property Name1 As String Implements IRegieAdressDaten.Name1
    Public Property Name2 As String Implements IRegieAdressDaten.Name2
    Public Property Name3 As String Implements IRegieAdressDaten.Name3
    Public Property Name4 As String Implements IRegieAdressDaten.Name4
    Public Property Straße As String Implements IRegieAdressDaten.Straße
    Public Property Land As String Implements IRegieAdressDaten.Land
    Public Property PLZ As String Implements IRegieAdressDaten.PLZ
    Public Property Ort As String Implements IRegieAdressDaten.Ort
    Public Property Telefon As String Implements IRegieAdressDaten.Telefon
    Public Property Telefax As String Implements IRegieAdressDaten.Telefax
    Public Property Handy As String Implements IRegieAdressDaten.Handy

    Public ReadOnly Property RechnungsEmail As String
        Get
            ' The filter always uses Gruppe 1, not the Gruppe property, so a customer number of 42
            ' gives "Nummer=42 AND Gruppe=1". When UtilDouble.NumLeer reports the number as empty,
            ' no query runs.
            If Not UtilDouble.NumLeer(KundenNummer) Then Return NZ(RegieAuftrag.SqlConnector.DLookUp("RechnungsMail", "Adressen", "Nummer=" & KundenNummer & " AND Gruppe=" & 1))
            Return ""
        End Get
    End Property

    Public ReadOnly Property Email As String
        Get
            Dim mailAdresse As String = ""
            If Not UtilDouble.NumLeer(KundenNummer) Then
                mailAdresse = RechnungsEmail
                ' The invoice address wins, and the general email column is read only when the
                ' invoice address is empty.
                If IsStringLeer(mailAdresse) Then mailAdresse = NZ(RegieAuftrag.SqlConnector.DLookUp("email", "Adressen", "Nummer=" & KundenNummer & " AND Gruppe=" & 1))
            End If
            Return mailAdresse
        End Get
    End Property

    ''' <summary>
    ''' Numbers are reset to zero and texts to empty strings rather than Nothing.
    ''' </summary>
    Public Sub Init() Implements IRegieAdressDaten.Init
        KundenNummer = 0
        Gruppe = 0
        Anrede = ""
        Suchname = ""
        Name1 = ""
        Name2 = ""
        Name3 = ""
        Name4 = ""
        Straße = ""
        Land = ""
        PLZ = ""
        Ort = ""
        Telefon = ""
        Telefax = ""
        Handy = ""
    End Sub

End Class
