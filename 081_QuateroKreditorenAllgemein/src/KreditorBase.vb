Imports Quatero.Adressen.Allgemein

''' <summary>
''' An incoming invoice's header, keyed by RechNr and LiefNr together (the supplier's invoice
''' number is unique per supplier only). The payables part builds on it.
''' </summary>
Public Class KreditorBase

    Protected m_RechNr As String
    Protected m_LiefNr As Integer
    Protected m_RechDatum As DateTime

    ''' <summary>
    ''' The supplier's address; suppliers are kept in address group 1, as customers are.
    ''' </summary>
    Public Function GetAdresse() As Adresse
        Dim adr As New Adresse
        adr.Nummer = LiefNr
        adr.Gruppe = AdrGruppe.Kunde
        adr.Nachlesen()
        Return adr
    End Function

    ''' <summary>
    ''' True when this supplier's invoice number stands in KrediVerw_Rechnungen.
    ''' </summary>
    Public Shared Function ExistsInDb(ByVal RechNr As String, ByVal LiefNr As Integer) As Boolean
        Dim cmd As System.Data.SqlClient.SqlCommand = Quatero.Basis.Datenbank.SqlConnect.CreateSqlCommand()
        cmd.CommandText = "SELECT ID FROM KrediVerw_Rechnungen WHERE RechNr=@RechNr AND LiefNr=@LiefNr"
        cmd.Parameters.AddWithValue("@RechNr", If(RechNr, ""))
        cmd.Parameters.AddWithValue("@LiefNr", LiefNr)
        Return cmd.ExecuteScalar() IsNot Nothing
    End Function

    Public Property RechNr() As String
        Get
            Return m_RechNr
        End Get
        Set(ByVal value As String)
            m_RechNr = value
        End Set
    End Property

    Public Property LiefNr() As Integer
        Get
            Return m_LiefNr
        End Get
        Set(ByVal value As Integer)
            m_LiefNr = value
        End Set
    End Property

    Public Property RechDatum() As DateTime
        Get
            Return m_RechDatum
        End Get
        Set(ByVal value As DateTime)
            m_RechDatum = value
        End Set
    End Property

End Class
