' Holds part of the order-book form's event handling and a small TextBox subclass. Grid, toolbar
' and menu handlers mostly pass straight to form methods kept elsewhere in the class, while the
' form's shared objDB and objutil objects carry the database and dialog work. The handlers written
' out here cover report-code tooltips in the position grid, archiving old orders, quick entry of a
' single article and importing a serialized order file. The quick-entry path raises the shared
' noclose flag while its dialog is open, and getNoClose exposes that flag.
Imports Quatero.Basis.Forms
Imports System.Threading

Partial Public Class GALRIVIK_OrderV2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the tooltip of a cell in the "MS" column when the mouse enters it, turning the cell's
    ''' report code into text through the Meldenummern lookup that matches the current order's
    ''' wholesaler.
    ''' </summary>
    Private Sub grdPositionen_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPositionen.CellMouseEnter
        ' Negative row indexes belong to the header row, which has no value to explain.
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = grdPositionen.Columns("MS").Index Then
                Try
                    Dim bs As BestellenBeiBarsortiment
                    ' The wholesaler is read from the database on each mouse entry, so a failed
                    ' lookup lands in the outer Catch and the tooltip stays unchanged.
                    bs = getCurrentOrderFromDB.Barsortiment
                    ' Cells that are empty or hold Nothing get no tooltip, because the late-bound
                    ' comparison treats Nothing as an empty string.
                    If grdPositionen.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then
                        Try
                            Select Case bs
                                Case BestellenBeiBarsortiment.KNV
                                    grdPositionen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.KNV(grdPositionen.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                    grdPositionen.ShowCellToolTips = True
                                Case BestellenBeiBarsortiment.Könemann, BestellenBeiBarsortiment.Könemann_Verlag
                                    grdPositionen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.KOE(grdPositionen.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                    grdPositionen.ShowCellToolTips = True
                                Case BestellenBeiBarsortiment.Umbreit
                                    grdPositionen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.Umbreit(grdPositionen.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                    grdPositionen.ShowCellToolTips = True
                                Case BestellenBeiBarsortiment.Bratavan, BestellenBeiBarsortiment.Bratavan_Verlag
                                    grdPositionen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.Bratavan(grdPositionen.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                    grdPositionen.ShowCellToolTips = True
                                Case BestellenBeiBarsortiment.Buchfreund
                                    grdPositionen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.Buchfreund(grdPositionen.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                    grdPositionen.ShowCellToolTips = True
                                ' ShowCellToolTips applies to the whole grid, so a wholesaler
                                ' without a lookup hides tooltips in every column until a known
                                ' wholesaler turns them back on.
                                Case Else
                                    grdPositionen.ShowCellToolTips = False
                            End Select
                        Catch ex As Exception

                        End Try
                    End If
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    Private Sub cmb_StatusFilter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_StatusFilter.SelectedIndexChanged
        Dim filter As String = ""
        ' The orders are reloaded with the new status selection, and focus then goes back to the
        ' order grid so keyboard navigation can go on there.
        loadOrders()
        grdOrders.Focus()
    End Sub

    ''' <summary>
    ''' Tells whether a list of positions matches a search value by scanning for the first position
    ''' with the matching flag and stopping there.
    ''' </summary>
    Private Function checkHasValue(ByVal positions As List(Of clsBaseArtikel), ByVal wert As BestellbuchSuchWert) As Boolean
        Select Case wert
            ' Example: for positions with LagerBestellung False, True and False, the loop returns
            ' True at index 1. An empty list returns False.
            Case BestellbuchSuchWert.Lagerbestellungen
                For x As Integer = 0 To positions.Count - 1
                    If positions.Item(x).LagerBestellung Then
                        Return True
                    End If
                Next
                Return False
            Case BestellbuchSuchWert.Vormerkungen
                For x As Integer = 0 To positions.Count - 1
                    If positions.Item(x).Vormerken Then
                        Return True
                    End If
                Next
                Return False
            ' Any other search value puts no condition on the positions, so every list passes.
            Case Else
                Return True
        End Select
    End Function

    Private Sub cmd_KOECONNECT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_KOECONNECT.Click
        Dim objWeb As New clsWeb(Me, objutil)
        objWeb.showKOEConnect()

    End Sub

    ''' <summary>
    ''' The lock state is kept in the database, not on the form, and isLocked only asks objDB for
    ''' it.
    ''' </summary>
    Public Function isLocked() As Boolean
        Return objDB.isOrdersLocked()
    End Function

    Public Sub setLocked(ByVal Lock As Boolean)
        objDB.LockBestellbuch(isLocked())

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then archives every order past the first 31 in the list from
    ''' getListOrderSQL, counting only orders whose Status is neither "AO" nor "XX".
    ''' </summary>
    Private Sub cleanupDB()
        If objutil.showMessageYesNo("Soll die Datenbank jetzt bereinigen werden? Veraltete und verwaiste Bestellvorgänge werden dabei automatisch Archiviert", "Datenbank bereinigen", "Datenbank jetzt bereinigen", "Datenbank nicht bereinigen", MessageBoxStyle.Standard) = Windows.Forms.DialogResult.Yes Then
            ObjectHandler.WaitHandler.show(Me)
            Dim msgfinal As New clsString
            Dim to_keep As Integer = 0

            initListOrder(True, False, False)
            Dim lstOrder As List(Of clsBaseOrder)
            lstOrder = objDB.getListOrderSQL(False, False, False)
            For x As Integer = 0 To lstOrder.Count - 1
                ' Orders with status "AO" or "XX" are left alone and do not count toward the kept
                ' orders.
                If lstOrder(x).Status <> "AO" And lstOrder(x).Status <> "XX" Then

                    ' to_keep goes from 0 up to 31 over the first 31 qualifying orders. From the
                    ' 32nd on it stays above 30, so each later qualifying order is archived.
                    If to_keep > 30 Then
                        archivieren(lstOrder(x), False)
                    Else
                        to_keep += 1
                    End If
                End If
            Next
            ' The order list is reloaded so that archived orders no longer appear before the wait
            ' dialog closes.
            loadOrders()

            ObjectHandler.WaitHandler.close()
            objutil.showMessageOK("Die Datenbank wurde erfolgreich komprimiert.", "Komprimieren abgeschlossen")
        End If
    End Sub

    Private Sub DatenbankBereinigenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsb_DatenbankBereinigen.Click
        cleanupDB()
    End Sub

    ''' <summary>
    ''' The toolbar handlers below hold no logic of their own and call form methods that work on the
    ''' selected order or position.
    ''' </summary>
    Private Sub tsb_BestandsabfrageVorgang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_BestandsabfrageVorgang.Click
        checkBestaendeAllPositions()

    End Sub

    Private Sub tsb_EditCurPos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_EditCurPos.Click
        positionAendern()

    End Sub

    Private Sub tsb_BestandsabfrageCurPos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_BestandsabfrageCurPos.Click
        checkBestaende()

    End Sub

    Private Sub tsb_BestelldetailsCurPos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_BestelldetailsCurPos.Click
        positionInfoAnzeigen()

    End Sub

    Private Sub tsb_DeleteCurPos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_DeleteCurPos.Click
        DeleteCurrentPosition()

    End Sub

    Private Sub tsb_DetailsCurPos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_DetailsCurPos.Click
        SwitchToArtikeldetail()

    End Sub

    Private Sub BestellmodulSchließenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BestellmodulSchließenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub tsb_BestelllisteDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_BestelllisteDrucken.Click
        PrintBestelliste()

    End Sub

    Private Sub tsb_Druck_Verlagsbestellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_Druck_Verlagsbestellungen.Click
        printVerlagsbestellungen()
    End Sub

    Private Sub tsb_Druck_Vormerkungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_Druck_Vormerkungen.Click
        printVormerkungen()
    End Sub

    Private Sub tsb_Druck_Lagerbestellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_Druck_Lagerbestellungen.Click
        printLagerbestellungen()
    End Sub

    Private Sub tsb_Druck_Kundenreservierungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_Druck_Kundenreservierungen.Click
        printKundenreservierungen()

    End Sub

    Private Sub tsb_CopyVorgang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_CopyVorgang.Click
        copyVorgang()
    End Sub

    Private Sub DatenbankSichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenbankSichernToolStripMenuItem.Click
        objDB.doBackup(True)
    End Sub

    ''' <summary>
    ''' Returns the noclose flag, which stays True while the quick-entry dialog is open. Values
    ''' assigned to the property are discarded.
    ''' </summary>
    Public Property getNoClose() As Boolean
        Get
            Return noclose
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Private Sub tsb_schnellerfassung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_schnellerfassung.Click
        Dim objPosition As New clsBaseArtikel
        Dim lstPositions As List(Of clsBaseArtikel)
        Dim objItemEdit As Bestelldaten
        Dim objExp As New clsExport
        lstPositions = New List(Of clsBaseArtikel)

        ' noclose is raised before the modal edit dialog opens and lowered after the export, so
        ' anything reading getNoClose sees the form as busy the whole time.
        noclose = True
        objItemEdit = New Bestelldaten(objPosition, BestellPosEditMode.Schnellerfassung, objutil, 1)
        objutil.setlocation(objItemEdit, Me)
        ' editArtikel returns the edited article, which replaces the local reference.
        objPosition = objItemEdit.editArtikel(objPosition)
        ' Only an article with an EAN or an ISBN is passed to BestellenGALRIVIK, as a one-element
        ' list. A dialog left without either code exports nothing.
        If objPosition.EAN <> "" Or objPosition.ISBN <> "" Then
            lstPositions.Add(objPosition)
            objExp.BestellenGALRIVIK(lstPositions)
        End If
        noclose = False
    End Sub

    ''' <summary>
    ''' Imports an order file by deserializing it from SOAP into a clsBaseOrder and handing its
    ''' positions to createOrder, whose Boolean result picks the success or failure notice.
    ''' </summary>
    Private Sub BestelldateiImportierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BestelldateiImportierenToolStripMenuItem.Click
        Dim dialog As New OpenFileDialog
        Dim objXML As clsXML
        Dim objOrder As clsBaseOrder
        dialog.Filter = "GALRIVIK Bestelldatei|*.ord"
        ' The dialog opens in the "order" folder below the application's startup directory.
        dialog.InitialDirectory = Application.StartupPath & "\order\"
        dialog.ShowDialog()
        ' Cancelling the dialog leaves FileName empty, so the import is skipped without asking.
        If dialog.FileName <> "" Then
            If objutil.showMessageYesNo("Bestelldatei-Import jetzt starten?", "Bestellimport", "Bestellimport starten", "Abbrechen", MessageBoxStyle.Standard) = Windows.Forms.DialogResult.Yes Then
                objXML = New clsXML
                objOrder = New clsBaseOrder
                ' The empty clsBaseOrder serves only to supply the target type for
                ' SoapDeserialize. A result of Nothing counts as an unreadable or wrong-format
                ' file.
                objOrder = objXML.SoapDeserialize(dialog.FileName, objOrder.GetType)
                If Not objOrder Is Nothing Then
                    If createOrder(objOrder.Positionen, True, True) Then
                        objutil.showPushInfo("Bestelldatei wurde erfolgreich gelesen und importiert", 10)
                    Else
                        objutil.showPushInfo("Import konnte nicht korrekt abgeschlossen werden.", 10)
                    End If
                Else
                    objutil.showMessageOK("Bestelldatei konnte nicht gelesen werden oder hat das falsche Format.", "Fehler beim Lesen")
                End If
            End If
        End If


    End Sub

End Class

''' <summary>
''' TextBox mit colorierung des Hintergrunds bei veränderung des Focus
'''  </summary>
'''  <remarks></remarks>
Public Class ColoredTextBox
    Inherits TextBox

    Private _SetColorOnFocus As Boolean
    Public Property SetColorOnFocus() As Boolean
        Get
            Return _SetColorOnFocus
        End Get
        Set(ByVal value As Boolean)
            _SetColorOnFocus = value
        End Set
    End Property

    ''' <summary>
    ''' Focus coloring is on by default, and SetColorOnFocus can switch it off for each instance.
    ''' </summary>
    Sub New()
        SetColorOnFocus = True
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        If SetColorOnFocus Then
            ' The focus color comes from the general base data as an integer ARGB value, so
            ' changing that setting changes every ColoredTextBox.
            Me.BackColor = Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_FilterFocus)
        End If
        MyBase.OnGotFocus(e)

    End Sub

    ''' <summary>
    ''' The color is reset when focus leaves the control, and it always goes back to white, not to
    ''' any BackColor set before the control got focus.
    ''' </summary>
    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        If SetColorOnFocus Then
            Me.BackColor = Color.White
        End If
        MyBase.OnLeave(e)
    End Sub
End Class
