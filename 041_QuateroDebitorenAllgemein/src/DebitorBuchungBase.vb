' Holds one row of DebiVerw_Buchungen, keyed by m_ID, where -1 marks a booking not yet stored.
' Nachlesen fills the fields from the row with that ID. Speichern writes them back and chooses
' UPDATE or INSERT by looking the ID up through ExistsInDb. Before writing, SetDebitorVorzeichen
' sets the amount's sign from the KontoEvrovan account unless the caller keeps its own sign. The
' account moves to and from the database as its enum member name through KontoEvrovanBezeichnung.
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient

Public Class DebitorBuchungBase

    Public Sub Nachlesen()
        ' A booking still at ID -1 has no row to read. If an ID matches no row, the fields keep
        ' their values.
        If m_ID = -1 Then Exit Sub
        ' m_ID is a Long, so the concatenated filter can only contain a number.
        Dim table As DataTable = SqlConnector.GetData("SELECT * FROM DebiVerw_Buchungen WHERE ID=" & m_ID)
        If table.Rows.Count > 0 Then
            m_ID = table.Rows(0)("ID")
            m_RechNr = UtilString.NZ(table.Rows(0)("RechNr"))
            m_KdNr = UtilInt.NZ(table.Rows(0)("KdNr"))
            m_VorgNr = UtilString.NZ(table.Rows(0)("VorgNr"))
            m_Datum = UtilString.NZ(table.Rows(0)("Datum"), "01.01.1900")
            m_Betrag = UtilDouble.NZ(table.Rows(0)("Betrag"))
            m_KontoFiBu = UtilString.NZ(table.Rows(0)("KontoFiBu"))
            ' The setter parses the stored name into the enum. Enum.Parse throws for an empty
            ' name or one that is not a DebitorEvrovanKonto member.
            KontoEvrovanBezeichnung = UtilString.NZ(table.Rows(0)("KontoEvrovan"))
            m_Bemerkung = UtilString.NZ(table.Rows(0)("Bemerkung"))
            ' OPBerechnung and FiBuGebucht are assigned without an NZ helper, so a NULL in these
            ' columns throws an InvalidCastException.
            m_OPBerechnung = table.Rows(0)("OPBerechnung")
            m_FiBuGebucht = table.Rows(0)("FiBuGebucht")
        End If
    End Sub

    ''' <summary>
    ''' Speichern und Anlegen von Buchungen based of ID.
    ''' Betrag-Vorzeichen richtet sich nach KontoEvrovan.
    ''' </summary>
    ''' <param name="ÜbergenesVorzeichen">Eigenes Vorzeichen übernehmen, not recommended</param>
    Public Sub Speichern(Optional ByVal ÜbergenesVorzeichen As Boolean = False)
        Dim preCmd As New SqlCommand
        preCmd.Connection = SqlConnector.GetSqlCon
        ' @ID is used only by the UPDATE. The INSERT omits the ID column and leaves its value to
        ' the database.
        preCmd.Parameters.AddWithValue("@ID", m_ID)
        preCmd.Parameters.AddWithValue("@RechNr", m_RechNr)
        preCmd.Parameters.AddWithValue("@KdNr", m_KdNr)
        preCmd.Parameters.AddWithValue("@VorgNr", m_VorgNr)
        preCmd.Parameters.AddWithValue("@Datum", m_Datum)
        ' Without ÜbergenesVorzeichen, the stored sign comes only from KontoEvrovan. Example:
        ' a Schlussrechnung of 1190 or -1190 is stored as -1190.
        If ÜbergenesVorzeichen Then
            preCmd.Parameters.AddWithValue("@Betrag", m_Betrag)
        Else
            preCmd.Parameters.AddWithValue("@Betrag", SetDebitorVorzeichen(m_Betrag, m_KontoEvrovan))
        End If
        preCmd.Parameters.AddWithValue("@KontoFiBu", m_KontoFiBu)
        ' The account is stored by its member name. Renaming a DebitorEvrovanKonto member
        ' therefore breaks Nachlesen and the literal account filters in DebitorBase for rows
        ' already stored.
        preCmd.Parameters.AddWithValue("@KontoEvrovan", KontoEvrovanBezeichnung)
        preCmd.Parameters.AddWithValue("@Bemerkung", m_Bemerkung)
        preCmd.Parameters.AddWithValue("@OPBerechnung", m_OPBerechnung)
        preCmd.Parameters.AddWithValue("@FiBuGebucht", m_FiBuGebucht)
        preCmd.Parameters.AddWithValue("@KST", UtilString.NZ(m_KST))
        ' The generated ID is not read back after an INSERT, so m_ID stays -1. Calling Speichern
        ' again on the same object inserts a second row.
        If ExistsInDb() Then
            preCmd.CommandText = "UPDATE DebiVerw_Buchungen SET RechNr=@RechNr, KdNr=@KdNr, " & _
                                " VorgNr=@VorgNr, Datum=@Datum, Betrag=@Betrag, KontoFiBu=@KontoFiBu, KontoEvrovan=@KontoEvrovan, " & _
                                " Bemerkung=@Bemerkung, OPBerechnung=@OPBerechnung, FiBuGebucht=@FiBuGebucht, KST=@KST " & _
                                " WHERE ID=@ID"
        Else
            preCmd.CommandText = "INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan," & _
                                " Bemerkung, OPBerechnung, FiBuGebucht, KST) " & _
                                " VALUES(@RechNr, @KdNr, @VorgNr, @Datum, @Betrag, @KontoFiBu, @KontoEvrovan," & _
                                " @Bemerkung, @OPBerechnung, @FiBuGebucht, @KST)"
        End If
        preCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' sichert EvrovanKonto-abhängig das richtige Vorzeichen des Wertes zu
    ''' </summary>
    ''' <returns>Double (signed)</returns>
    Private Function SetDebitorVorzeichen(ByVal Betrag As Double, ByVal EvrovanKonto As DebitorEvrovanKonto) As Double
        Select Case EvrovanKonto
            ' The range depends on the numeric order of DebitorEvrovanKonto, so a member added
            ' between Aufwendungsersatz and ZahlungAusfall is stored negative too. Every
            ' account not listed is stored positive, e.g. -50 becomes 50.
            Case DebitorEvrovanKonto.Schlussrechnung, DebitorEvrovanKonto.Abschlagrechnung, DebitorEvrovanKonto.Gutschriftverbuchung,
                 DebitorEvrovanKonto.Aufwendungsersatz To DebitorEvrovanKonto.ZahlungAusfall
                Return Math.Abs(Betrag) * -1
            Case Else
                Return Math.Abs(Betrag)
        End Select
    End Function

    Private Function ExistsInDb() As Boolean
        ' Any non-Nothing result from SqlConnector.DLookUp counts as an existing row.
        Dim result As Object = SqlConnector.DLookUp("ID", "DebiVerw_Buchungen", "ID=" & m_ID)
        If result Is Nothing Then Return False
        Return True
    End Function

#Region "Properties"
    ''' <summary>
    ''' -1 means no stored row: Nachlesen skips it, and Speichern inserts for it.
    ''' </summary>
    Protected m_ID As Long = -1
    Protected m_RechNr As String
    Protected m_KdNr As Integer
    Protected m_VorgNr As String
    Protected m_Datum As DateTime
    Protected m_Betrag As Double
    Protected m_KontoFiBu As String
    Protected m_KontoEvrovan As DebitorEvrovanKonto
    Protected m_Bemerkung As String
    Protected m_OPBerechnung As Boolean
    Protected m_FiBuGebucht As Boolean
    ''' <summary>
    ''' Starts as an empty string and is written by Speichern as the KST column.
    ''' </summary>
    Protected m_KST As String = ""

    '"Properties for table DebiVerw_Buchungen"
    Public Property ID() As Long
        Get
            Return m_ID
        End Get
        Set(ByVal value As Long)
            m_ID = value
        End Set
    End Property

    Public Property RechNr() As String
        Get
            Return m_RechNr
        End Get
        Set(ByVal value As String)
            m_RechNr = value
        End Set
    End Property

    ''' <summary>
    ''' The property is a String over an Integer field. The getter returns the number as text, so
    ''' 4711 gives "4711", and a non-numeric string in the setter throws an InvalidCastException.
    ''' </summary>
    Public Property KdNr() As String
        Get
            Return m_KdNr
        End Get
        Set(ByVal value As String)
            m_KdNr = value
        End Set
    End Property

    Public Property VorgNr() As String
        Get
            Return m_VorgNr
        End Get
        Set(ByVal value As String)
            m_VorgNr = value
        End Set
    End Property

    Public Property Datum() As DateTime
        Get
            Return m_Datum
        End Get
        Set(ByVal value As DateTime)
            m_Datum = value
        End Set
    End Property

    Public Property Betrag() As Double
        Get
            Return m_Betrag
        End Get
        Set(ByVal value As Double)
            m_Betrag = value
        End Set
    End Property

    Public Property KontoFiBu() As String
        Get
            Return m_KontoFiBu
        End Get
        Set(ByVal value As String)
            m_KontoFiBu = value
        End Set
    End Property
    Public Property KontoEvrovan() As DebitorEvrovanKonto
        Get
            Return m_KontoEvrovan
        End Get
        Set(ByVal value As DebitorEvrovanKonto)
            m_KontoEvrovan = value
        End Set
    End Property
    Public Property KontoEvrovanBezeichnung() As String
        Get
            ' Enum.GetName returns Nothing for a value that is not a defined member.
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), m_KontoEvrovan)
        End Get
        Set(ByVal value As String)
            ' Enum.Parse is case-sensitive here and also accepts a numeric string such as "3".
            m_KontoEvrovan = System.Enum.Parse(GetType(DebitorEvrovanKonto), value)
        End Set
    End Property
    Public Property Bemerkung() As String
        Get
            Return m_Bemerkung
        End Get
        Set(ByVal value As String)
            m_Bemerkung = value
        End Set
    End Property
    Public Property OPBerechnung() As Boolean
        Get
            Return m_OPBerechnung
        End Get
        Set(ByVal value As Boolean)
            m_OPBerechnung = value
        End Set
    End Property
    Public Property FiBuGebucht() As Boolean
        Get
            Return m_FiBuGebucht
        End Get
        Set(ByVal value As Boolean)
            m_FiBuGebucht = value
        End Set
    End Property
    Public Property KST() As String
        Get
            Return m_KST
        End Get
        Set(ByVal value As String)
            m_KST = value
        End Set
    End Property
#End Region

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Only sets the key. Call Nachlesen to load the row.
    ''' </summary>
    Public Sub New(ByVal ID As Long)
        m_ID = ID
    End Sub

End Class
