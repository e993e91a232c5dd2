' Lists the messages that have been switched off, either for all workstations by a flag on the
' server or on this workstation by a registry value, and lets the user switch each one back on. On
' load, the registry values are read into a keyed collection, then the grid is bound to a table
' built from the server rows plus that collection. A button click clears the matching flag in the
' database or the registry. It then reloads and rebinds, so the switched-on row leaves the list.
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Registry
Public Class frmMeldungenAktivieren

#Region "Variablen und Properties"

    ''' <summary>
    ''' Wraps one server row ID; Aktivieren sets MeldungNichtMehrZeigen to 0 so the message shows
    ''' again on every workstation.
    ''' </summary>
    Private Class ServerMeldung
        Public Property ID As Integer
        Sub New(nID As Integer)
            Me.ID = nID
        End Sub

        Public Sub Aktivieren()
            DbConnect.SqlConnector.RunSql("UPDATE System_Dialog_Antworten SET MeldungNichtMehrZeigen=0 WHERE ID=" & Me.ID)
        End Sub
    End Class
    ''' <summary>
    ''' Name is the registry value name, built as "K" &amp; ParentForm &amp; ";" &amp; FormTag; a
    ''' Wert above 0 means the message is hidden locally.
    ''' </summary>
    Private Class LocalMeldung
        Public Property Name As String
        Public Property Wert As Integer
        Sub New(nName As String, nWert As Integer)
            Me.Name = nName
            Me.Wert = nWert
        End Sub
        Public Sub Aktivieren()
            RegistryInt.SaveSetting(RegistrySection.Meldungen, Me.Name, 0)
        End Sub
    End Class

    ''' <summary>
    ''' Keyed by Name, so Contains and Item can look up the composed "K...;..." key directly.
    ''' </summary>
    Private Class LocalMeldungCollection
        Inherits KeyedCollection(Of String, LocalMeldung)
        Protected Overrides Function GetKeyForItem(item As LocalMeldung) As String
            Return item.Name
        End Function
    End Class

    ''' <summary>
    ''' Stays Nothing when the registry section yields no settings; MeldungLokalNichtMehrZeigen then
    ''' reports nothing as hidden locally.
    ''' </summary>
    Private m_LocalMeldungCollection As LocalMeldungCollection

#End Region

#Region "Private Methoden"
    Private Sub frmMeldungenAktivieren_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadRegCollecation()
        ShowData()
    End Sub

    Private Sub LoadRegCollecation()
        Dim t As String = RegistryStr.RegistryFirma
        Dim s As String = RegistrySection.Meldungen.ToString()
        ' Column 0 of each row holds the value name and column 1 its value; the result is Nothing
        ' when the section has no values.
        Dim arr2(,) As String = GetAllSettings(t, s)
        If arr2 Is Nothing Then Exit Sub

        m_LocalMeldungCollection = New LocalMeldungCollection
        Dim mm As LocalMeldung
        ' UBound without a dimension argument gives the last row index of the first dimension.
        For i As Integer = 0 To UBound(arr2)
            mm = New LocalMeldung(UtilString.NZ(arr2(i, 0)), UtilInt.NZ(arr2(i, 1)))
            m_LocalMeldungCollection.Add(mm)
        Next
    End Sub


    Private Sub ShowData()
        Cursor = Cursors.WaitCursor

        ' The table is rebuilt from scratch on each call, which is what drops a row after it is
        ' switched back on.
        bs.DataSource = CreateMeldungenTable()
        grdAuswahl.AutoGenerateColumns = False
        ' Clearing DataSource before assigning bs makes the grid rebind even though bs is the same
        ' object.
        grdAuswahl.DataSource = Nothing
        grdAuswahl.DataSource = bs
        bNavAuswahl.BindingSource = bs

        Cursor = Cursors.Default
    End Sub

    Private Function CreateMeldungenTable() As DataTable
        Dim tblServer As DataTable = DbConnect.SqlConnector.GetData("SELECT ID, MeldungNichtMehrZeigen, ParentForm, FormTag, Meldungstext FROM System_Dialog_Antworten")
        Dim tbl As New DataTable()
        tbl.Columns.Add("ID")
        tbl.Columns.Add("ParentForm")
        tbl.Columns.Add("FormTag")
        tbl.Columns.Add("Meldungstext")
        tbl.Columns.Add("AusgeschaltetAllePlätze", GetType(Boolean))
        tbl.Columns.Add("AusgeschaltetLokal", GetType(Boolean))

        Dim sFormular As String
        Dim sBereich As String
        Dim dr As DataRow
        Dim bAusgeschaltetAllePlätze As Boolean
        Dim bAusgeschaltetLokal As Boolean
        For Each r As DataRow In tblServer.Rows
            sFormular = UtilString.NZ(r("ParentForm"))
            sBereich = UtilString.NZ(r("FormTag"))
            bAusgeschaltetAllePlätze = UtilBool.NZ(r("MeldungNichtMehrZeigen"))  'Serverweit auf 1 gesetzt
            bAusgeschaltetLokal = False
            'Abprüfen, ob der lokale Rechner ausgeschaltet hat
            If bAusgeschaltetAllePlätze = False Then bAusgeschaltetLokal = MeldungLokalNichtMehrZeigen(sFormular, sBereich)
            If bAusgeschaltetAllePlätze OrElse bAusgeschaltetLokal Then
                dr = tbl.NewRow()
                dr("ID") = UtilInt.NZ(r("ID"))
                dr("ParentForm") = sFormular
                dr("FormTag") = sBereich
                dr("Meldungstext") = UtilString.NZ(r("Meldungstext"))
                dr("AusgeschaltetAllePlätze") = bAusgeschaltetAllePlätze
                dr("AusgeschaltetLokal") = bAusgeschaltetLokal
                tbl.Rows.Add(dr)
            End If
        Next
        Return tbl
    End Function

    Private Function MeldungLokalNichtMehrZeigen(nParentForm As String, nFormTag As String) As Boolean
        ' For example, ParentForm "frmA" and FormTag "X" look up the key "KfrmA;X".
        If m_LocalMeldungCollection IsNot Nothing AndAlso m_LocalMeldungCollection.Contains("K" & nParentForm & ";" & nFormTag) Then
            If m_LocalMeldungCollection.Item("K" & nParentForm & ";" & nFormTag).Wert > 0 Then
                Return True     'Ausgeschaltet
            End If
        End If
        Return False
    End Function

    Private Sub MeldungFürAllePlätzeAktivieren(nID As Integer)
        Dim sm As New ServerMeldung(nID)
        sm.Aktivieren()
        ShowData()
    End Sub

    Private Sub MeldungFürLokalenPlatzAktivieren(nParentForm As String, nFormTag As String)
        Dim lm As New LocalMeldung("K" & nParentForm & ";" & nFormTag, 0)
        lm.Aktivieren()
        'Local Collection neu laden und ShowData
        LoadRegCollecation()
        ShowData()
    End Sub
#End Region

    Private Sub grdAuswahl_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdAuswahl.CellContentClick
        ' Clicks on the header row have RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = grdAuswahl.Columns("colBtnEinschalten").Index Then
            ' The local flag is tested first. Because a row never has both flags set, this choice
            ' is unambiguous.
            If UtilBool.NZ(grdAuswahl.Item("colAusgeschaltetLokal", e.RowIndex).Value) = True Then
                MeldungFürLokalenPlatzAktivieren(UtilString.NZ(grdAuswahl.Item("colParentForm", e.RowIndex).Value), UtilString.NZ(grdAuswahl.Item("colBereich", e.RowIndex).Value))
            ElseIf UtilBool.NZ(grdAuswahl.Item("colAusgeschaltetAllePlätze", e.RowIndex).Value) = True Then
                MeldungFürAllePlätzeAktivieren(UtilInt.NZ(grdAuswahl.Item("colID", e.RowIndex).Value))
            End If
        End If
    End Sub


End Class
