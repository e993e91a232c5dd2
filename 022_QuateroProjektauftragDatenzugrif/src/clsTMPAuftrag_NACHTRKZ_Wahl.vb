' Builds and holds a temporary selection list of NACHTRKZ values for one order and status, stored
' in TMPAuftrag_NACHTRKZ_Wahl under the program id. Both constructors go through SetAuftragNr. It
' can clear and refill the temporary rows in the database, then loads them into objDS. Bound views
' use Liste for the rows and StringSelektierte for the chosen values as text. A RowChanged handler
' refreshes that text whenever a row is edited. SaveChanges writes the whole in-memory list back
' by deleting and reinserting the rows.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Interfaces
Imports Quatero.Interfaces.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class clsTMPAuftrag_NACHTRKZ_Wahl
    Implements System.ComponentModel.INotifyPropertyChanged
    Dim objCol As Collection
    WithEvents objDS As tblTMPAuftrag_NACHTRKZ_Wahl.TMPAuftrag_NACHTRKZ_WahlDataTable

    Dim objDA As tblTMPAuftrag_NACHTRKZ_WahlTableAdapters.TMPAuftrag_NACHTRKZ_WahlTableAdapter

    Public Property Projektauftrag As clsProjektauftrag

    Public Property AuftragStatus As evrovanProjektauftrag.TypAuftragStatus

    ''' <summary>
    ''' Defaults are status 40, an empty SonstKey, a single offer and a full rebuild.
    ''' </summary>
    Sub SetAuftragNr(ProgID As String, AuftragNr As String)
        SetAuftragNr(ProgID, AuftragNr, 40, "", False, False)
    End Sub

    Sub SetAuftragNr(ProgID As String, AuftragNr As String, AuftragStatus As Integer, SonstKey As String, MehrereAngeboteMöglich As Boolean, NurListeLaden As Boolean)
        Dim Cmd As New SqlClient.SqlCommand
        Me.AuftragStatus = AuftragStatus
        Cmd.Connection = SqlConnect.GetSqlConNeu
        Cmd.CommandType = CommandType.Text
        ' Null strings become empty parameters; the status is concatenated into the SQL as a
        ' number.
        Cmd.Parameters.AddWithValue("@ProgID", If(ProgID, ""))
        Cmd.Parameters.AddWithValue("@AuftragNr", If(AuftragNr, ""))
        Cmd.Parameters.AddWithValue("@SonstKey", If(SonstKey, ""))
        If Not NurListeLaden Then
            If Not NurListeLaden Then
                ' Full mode first removes the earlier temporary rows for this program, order and
                ' status.
                Cmd.CommandText = "DELETE FROM TMPAuftrag_NACHTRKZ_Wahl WHERE ProgID=@ProgID AND AuftragNr=@AuftragNr AND AuftragStatus=" & Me.AuftragStatus
                Cmd.ExecuteNonQuery()
            End If
        End If
        Dim DA As New tblTMPAuftrag_NACHTRKZ_WahlTableAdapters.TMPAuftrag_NACHTRKZ_WahlTableAdapter
        If AuftragStatus = 20 Then
            If Not NurListeLaden Then
                ' For status 20, one unchosen row comes from the offer found by SonstKey, and its
                ' AngebotNr goes into the SonstKey column; Projektauftrag must be set here.
                If Me.Projektauftrag.GetAngebot(SonstKey) IsNot Nothing Then DA.Insert(Basis.App.Globals.ProgID, AuftragNr, Me.AuftragStatus, Me.Projektauftrag.GetAngebot(SonstKey).AngebotNr, Me.Projektauftrag.GetAngebot(SonstKey).NACHTRKZ, False)
            End If
        Else
            If Not NurListeLaden Then
                ' Other statuses insert one unchosen row per distinct non-empty NACHTRKZ of the
                ' order's positions, using SQL built by AB_GetPositionenSourceSQL.
                Cmd.CommandText = "INSERT INTO TMPAuftrag_NACHTRKZ_Wahl(ProgID,AuftragNr,AuftragStatus,SonstKey,NACHTRKZ,gewaehlt) " + evrovanProjektauftrag.AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, "@ProgID AS ProgID,AuftragNr," & AuftragStatus & " AS AuftragStatus,@SonstKey AS SonstKey,ISNULL(NACHTRKZ,'') AS NKZ,0 AS gewaehlt", "AND ISNULL(NACHTRKZ,'')<>''", "AuftragNr,ISNULL(NACHTRKZ,'')", "ISNULL(NACHTRKZ,'')", MehrereAngeboteMöglich)
                ' An empty-NACHTRKZ entry is added only if the first insert wrote rows. Positions
                ' "N1", "N1", "" give rows "N1" and ""; positions with only "" give no rows.
                If Cmd.ExecuteNonQuery() > 0 Then
                    Cmd.CommandText = "INSERT INTO TMPAuftrag_NACHTRKZ_Wahl(ProgID,AuftragNr,AuftragStatus,SonstKey,NACHTRKZ,gewaehlt) " + evrovanProjektauftrag.AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, "@ProgID AS ProgID,AuftragNr," & AuftragStatus & " AS AuftragStatus,@SonstKey AS SonstKey,ISNULL(NACHTRKZ,'') AS NKZ,0 AS gewaehlt", "AND ISNULL(NACHTRKZ,'')=''", "AuftragNr,ISNULL(NACHTRKZ,'')", "ISNULL(NACHTRKZ,'')", MehrereAngeboteMöglich)
                    Cmd.ExecuteNonQuery()
                End If
            End If
        End If
        ' In list-only mode an already loaded table is kept when the row count matches, so choices
        ' made in memory survive.
        If NurListeLaden Then
            'Lokale Datensätze updaten, falls vorhanden:
            Dim tmp = DA.GetDataByProgID_AuftragNr_AuftragStatus(Basis.App.Globals.ProgID, AuftragNr, Me.AuftragStatus)
            If objDS Is Nothing OrElse tmp.Rows.Count <> objDS.Rows.Count Then
                objDS = tmp
            End If
        Else
            objDS = DA.GetDataByProgID_AuftragNr_AuftragStatus(Basis.App.Globals.ProgID, AuftragNr, Me.AuftragStatus)
        End If

        ' Tells bound views to reread the list and the selection text.
        PropertyChanged("Liste")
        PropertyChanged("StringSelektierte")
        DA = Nothing
        PropertyChanged("Liste")
        PropertyChanged("StringSelektierte")
    End Sub

    ReadOnly Property StringSelektierte As String
        Get
            Return GetSelektierteNACHTRKZ()
        End Get
    End Property

    ''' <summary>
    ''' Joins the NACHTRKZ of chosen rows with ", " and drops the trailing separator: chosen "A" and
    ''' "B" give "A, B", and none gives "".
    ''' </summary>
    Function GetSelektierteNACHTRKZ() As String
        GetSelektierteNACHTRKZ = ""
        If objDS IsNot Nothing Then
            For Each R As tblTMPAuftrag_NACHTRKZ_Wahl.TMPAuftrag_NACHTRKZ_WahlRow In objDS.Rows
                If R.gewaehlt Then GetSelektierteNACHTRKZ += R.NACHTRKZ + ", "
            Next
            If Not GetSelektierteNACHTRKZ = "" Then Return Left(GetSelektierteNACHTRKZ, Len(GetSelektierteNACHTRKZ) - 2)
        End If
        Return ""
    End Function

    Function GetDataset() As tblTMPAuftrag_NACHTRKZ_Wahl.TMPAuftrag_NACHTRKZ_WahlDataTable
        Return objDS
    End Function

    ReadOnly Property Liste As DataView
        Get
            ' Before any load this is Nothing.
            If objDS IsNot Nothing Then Return objDS.DefaultView
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Replaces the stored rows for this program, order and status with every row of objDS, chosen
    ''' or not. This requires Projektauftrag and objDS to be set.
    ''' </summary>
    Sub SaveChanges()
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = SqlConnect.GetSqlConNeu
        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "DELETE FROM TMPAuftrag_NACHTRKZ_Wahl WHERE ProgID=@ProgID AND AuftragNr=@AuftragNr AND AuftragStatus=" & AuftragStatus
        Cmd.Parameters.AddWithValue("@ProgID", If(Basis.App.Globals.ProgID, ""))
        Cmd.Parameters.AddWithValue("@AuftragNr", If(Projektauftrag.AuftragNr, ""))
        Cmd.ExecuteNonQuery()
        Dim DA As New tblTMPAuftrag_NACHTRKZ_WahlTableAdapters.TMPAuftrag_NACHTRKZ_WahlTableAdapter
        For Each R As tblTMPAuftrag_NACHTRKZ_Wahl.TMPAuftrag_NACHTRKZ_WahlRow In objDS.Rows
            DA.Insert(R.ProgID, R.AuftragNr, R.AuftragStatus, R.SonstKey, R.NACHTRKZ, R.gewaehlt)
        Next
        DA = Nothing
    End Sub

    Sub New(ProgID As String, AuftragNr As String, AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String, MehrereAngeboteMöglich As Boolean, NurListeLaden As Boolean)
        SetAuftragNr(ProgID, AuftragNr, AuftragStatus, SonstKey, MehrereAngeboteMöglich, NurListeLaden)
    End Sub

    ''' <summary>
    ''' Takes program id, order number and the multiple-offer flag from the given project order.
    ''' </summary>
    Sub New(P As clsProjektauftrag, AktAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String, NurListeLaden As Boolean)
        Me.Projektauftrag = P
        SetAuftragNr(App.Globals.ProgID, P.AuftragNr, AktAuftragStatus, SonstKey, P.MehrereAngeboteMöglich, NurListeLaden)
    End Sub

    Sub Update()
        objDA.Update(objDS)
    End Sub
    ''' <summary>
    ''' The interface event is private, so notifications are raised only through the public
    ''' PropertyChanged method.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


    ''' <summary>
    ''' Because objDS is declared WithEvents, this handler follows every reassignment of the table.
    ''' Ticking a row's gewaehlt updates StringSelektierte.
    ''' </summary>
    Private Sub objDS_RowChanged(sender As Object, e As System.Data.DataRowChangeEventArgs) Handles objDS.RowChanged
        PropertyChanged("StringSelektierte")
    End Sub

End Class
