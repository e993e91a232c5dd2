' Represents one plannable resource row of pm_Objekte, together with the SQL that creates, deletes
' and lists such rows. Instances are plain value holders filled through the properties. Anlegen
' writes the current field values as a new row, while Delete, GetTerminCount and GetObjekte read
' or remove rows by RessourceId or type. The shared GetNextNummer and GetNextRessSortID supply the
' next RessourceId and SortId, which callers set before Anlegen, as tpProjektObjektProvider does.
' GruppenZuordnungAnlegen rewrites a group's membership rows in pm_RessGruppen.
Imports Quatero.Basis.Datentypen
Public Class tpObjekt
    Protected m_RessourceId As Integer

    Protected m_Bezeichnung As String
    Protected m_TypId As tpObjekttypId
    ''' <summary>
    ''' Neither written by Anlegen nor filled by GetObjekte; it is only held for callers.
    ''' </summary>
    Protected m_TypBezeichnung As String
    Protected m_AngestelltenNr As Integer
    Protected m_Farbe As Integer
    Protected m_SortId As Integer ' = 999 -> Standard VBDAL        'Neue Felder für VB.NET-Interface
    ''' <summary>
    ''' Filled from the Aktiviert column by tpProjektObjektProvider.GetObjektToProjekt; Anlegen does
    ''' not store it.
    ''' </summary>
    Protected m_Visible As Boolean
    Protected m_ProjektNr As String
    ''' <summary>
    ''' Persisted as the enum member's name. If it is never set it stays 0, which is no member, so
    ''' Anlegen writes the text "0".
    ''' </summary>
    Protected m_ProjektArt As tpProjektObjektProvider.ProjektArt

    Public Sub New()
        m_Farbe = &HFFFFFF       'Farbe auf Weiß setzen
        m_SortId = 999
    End Sub
    Public Sub New(ByVal RessId As Integer)
        m_Farbe = &HFFFFFF       'Farbe auf Weiß setzen
        m_SortId = 999
        m_RessourceId = RessId

    End Sub

    ''' <summary>
    ''' Inserts the current fields as a new row through parameters. The RessourceId is written as
    ''' given and is not generated here. Errors are shown in a message box and swallowed, so the
    ''' caller gets no signal that the insert failed.
    ''' </summary>
    Public Sub Anlegen()
        Try
            Dim adoCmd As New SqlClient.SqlCommand
            With adoCmd
                .Connection = tpConnect.SqlConnector.GetSqlCon()
                .CommandText = "INSERT INTO pm_Objekte (RessourceId, Bezeichnung, AngestelltenNr, TypId, Farbe, SortId, " & _
                                "ProjektNr, ProjektArt) " & _
                                " VALUES(@RessourceId, @Bezeichnung, @AngestelltenNr, @TypId, @Farbe, @SortId, " & _
                                "@ProjektNr, @ProjektArt)"

                .Parameters.AddWithValue("@RessourceId", UtilString.NZ(m_RessourceId, 0))
                .Parameters.AddWithValue("@Bezeichnung", UtilString.NZLeft(m_Bezeichnung, 50))
                .Parameters.AddWithValue("@AngestelltenNr", UtilString.NZ(m_AngestelltenNr, DBNull.Value))
                .Parameters.AddWithValue("@TypId", UtilString.NZ(m_TypId, 1))
                .Parameters.AddWithValue("@Farbe", UtilString.NZ(m_Farbe, &HFFFFFF))
                .Parameters.AddWithValue("@SortId", UtilString.NZ(m_SortId, 999))
                .Parameters.AddWithValue("@ProjektNr", UtilString.NZLeft(m_ProjektNr, 20))
                .Parameters.AddWithValue("@ProjektArt", m_ProjektArt.ToString())
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox("#tpObjekt.Anlegen#" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "!!! Fehler !!!")
        End Try
    End Sub

    ''' <summary>
    ''' Counts the resource's bookings first. A positive count blocks the delete only when Meldung
    ''' is True; in that case a message is shown and False is returned. With Meldung False the row
    ''' is deleted whatever the count, and True is returned. There is no Try here, so database
    ''' errors reach the caller.
    ''' </summary>
    Public Function Delete(Optional ByVal Meldung As Boolean = False) As Boolean
        Dim TermCount As Integer

        TermCount = GetTerminCount()
        If TermCount > 0 And Meldung = True Then
            MsgBox("Ressource kann nicht gelöscht werden, da " & TermCount & " Termin(e) zu dieser Ressource existieren!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Return False
        End If

        Dim adoCmd As New SqlClient.SqlCommand
        With adoCmd
            .Connection = tpConnect.SqlConnector.GetSqlCon()
            .CommandText = "DELETE FROM pm_Objekte WHERE RessourceId=" & m_RessourceId
            .ExecuteNonQuery()
        End With

        Return True
    End Function

    ''' <summary>
    ''' Counts bookings by loading every matching pm_RessourcenBelegung row and taking the table's
    ''' row count.
    ''' </summary>
    Public Function GetTerminCount() As Integer
        Dim dtRecs As DataTable

        dtRecs = tpConnect.SqlConnector.GetData("SELECT RessourceId, ProjektId, TeilaufgabeNr FROM pm_RessourcenBelegung WHERE RessourceId=" & m_RessourceId)
        Return dtRecs.Rows.Count
    End Function

    ''' <summary>
    ''' ISNULL turns an empty table into 0, so the first id is 1; if the highest RessourceId is 42,
    ''' the result is 43. The number is only read, not reserved.
    ''' </summary>
    Public Shared Function GetNextNummer() As Integer
        Dim dtRecs As DataTable

        dtRecs = tpConnect.SqlConnector.GetData("SELECT Isnull(MAX(RessourceId), 0) As MaxRessId FROM pm_Objekte")
        If dtRecs.Rows.Count > 0 Then
            Return dtRecs.Rows(0)("MaxRessId") + 1
        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' Uses the same scheme for SortId: a highest value of 999 gives 1000, so a new object sorts
    ''' after all existing ones in GetObjekte.
    ''' </summary>
    Public Shared Function GetNextRessSortID() As Integer
        Dim dtRecs As DataTable

        dtRecs = tpConnect.SqlConnector.GetData("SELECT Isnull(MAX(SortID), 0) As MaxSortId FROM pm_Objekte")
        If dtRecs.Rows.Count > 0 Then
            Return dtRecs.Rows(0)("MaxSortId") + 1
        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' Forwards the enum value as its integer to the overload below.
    ''' </summary>
    Public Shared Function GetObjekte(ByVal TypId As tpObjekttypId) As List(Of tpObjekt)
        Return GetObjekte(CInt(TypId))
    End Function

    Public Shared Function GetObjekte(ByVal TypId As Integer) As List(Of tpObjekt)
        Try
            Dim Objekttyp As tpObjekttyp = New tpObjekttyp(TypId)
            Dim listObjekte As List(Of tpObjekt) = New List(Of tpObjekt)
            Dim dtRecs As DataTable
            Dim objObjekt As tpObjekt
            Dim dtRow As DataRow

            ' The filter comes from tpObjekttyp.GetSqlFilter: type 0 gives "TypId>0", meaning all
            ' types, and any other type n gives "TypId=n". The list keeps the SortId order of the
            ' rows.
            dtRecs = tpConnect.SqlConnector.GetData("SELECT * FROM pm_Objekte WHERE TypId" & Objekttyp.GetSqlFilter & " ORDER BY SortId")
            If dtRecs.Rows.Count > 0 Then
                For Each dtRow In dtRecs.Rows
                    ' Only RessourceId, Bezeichnung, TypId and SortId are copied. Colour, employee
                    ' number, project fields and Visible keep the constructor defaults.
                    objObjekt = New tpObjekt
                    objObjekt.RessourceId = CType(UtilString.NZ(dtRow("RessourceId"), 0), Integer)
                    objObjekt.Bezeichnung = UtilString.NZ(dtRow("Bezeichnung"))
                    objObjekt.TypId = CType(UtilString.NZ(dtRow("TypId"), 0), Integer)
                    objObjekt.SortId = CType(UtilString.NZ(dtRow("SortId"), 0), Integer)
                    listObjekte.Add(objObjekt)
                Next
            End If

            GetObjekte = listObjekte
        Catch ex As Exception
            ' On any error the message is shown and Nothing is returned, so callers must handle
            ' Nothing as well as an empty list.
            MsgBox("#tpConnect:GetObjekte# " & vbCrLf & Err.Description, MsgBoxStyle.Critical, Nothing)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Replaces a group's members: every row with this group as GruppeDadId is deleted, then one
    ''' row is inserted per list entry. An empty list leaves the group without members.
    ''' </summary>
    Public Shared Sub GruppenZuordnungAnlegen(ByVal GruppeRessId As Integer, ByVal listObjekte As List(Of tpObjekt))
        Dim adoCmd As New SqlClient.SqlCommand

        With adoCmd
            .Connection = tpConnect.SqlConnector.GetSqlCon()
            .CommandText = "DELETE FROM pm_RessGruppen WHERE GruppeDadId=" & GruppeRessId
            .ExecuteNonQuery()

            For Each objObjekt As tpObjekt In listObjekte
                'In einer Gruppe sind nur Objekte (keine Gruppen!), daher einfaches INSERT, kein UPDATE notwendig
                .CommandText = "INSERT INTO pm_RessGruppen (GruppeDadId, GruppeSonId) VALUES(@GruppeDadId, @GruppeSonId)"
                ' The same command object is reused for each insert, so the previous parameters
                ' must be cleared or the names would be added twice.
                .Parameters.Clear()
                .Parameters.AddWithValue("@GruppeDadId", GruppeRessId)
                .Parameters.AddWithValue("@GruppeSonId", objObjekt.RessourceId)
                .ExecuteNonQuery()
            Next
        End With
    End Sub

    ''' <summary>
    ''' The text form is the description, which is Nothing if Bezeichnung was never set.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return m_Bezeichnung
    End Function

#Region "Properties"
    Public Property RessourceId() As Integer
        Get
            Return m_RessourceId
        End Get
        Set(ByVal Value As Integer)
            m_RessourceId = Value
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal Value As String)
            m_Bezeichnung = Value
        End Set
    End Property

    Public Property TypId() As tpObjekttypId
        Get
            Return m_TypId
        End Get
        Set(ByVal Value As tpObjekttypId)
            m_TypId = Value
        End Set
    End Property

    Public Property TypBezeichnung() As String
        Get
            Return m_TypBezeichnung
        End Get
        Set(ByVal Value As String)
            m_TypBezeichnung = Value
        End Set
    End Property

    Public Property AngestelltenNr() As Integer
        Get
            Return m_AngestelltenNr
        End Get
        Set(ByVal Value As Integer)
            m_AngestelltenNr = Value
        End Set
    End Property

    Public Property Farbe() As Integer
        Get
            Return m_Farbe
        End Get
        Set(ByVal Value As Integer)
            m_Farbe = Value
        End Set
    End Property

    Public Property SortId() As Integer
        Get
            Return m_SortId
        End Get
        Set(ByVal Value As Integer)
            m_SortId = Value
        End Set
    End Property
    Public Property Visible() As Boolean
        Get
            Return m_Visible
        End Get
        Set(ByVal Value As Boolean)
            m_Visible = Value
        End Set
    End Property
    Public Property ProjektNr() As String
        Get
            Return m_ProjektNr
        End Get
        Set(ByVal Value As String)
            m_ProjektNr = Value
        End Set
    End Property

    Public Property ProjektArt() As tpProjektObjektProvider.ProjektArt
        Get
            Return m_ProjektArt
        End Get
        Set(ByVal Value As tpProjektObjektProvider.ProjektArt)
            m_ProjektArt = Value
        End Set
    End Property
#End Region

End Class
