' Prints the active Word document through the late-bound `_WordApp`, or shows its preview, and can
' then archive it in ELO by printing it again to an ELO printer. The `_Druck*` fields keep the
' chosen printer, the copy count and the archive decision between calls, so the print dialog and
' the archive question come up only once per run. `Vorschau` is ByRef: cancelling the dialog turns
' it True, and the caller sees this.
Option Explicit On
Imports Quatero.Kundendienst.Allgemein
Imports quatero.Druckengine
Imports Quatero.Elo
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Partial Public Class KDDruckWordProvider

    ''' <summary>
    ''' Must hold a running Word application with an open document before `WordDruckerWählen` is
    ''' called.
    ''' </summary>
    Private _WordApp As Object

    Private Sub WordDruckerWählen(ByRef Vorschau As Boolean, ByVal ELOÜbergabe As Boolean, ByVal ELOAdrNrFürArchiv As Integer, ByVal ELOWordDocName As String)

        If Vorschau Then
            _WordApp.ActiveDocument.PrintPreview()
        Else

            'Drucker wählen. Fat-Client
            If Not UtilString.IsStringLeer(_DruckSelectedPrinter) Then
                ' A printer chosen in an earlier call is reused without showing a dialog, and the
                ' Windows default printer is left unchanged.
                _WordApp.WordBasic.FilePrintSetup(_DruckSelectedPrinter, DoNotSetAsSysDefault:=1)
                _WordApp.ActiveDocument.PrintOut(Background:=False, Copies:=_DruckNumCopies) 'Kein Vorschau
            Else
                _WordApp.Options.PrintBackground = False
                Dim VorgabeWordDrucker As String = StandardWordDrucker

                If UtilString.IsStringLeer(VorgabeWordDrucker) = False Then
                    ' If the stored default printer can't be selected, the error is ignored and
                    ' the dialog still opens.
                    Try
                        _WordApp.WordBasic.FilePrintSetup(VorgabeWordDrucker, DoNotSetAsSysDefault:=1)
                    Catch ex As Exception
                    End Try
                End If

                _WordApp.Activate()

                Dim fileDialog As Object = _WordApp.Dialogs(wdDialogFilePrint)
                ' `-1` means the user confirmed, and Word prints when the dialog is confirmed.
                If fileDialog.Show = -1 Then
                    _DruckSelectedPrinter = _WordApp.Dialogs(wdDialogFilePrintSetup).Printer
                    _DruckNumCopies = fileDialog.numcopies
                    StandardWordDrucker = _DruckSelectedPrinter
                Else
                    ' On cancel, archiving is skipped and the document is treated as a preview, so
                    ' it stays open.
                    _DruckAborted = True
                    ELOÜbergabe = False
                    Vorschau = True
                End If

            End If
        End If


        If ELOÜbergabe Then

            ' Only the first call of a run asks the question and starts ELO.
            Dim FirstCall As Boolean = Not _DruckELOFrageGestellt

            If Not _DruckELOFrageGestellt Then
                If _DruckEloProv.Vorgabe_ArchivierenFrageStellen Then

                    If EvrovanMsgBox.Show("Möchten Sie das aktuelle Dokument archivieren?", EvrovanMsgBoxStyle.ButtonYesNo, "Archivieren", "Nicht archivieren", "Kundendienst") <> EvrovanMsgBoxResult.EvrovanYes Then
                        _DruckELOVerarbeiten = False
                    End If
                End If
                _DruckELOFrageGestellt = True
            End If

            If _DruckELOVerarbeiten Then

                If FirstCall Then
                    _DruckEloProv.ELOStarten(Elo.ELO.WindowState.NORMAL)
                End If

                ' If the postbox isn't empty, archiving stops for the rest of the run.
                If _DruckEloProv.IsPostboxLeerMitMeldung Then

                    _WordApp.WordBasic.FilePrintSetup(_DruckEloProv.Vorgabe_KDWordELODrucker, DoNotSetAsSysDefault:=1)
                    _WordApp.ActiveDocument.PrintOut(Background:=False)
                    'ELOÜbergabeIstFertig wenn durchlaufen
                    If Not _DruckEloProv.DokumentArchivieren(AdrNummer:=ELOAdrNrFürArchiv, Art:=ELOWordDocName) Then
                        _DruckELOVerarbeiten = False
                    End If
                Else
                    _DruckELOVerarbeiten = False
                End If

            End If

        End If

        If Vorschau = False Then
            ' `0` closes without saving changes.
            _WordApp.ActiveDocument.Close(0)
        End If

    End Sub

End Class
