' Rebuilds, for one order, a temporary selection table holding each distinct non-empty SortKey
' from Auftrag_Aufmaß_Mengen with gewaehlt set to 0, then loads it into a typed DataTable for
' binding. Any column edit in that table raises PropertyChanged for GewaehlteAufmassBemerkungen,
' whose getter joins the selected SortKeys. Edits go back to the database through Update or
' SaveChanges. SetAuftragNr must run first; the constructor does this.
Option Compare Text

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Projektauftrag.Datenzugriff.tblTMPAufmassPosBemWahl
Imports Quatero.Projektauftrag.Datenzugriff.tblTMPAufmassPosBemWahlTableAdapter

Public Class clsTMPAufmassPosBemerkungWahl
    Implements INotifyPropertyChanged
    Dim objCol As New Collection
    ''' <summary>
    ''' Both are set by SetAuftragNr and replaced on each call; they are Nothing until then.
    ''' </summary>
    Dim objDA As tblTMPAufmassPosBemWahlTableAdapter.tblTMPAufmassPosBemWahlTableAdapter
    Dim objDS As tblTMPAufmassPosBemWahl.TMPAuftrag_Aufmass_Pos_BemerkungwahlDataTable

    Property Projektauftrag As clsProjektauftrag
    Property AuftragStatus As evrovanProjektauftrag.TypAuftragStatus
    Property Connection As SqlConnection

    Public Sub SetAuftragNr(ProgID As String, AuftragNr As String)
        ' Uses status 40 and an empty SonstKey as defaults.
        SetAuftragNr(ProgID, AuftragNr, 40, "")
    End Sub
    Public Sub SetAuftragNr(ProgID As String, AuftragNr As String, AuftragStatus As Integer, SonstKey As String)
        'Tabelle neu einlesen, alle Pos, die für die Aufmass_Auftrag_Nr da sind und die noch nicht aktualisiert wurden
        Dim Cmd As New SqlClient.SqlCommand
        With Cmd
            .Connection = New SqlConnection(GetConnectionString)
            .Connection.Open()
            .CommandType = CommandType.Text
            ' Nothing becomes an empty string, so these keys match rows stored with empty values.
            .Parameters.AddWithValue("@ProgID", If(ProgID, ""))
            .Parameters.AddWithValue("@AuftragNr", If(AuftragNr, ""))
            .Parameters.AddWithValue("@SonstKey", If(SonstKey, ""))
            ' Deleting first discards earlier rows and their gewaehlt flags, so each load starts
            ' with nothing selected. AuftragStatus is an Integer, so it is concatenated into the
            ' SQL text rather than passed as a parameter.
            .CommandText = "DELETE FROM TMPAuftrag_Aufmass_Pos_Bemerkungwahl WHERE ProgID=@ProgID AND AuftragNr=@AuftragNr AND AuftragStatus=" & AuftragStatus & " AND SonstKey=@SonstKey"
            .ExecuteNonQuery()
            ' GROUP BY yields one row per SortKey. For example, Mengen rows with SortKeys A, A, B
            ' and an empty one insert two rows, A and B.
            .CommandText = "INSERT INTO TMPAuftrag_Aufmass_Pos_Bemerkungwahl(ProgID,AuftragNr,AuftragStatus,SonstKey,SortKey,gewaehlt)" & _
                            " SELECT @ProgID AS ProgID, Aufmaß_Mengen_AuftragNr, " & AuftragStatus & " AS AuftragStatus,@SonstKey AS SonstKey,ISNULL(SortKey,'') AS SKey,0 as gewaehlt" & _
                            " FROM Auftrag_Aufmaß_Mengen" & _
                            " WHERE Aufmaß_Mengen_AuftragNr=@AuftragNr AND ISNULL(SortKey,'')<>''" & _
                            " AND NOT EXISTS(SELECT AuftragNr FROM TMPAuftrag_Aufmass_Pos_Bemerkungwahl WHERE ProgID=@ProgID AND AuftragNr=@AuftragNr AND AuftragStatus=" & AuftragStatus & " AND SonstKey=@SonstKey AND SortKey=Auftrag_Aufmaß_Mengen.SortKey)" & _
                            " GROUP BY Aufmaß_Mengen_AuftragNr,ISNULL(SortKey,'')" & _
                            " ORDER BY ISNULL(SortKey,'')"
            .ExecuteNonQuery()
            ' objDA keeps this connection, which is closed below, for later calls to Update.
            objDA = New tblTMPAufmassPosBemWahlTableAdapter.tblTMPAufmassPosBemWahlTableAdapter(Cmd.Connection)
            objDS = New tblTMPAufmassPosBemWahl.TMPAuftrag_Aufmass_Pos_BemerkungwahlDataTable
            objDA.Fill(objDS, ProgID, AuftragNr, AuftragStatus, SonstKey)
            .Connection.Close()

            ' The handler is attached to the new table; the previous table is no longer referenced
            ' here.
            AddHandler objDS.ColumnChanged, New System.Data.DataColumnChangeEventHandler(AddressOf DataColumnChanged)
        End With
    End Sub

    Sub SaveChanges()
        ' Writes through a fresh adapter and connection rather than objDA.
        Using DA As New tblTMPAufmassPosBemWahlTableAdapter.tblTMPAufmassPosBemWahlTableAdapter(New SqlConnection(GetConnectionString()))
            DA.Update(objDS)
        End Using

    End Sub

    ''' <summary>
    ''' Any column change on any row signals the joined selection text.
    ''' </summary>
    Private Sub DataColumnChanged(sender As Object, e As EventArgs)
        PropertyChanged("GewaehlteAufmassBemerkungen")
    End Sub
    ReadOnly Property GewaehlteAufmassBemerkungen As String
        Get
            Return GetSelAufmassPosBemerkungen()
        End Get
    End Property
    ''' <summary>
    ''' Rows A (selected), B (not selected) and C (selected) build "A, C, ", which is trimmed to "A,
    ''' C". With no selection the result is "".
    ''' </summary>
    Function GetSelAufmassPosBemerkungen() As String
        Dim ret As String = ""
        For Each aRow As DataRow In objDS.Rows
            If aRow.Item("gewaehlt") Then
                ret &= aRow.Item("SortKey").ToString & ", "
            End If
        Next
        If ret <> "" Then
            'letztes Komma wegnehmen
            Return (Left(ret, Len(ret) - 2))
        Else
            Return ""
        End If
    End Function
    ReadOnly Property DataSet As tblTMPAufmassPosBemWahl.TMPAuftrag_Aufmass_Pos_BemerkungwahlDataTable
        Get
            Return GetDataset()
        End Get
    End Property
    Function GetDataset() As tblTMPAufmassPosBemWahl.TMPAuftrag_Aufmass_Pos_BemerkungwahlDataTable
        Return objDS
    End Function
    ''' <summary>
    ''' Loads the table immediately, using the default status and SonstKey.
    ''' </summary>
    Public Sub New(Con As SqlConnection, ProgID As String, AuftragNr As String)
        Connection = Con
        SetAuftragNr(ProgID, AuftragNr)
    End Sub
    Public Sub Update()
        objDA.Update(objDS)
    End Sub

    ''' <summary>
    ''' Declared under another name because the public PropertyChanged sub already uses the
    ''' interface member's name.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class
