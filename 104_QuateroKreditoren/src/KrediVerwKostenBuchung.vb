' Holds one split posting of a creditor invoice, with invoice number, supplier, project, cost
' centre, amounts, remark and booked flag, and writes it to the table
' Auftrag_Kreditoren_SplittNachkalk. Callers fill the fields through the properties and then call
' Speichern, which picks UPDATE or INSERT from the ID. Both statements share one set of
' parameters, and the supplier number goes to the LiefNummer column. The object keeps no link to
' the database between calls.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms

Public Class KrediVerwKostenBuchung

#Region "Eigenschaften"
    ''' <summary>
    ''' Decides what Speichern does: zero, the default from the parameterless constructor, leads to
    ''' an insert, and a positive value updates the row with that ID.
    ''' </summary>
    Private m_ID As Integer
    Private m_RechNr As String
    Private m_LiefNr As Integer
    Private m_ProjektNr As String
    Private m_KST As String
    Private m_Betrag As Double
    Private m_Bemerkung As String
    Private m_Gebucht As Boolean
    Private m_NettoBetrag As Double
    Private m_KST_LfdNr As Integer
    Private m_Art As String
    Private m_Hauswährung As Integer
    Private m_RechDatum As Date

#End Region

#Region "KONSTRUKTOR"
    ''' <summary>
    ''' Leaves m_ID at 0, so a later Speichern inserts a new row.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Only the ID is set here, and the other fields keep their defaults until the properties are
    ''' assigned. Speichern then writes every one of them over the existing row.
    ''' </summary>
    Public Sub New(ID As Integer)
        m_ID = ID
    End Sub
#End Region

#Region "Speichern"
    Public Sub Speichern()
        Dim cmd As New SqlCommand
        ' The connection comes from the shared connector and is used as returned, without opening
        ' or closing it here.
        cmd.Connection = KrediConnect.SqlConnector.GetSqlCon

        ' All thirteen parameters are added before the statement is chosen, so both branches use
        ' the same set. Only the UPDATE text refers to @ID.
        cmd.Parameters.AddWithValue("@ID", m_ID)
        cmd.Parameters.AddWithValue("@RechNr", m_RechNr)
        cmd.Parameters.AddWithValue("@LiefNr", m_LiefNr)
        cmd.Parameters.AddWithValue("@ProjektNr", m_ProjektNr)
        cmd.Parameters.AddWithValue("@KST", m_KST)
        cmd.Parameters.AddWithValue("@Betrag", m_Betrag)
        cmd.Parameters.AddWithValue("@Bemerkung", m_Bemerkung)
        cmd.Parameters.AddWithValue("@Gebucht", m_Gebucht)
        cmd.Parameters.AddWithValue("@NettoBetrag", m_NettoBetrag)
        cmd.Parameters.AddWithValue("@KST_LfdNr", m_KST_LfdNr)
        cmd.Parameters.AddWithValue("@Art", m_Art)
        cmd.Parameters.AddWithValue("@Hauswährung", m_Hauswährung)
        cmd.Parameters.AddWithValue("@RechDatum", m_RechDatum)

        ' For example, ID 17 updates row 17, while an ID of 0 or below takes the INSERT branch.
        If m_ID > 0 Then
            cmd.CommandText = "UPDATE Auftrag_Kreditoren_SplittNachkalk SET RechNr=@RechNr, LiefNummer=@LiefNr, " & _
                              " ProjektNr=@ProjektNr, KST=@KST, Betrag=@Betrag, Bemerkung=@Bemerkung, Gebucht=@Gebucht, " & _
                              " NettoBetrag=@NettoBetrag, KST_LfdNr=@KST_LfdNr, Art=@Art, Hauswährung=@Hauswährung, RechDatum=@RechDatum " & _
                              " WHERE ID=@ID"
            ' The affected-row count is ignored, so an ID that matches no row changes nothing and
            ' raises no error.
            cmd.ExecuteNonQuery()

        Else
            ' The ID column is left out, so the database supplies it. The new key is not read
            ' back, so m_ID stays 0 and a second Speichern call inserts another row.
            cmd.CommandText = "INSERT INTO Auftrag_Kreditoren_SplittNachkalk (RechNr, LiefNummer, ProjektNr, KST, Betrag, Bemerkung, Gebucht, NettoBetrag, KST_LfdNr, Art, Hauswährung, RechDatum) " & _
                               " VALUES(@RechNr, @LiefNr, @ProjektNr, @KST, @Betrag, @Bemerkung, @Gebucht, @NettoBetrag, @KST_LfdNr, @Art, @Hauswährung, @RechDatum)"
            cmd.ExecuteNonQuery()

        End If
    End Sub
#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Setting this before Speichern switches the call between insert and update.
    ''' </summary>
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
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

    Public Property LiefNr() As Integer
        Get
            Return m_LiefNr
        End Get
        Set(ByVal value As Integer)
            m_LiefNr = value
        End Set
    End Property

    Public Property ProjektNr() As String
        Get
            Return m_ProjektNr
        End Get
        Set(ByVal value As String)
            m_ProjektNr = value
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

    Public Property Betrag() As Double
        Get
            Return m_Betrag
        End Get
        Set(ByVal value As Double)
            m_Betrag = value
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

    Public Property Gebucht() As Boolean
        Get
            Return m_Gebucht
        End Get
        Set(ByVal value As Boolean)
            m_Gebucht = value
        End Set
    End Property

    Public Property NettoBetrag() As Double
        Get
            Return m_NettoBetrag
        End Get
        Set(ByVal value As Double)
            m_NettoBetrag = value
        End Set
    End Property

    Public Property KST_LfdNr() As Integer
        Get
            Return m_KST_LfdNr
        End Get
        Set(ByVal value As Integer)
            m_KST_LfdNr = value
        End Set
    End Property

    Public Property Art() As String
        Get
            Return m_Art
        End Get
        Set(ByVal value As String)
            m_Art = value
        End Set
    End Property

    Public Property Hauswährung() As Integer
        Get
            Return m_Hauswährung
        End Get
        Set(ByVal value As Integer)
            m_Hauswährung = value
        End Set
    End Property

    Public Property RechDatum() As Date
        Get
            Return m_RechDatum
        End Get
        Set(ByVal value As Date)
            m_RechDatum = value
        End Set
    End Property

#End Region
End Class
