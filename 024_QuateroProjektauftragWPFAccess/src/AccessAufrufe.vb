' Exposes project-order functions to a COM client such as Access: REB measurement file import and
' export, position and identifier dialogs, print jobs and the main editing window. Nearly every
' public method first calls SetDBConnectString, so that all data layers share the current
' connection string before any form, data object or print object is created. The client sets
' ProgID, Datenpfad, LokalerPfad, RegistryFirma and ProgUser as properties; Init reads
' RegistryFirma, and the print methods read the two paths. Option Compare Text makes every string
' comparison here case-insensitive, including the empty-string checks.
Option Compare Text

Imports System.Windows.Forms
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Projektauftrag.PosBearbeitung
Imports Quatero.Projektauftrag.PosBearbeitungTools
Imports Quatero.Projektauftrag.WPFControls
Imports Quatero.Projektauftrag.Listenausdrucke
Imports quatero
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datenbank
Imports quatero.Druckengine

''' <summary>
''' The three fixed GUIDs let COM clients find the class, its interface and its events; changing any
''' of them breaks existing registrations.
''' </summary>
<ComClass(AccessAufrufe.ClassId, AccessAufrufe.InterfaceId, AccessAufrufe.EventsId)> _
Public Class AccessAufrufe

#Region "Muß sein... COM Boilerplate"
    Public Const ClassId As String = "5b20a94a-20c8-4bd4-9eae-020f6234eccc"
    Public Const InterfaceId As String = "61607d26-9f52-4e84-83f4-3f416ef1cffa"
    Public Const EventsId As String = "693a74ec-4a0d-47a6-b7fd-38e1576f7589"
#End Region

    ''' <summary>
    ''' Created on the first EvalREBFormel call and reused by every later call.
    ''' </summary>
    Private objFP As clsFormelParser

    Private strProgID As String = "" ' Wird von Access als Tag oder als Eigenschaft an das Div Package weitergeleitet.

    Private strDatenpfad As String
    Private strLokalerPfad As String
    Private strRegFirma As String

    ''' <summary>
    ''' Created on the first ValidKennungChar call; KorrektKennungStringForInsert uses it and so
    ''' needs that call to have happened first.
    ''' </summary>
    Private objKennungHandling As Datenzugriff.evrovanProjektauftrag.clsPositionsKennungen
    Private strSetToLfdNummer As String = ""

    ' Für Blattübersteuerung und TAB
    Private strAuftragNr As String
    ''' <summary>
    ''' Set together with strAuftragNr and intAuftragStatus by PositionenBearbeiten, which passes
    ''' them to the batch editing dialog.
    ''' </summary>
    Private strSonstKey As String
    Private intAuftragStatus As Basis.evrovanProjektauftrag.TypAuftragStatus

    ' Der Bereich "Positionsdaten übernehmen"
    Private WithEvents frmManager As Basis.Forms.FormManager

    ''' <summary>
    ''' Listet Positionen mit gleicher OZ in ein Excel Sheet auf.
    ''' Muss als Delegate per AddressOf an eine andere Prozedur übergeben werden
    ''' </summary>
    ''' <param name="InfoControl">Das mit den Positionsdaten belegte Control. Als Parameter wird das Datacontext Property von "Sender" benötigt.</param>
    Private Sub PosMitDoppelterOzNachExcel(ByVal InfoControl As Object)
        ' Rows come from the DataContext of the list control that the message box passes in; any
        ' other DataContext type makes TryCast return Nothing and nothing is exported.
        Dim objPosList As ObjectModel.ObservableCollection(Of clsBaseAuftragPosition) = Nothing
        Dim objEC As Basis.ExcelCon
        Dim objExcelApp As Microsoft.Office.Interop.Excel.Application
        Dim objExcelSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim intRow As Integer

        Try

            objEC = New Basis.ExcelCon
            objPosList = TryCast(InfoControl.DataContext, ObjectModel.ObservableCollection(Of clsBaseAuftragPosition))

            If objPosList IsNot Nothing Then
                objEC.NewWorkbook(Nothing)
                objExcelApp = objEC.ExcelApp
                objExcelSheet = objExcelApp.ActiveSheet
                ' Row 1 holds the headers, so the positions start at row 2.
                intRow = 2

                objExcelSheet.Cells(1, 1) = "Lfd.Nr."
                objExcelSheet.Cells(1, 2) = "OZ"
                objExcelSheet.Cells(1, 3) = "Menge"
                objExcelSheet.Cells(1, 4) = "ME"
                objExcelSheet.Cells(1, 5) = "Aufmaßmenge"
                objExcelSheet.Cells(1, 6) = "Ver."
                objExcelSheet.Cells(1, 7) = "Kurz1"
                objExcelSheet.Cells(1, 8) = "Kurz2"
                objExcelSheet.Cells(1, 9) = "Kurz3"

                For Each objPos As clsBaseAuftragPosition In objPosList
                    ' The leading apostrophe makes Excel store the number as text, so leading
                    ' zeros are kept.
                    objExcelSheet.Cells(intRow, 1) = "'" & objPos.LfdNummer
                    objExcelSheet.Cells(intRow, 2) = objPos.OZFormatiert
                    objExcelSheet.Cells(intRow, 3) = objPos.Menge
                    objExcelSheet.Cells(intRow, 4) = objPos.Einheit
                    objExcelSheet.Cells(intRow, 5) = objPos.MengeAufmass
                    objExcelSheet.Cells(intRow, 6) = objPos.KennungString
                    objExcelSheet.Cells(intRow, 7) = objPos.Kurz1
                    objExcelSheet.Cells(intRow, 8) = objPos.Kurz2
                    objExcelSheet.Cells(intRow, 9) = objPos.Kurz3
                    intRow += 1
                Next objPos
                ' The workbook is only shown and never saved; any error is reported in a message
                ' box.
                objEC.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds tab-separated text for the clipboard from the same nine columns as the Excel export,
    ''' with every value in double quotes.
    ''' </summary>
    Private Sub PosMitDoppelterOzInZwischenablage(ByVal InfoControl As Object)
        Dim objPosList As ObjectModel.ObservableCollection(Of clsBaseAuftragPosition) = Nothing
        Dim strText As String = ""

        objPosList = TryCast(InfoControl.DataContext, ObjectModel.ObservableCollection(Of clsBaseAuftragPosition))

        If objPosList IsNot Nothing Then
            ' The literal word vbTab is written as a placeholder between quoted fields and is
            ' swapped for a real tab in one Replace before copying, e.g. a row becomes "1", tab,
            ' "01.02", tab, "5", and so on.
            strText = """Lfd.Nr.""vbTab""OZ""vbTab""Menge""vbTab""ME""vbTab""Aufmaß""vbTab""Ver""vbTab""Kurz1""vbTab""Kurz2""vbTab""Kurz3""" & vbNewLine

            For Each objPos As clsBaseAuftragPosition In objPosList
                strText &= """" & objPos.LfdNummer & """vbTab""" & objPos.OZFormatiert & """vbTab""" & objPos.Menge & """vbTab""" & objPos.Einheit & """vbTab""" & objPos.MengeAufmass & """vbTab""" & objPos.KennungString & """vbTab""" & objPos.Kurz1 & """vbTab""" & objPos.Kurz2 & """vbTab""" & objPos.Kurz3 & """" & vbNewLine
            Next objPos
            ' Clears the clipboard before setting the new text; this runs only when the
            ' DataContext held a position list.
            Clipboard.Clear()
            Clipboard.SetDataObject(Replace(strText, "vbTab", vbTab))
        End If
    End Sub

    ''' <summary>
    ''' Imports a REB file into the order's measurement data: first the OZ uniqueness check, then
    ''' file choice, then an optional deletion of existing sheets, then the save and a result
    ''' report.
    ''' </summary>
    Public Sub REBDateiEinlesen(ByVal AuftragNr As String)
        SetDBConnectString()
        Dim objREBDatei As New clsREBDatei
        Dim strDateiname As String
        Dim dlg As New OpenFileDialog()
        Dim lstPos As ObjectModel.ObservableCollection(Of ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition) = Nothing

        ' REB matches positions by OZ, so duplicate OZs get a warning; lstPos comes back filled
        ' with the affected positions, and the import goes on only if the user answers Yes.
        If Datenzugriff.evrovanProjektauftrag.AB_OZEindeutig(Basis.Datenbank.SqlConnect.GetSqlCon, AuftragNr, "", Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, lstPos) = False Then
            Dim ctrlPositionen As New PositionenKurzAnzeige
            ctrlPositionen.DataContext = lstPos
            ' The two AddressOf delegates let the dialog export the listed positions to Excel or
            ' to the clipboard.
            If EvrovanWpfMsgBox.Show("Auftrag", "REBOZNichtEindeutig", "Achtung die OZs des Auftrags sind nicht eindeutig! Das REB Format sieht jedoch eine Positionzuordnung über die OZ vor. Positionen können somit nicht eindeutig zugeordnet werden.", "REB Datei einlesen", "Trotzdem einlesen", "Nicht einlesen", "", ctrlPositionen, "Positionen mit gleicher OZ anzeigen", AddressOf PosMitDoppelterOzNachExcel, AddressOf PosMitDoppelterOzInZwischenablage) <> System.Windows.MessageBoxResult.Yes Then Exit Sub
        End If


        dlg.Filter = "REB Dateien (*.D11)|*.D11|Alle Dateien (*.*)|*.*"
        If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            strDateiname = dlg.FileName
            objREBDatei.AuftragNr = AuftragNr
            ' A new connection is opened for the sheet check and the deletion.
            Dim objZugriffOG As SqlClient.SqlConnection = SqlConnect.GetSqlConNeu

            ' The file is read before sheets are deleted; nothing is written until SaveChanges
            ' below.
            objREBDatei.ReadFile(strDateiname)

            If evrovanProjektauftragAufmass.ExistAufmassBlätter(objZugriffOG, AuftragNr) Then
                ' Deletion runs only on an explicit Yes; any other answer keeps the existing
                ' sheets and imports on top of them.
                If EvrovanWpfMsgBox.Show("Auftrag", "REBAufmaßblätterLöschen", "Es existieren bereits Aufmaßblätter zu Auftrag '" & AuftragNr & "'!" & vbNewLine & "Sollen diese Aufmaßblätter vor dem Import gelöscht werden?", "REB Dateiimport", "Aufmaßblätter löschen", "Aufmaßblätter nicht löschen") = System.Windows.MessageBoxResult.Yes Then evrovanProjektauftragAufmass.DeleteAufmassdaten(objZugriffOG, AuftragNr, "")
            End If

            objREBDatei.SaveChanges()

            Dim dd As New evrovanDruckengine()
            dd.Datenpfad = Me.Datenpfad
            dd.LokalerPfad = Me.LokalerPfad
            ' Positions that were not found or had errors lead to a report built from the REB
            ' object; otherwise a success message is shown.
            If objREBDatei.ExistPositionNichtGefunden() OrElse objREBDatei.ExistPositionMitFehler() Then
                dd.BerichtErzeugen(Me.ProgID, 1, 1, New clsREBImportNichtVerarbeitbar(Me.ProgID, AuftragNr, 40, "", 1, objREBDatei))
            Else
                EvrovanWpfMsgBox.Show("", "", "Die REB Datei konnte fehlerfrei eingelesen werden!", "REB Dateiimport", "OK", "")
            End If

        End If

    End Sub

    ' Erzeuget eine REB Datei vom Typ 02 (AufmaßDatei) für den Auftrag "AuftragNr"
    Public Sub REBDateiErzeugen(ByVal AuftragNr As String)
        ' Exports with an empty sheet filter.
        REBDateiErzeugen(AuftragNr, "")
    End Sub


    ''' <summary>
    ''' Writes the order's measurement data as a REB file after the sheet number and OZ checks; the
    ''' user can abort at each warning or in the save dialog.
    ''' </summary>
    Public Sub REBDateiErzeugen(ByVal AuftragNr As String, ByVal AufmassBlaetter As String)
        SetDBConnectString()
        Dim objREBDatei As New clsREBDatei
        Dim strDateiname As String
        Dim dlg As New SaveFileDialog()
        Dim strFehler As String = ""
        Dim lstPos As ObjectModel.ObservableCollection(Of ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition) = Nothing
        Dim ctrlPositionen As PositionenKurzAnzeige = Nothing

        ' Prüfungen durchführen:
        If Not Datenzugriff.evrovanProjektauftrag.AufmassBlattNrEntsprechenREBStandard(Basis.Datenbank.SqlConnect.GetSqlCon, ProgID, AuftragNr) Then
            ' Per the message, REB allows only digits and four characters in a sheet number, so a
            ' failed check ends the export with no override.
            EvrovanWpfMsgBox.Show("", "", "Achtung die Aufmaßblattnummern entsprechen nicht dem REB Standard!" & vbLf & "REB erlaubt lediglich Ziffern in der Blattnummer sowie eine Länge von 4 Zeichen." & vbNewLine & "Der Export wird abgebrochen!", "REB Datei erzeugen", "Ok, da muss ich mal nachsehen", "", "", Nothing, "")
            Exit Sub
        End If

        ' Unlike the import, duplicate OZs only build the list control here; the question comes
        ' below, combined with any read error.
        If Datenzugriff.evrovanProjektauftrag.AB_OZEindeutig(Basis.Datenbank.SqlConnect.GetSqlCon, AuftragNr, "", Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, lstPos) = False Then
            ctrlPositionen = New PositionenKurzAnzeige
            ctrlPositionen.DataContext = lstPos
        End If

        ' Wenige Vorbereitungen treffen:
        dlg.FileName = AuftragNr & ".D11"
        dlg.Filter = "REB Dateien (*.D11)|*.D11|Alle Dateien (*.*)|*.*"
        ' The dialog suggests the order number with the .D11 extension as the file name.
        objREBDatei.AuftragNr = AuftragNr


        ' Abfragen..
        If objREBDatei.ReadFromDB(ProgID, AuftragNr, strFehler) = False OrElse ctrlPositionen IsNot Nothing Then
            ' Gab es Fehler??
            If strFehler <> "" Then
                ' When both problems occur, the text is "ACHTUNG!!!", a blank line, the OZ notice,
                ' a blank line and then the read errors; with only read errors, the OZ notice is
                ' left out.
                strFehler = "ACHTUNG!!!" & vbNewLine & vbNewLine & IIf(ctrlPositionen IsNot Nothing, "Die OZs des Auftrags sind nicht eindeutig!" & vbNewLine & vbNewLine, "") & strFehler
            Else
                strFehler = "Achtung die OZs des Auftrags sind nicht eindeutig!"
            End If

            ' Only Yes continues; ctrlPositionen may be Nothing here when the OZs are unique.
            If EvrovanWpfMsgBox.Show("", "", strFehler, "REB Datei erzeugen", "Trotzdem erzeugen", "Nicht erzeugen", "", ctrlPositionen, "Positionen mit gleicher OZ anzeigen", AddressOf PosMitDoppelterOzNachExcel, AddressOf PosMitDoppelterOzInZwischenablage) <> System.Windows.MessageBoxResult.Yes Then Exit Sub
        End If


        If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            strDateiname = dlg.FileName
            objREBDatei.SaveFile(strDateiname)

            ' Reported after saving, with the limit of 260 positions per sheet; the overflow
            ' positions have already been given new sheet numbers.
            If objREBDatei.BlattUeberlaufAufgetreten Then EvrovanWpfMsgBox.Show("", "", "In mindestens einem Aufmaßblatt waren mehr als 260 aufgemessene Positionen enthalten. REB erlaubt nur 260 Positionen pro Aufmaßblatt. Für diese Aufmaßpositionen wurden neue Blattnummern vergeben!", "REB Datei erzeugen", "OK")
        End If

    End Sub

    ''' <summary>
    ''' Returns a formula's value as a Double and turns every failure into 0, so that older files
    ''' with formulas the parser cannot handle still import.
    ''' </summary>
    Public Function EvalREBFormel(ByVal Formel As String) As Double
        ' Diese Funktion ist zur Toleranz gegenüber bereits vorhandenen Dateien.
        ' Bestimmte Formeln konnten nicht übersetzt/ausgewertet werden. Anstatt  nur entsprechende Fehler zu erzeugen, sollen hier möglichst viele Formeln akzeptiert werden.

        If objFP Is Nothing Then objFP = New clsFormelParser

        Dim strErg As String

        Try
            ' The parser returns its result as a string.
            strErg = objFP.EvalFormel(Formel)
        Catch ex As Exception
            ' Any parser exception yields 0 instead of an error.
            Return 0.0
        End Try

        If strErg <> "" Then
            ' The parser may use a comma as decimal separator, while Val only reads a period, so
            ' "12,5" becomes "12.5" and returns 12.5; text Val cannot read gives 0.
            Return Val(Replace(strErg, ",", "."))
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Shows the position selection form; the chosen keys come back through the ByRef parameters,
    ''' and the result is True only when both the order number and the running number were chosen.
    ''' </summary>
    Public Function PositionenAusAuftragAnzeigen(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal LfdNummer As String, ByVal HKZ As String, ByVal BestellNr As String, ByRef Gewählt_AuftragNr As String, ByRef Gewählt_AuftragStatus As Integer, ByRef Gewählt_SonstKey As String, ByRef Gewählt_LfdNummer As String) As Boolean
        SetDBConnectString()
        frmPositionenAusAuftrag.ShowPositionen(ProgID, AuftragNr, AuftragStatus, SonstKey, LfdNummer, HKZ, BestellNr, False, Gewählt_AuftragNr, Gewählt_AuftragStatus, Gewählt_SonstKey, Gewählt_LfdNummer, 0, Nothing)

        Return Gewählt_AuftragNr <> "" AndAlso Gewählt_LfdNummer <> ""
    End Function

    ''' <summary>
    ''' Opens the options form for picking the orders that prices are taken over from.
    ''' </summary>
    Public Sub AuftraegeFuerPreisuebernahmeFestlegen(ByVal ProgID As String, ByVal AuftragNr As String)
        SetDBConnectString()
        frmAuftraegePreisuebernahmeOptionen.ShowOptionen(ProgID, AuftragNr)
    End Sub

    ''' <summary>
    ''' Opens the heading label form for an order's header data as a modal dialog.
    ''' </summary>
    Public Sub AuftraegeHeadinglabelKopfdaten(ByVal AuftragNr As String)

        SetDBConnectString()
        Dim wndHeadinglabel As New frmAuftragGrunddatenHeadinglabel
        Dim objProjektauftrag As New clsUiProjektauftrag

        ' Addresses are not loaded straight away when the order data is loaded.
        objProjektauftrag.AdressenSofortLaden = False
        objProjektauftrag.SetAuftragDaten(AuftragNr)

        wndHeadinglabel.DataContext = objProjektauftrag.HeatinglabelModel
        ' The model gets a reference to its window so that it can act on the dialog.
        objProjektauftrag.HeatinglabelModel.ParentForm = wndHeadinglabel

        wndHeadinglabel.ShowDialog()

    End Sub

    ''' <summary>
    ''' Prints blank measurement forms for a range of running numbers in the confirmed-order status;
    ''' the fixed filter uses no sheet range, no surcharge groups and only populated hierarchy
    ''' levels.
    ''' </summary>
    Public Sub AufmassBlankoÜberDruckengine(ByVal Vorschau As Boolean, _
                                            ByVal VorlageNr As Integer, _
                                            ByVal AuftragNr As String, _
                                            ByVal VonLfdNummer As String, _
                                            ByVal BisLfdNummer As String, _
                                            ByVal AuchIgnorierteDrucken As Boolean, _
                                            ByVal MengenDrucken As Boolean, _
                                            ByVal LangtextDrucken As Boolean, _
                                            ByVal KurztextDrucken As Boolean, _
                                            ByVal StrichZeilenProPos As Integer, _
                                            ByVal Startseite As Integer, _
                                            ByVal Druckdatum As Date)

        SetDBConnectString()
        Dim objEingrenzung As New clsPositionenEingrenzung
        ' Output mode is 1 when a preview is requested and 2 otherwise; the same rule is used in
        ' all the print methods.
        Dim dd As New clsDruckAllgemein(IIf(Vorschau, 1, 2), Datenpfad, LokalerPfad)
        Dim objClsBlankoDruck As clsAuftragAufmassBlankoDP
        Dim objLLModel As clsListenausdruckeModel


        With objEingrenzung
            .AuftragNr = AuftragNr
            .AuftragStatus = Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung
            .SonstKey = ""
            .VonLfdNummer = VonLfdNummer
            .BisLfdNummer = BisLfdNummer
            .MengeLautAufmass = False
            .VonAufmaßblatt = ""
            .BisAufmaßblatt = ""
            .AuchOhneAufmaßblatt = False
            .MitZuschlagGruppe = False
            .NurBelegteHierarchiestufen = True
            ' Ignored positions are printed only when the caller asks for them.
            .Ignorierte = AuchIgnorierteDrucken
        End With

        objLLModel = New clsListenausdruckeModel
        objClsBlankoDruck = New clsAuftragAufmassBlankoDP(AuftragNr, VorlageNr, objEingrenzung, Startseite, Druckdatum, StrichZeilenProPos, KurztextDrucken, LangtextDrucken)

        ' The print data object is handed to the print object, which produces the output.
        dd.AddDocument(objClsBlankoDruck)
    End Sub

    ''' <summary>
    ''' Prints the costing list for an order, with every filter parameter mapped straight onto a
    ''' position filter; errors are shown in a message box rather than passed back to the COM
    ''' client.
    ''' </summary>
    Public Sub KalkulationslisteÜberDruckengine(ByVal Vorschau As Boolean, ByVal VorlageNr As Integer, ByVal AusgabeEKBerechnung As Boolean, ByVal PosBemerkungDrucken As Boolean, _
         ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, _
         ByVal VonLfdNummer As String, ByVal BisLfdNummer As String, ByVal MengeLautAufmass As Boolean, ByVal AuchOhneBlatt As Boolean, ByVal VonBlattNr As String, ByVal BisBlattNr As String, _
         ByVal ZuschlagGruppen As Boolean, ByVal VonZuschlagGr As String, ByVal BisZuschlagGr As String, ByVal AuchOhneZuschlaggruppe As Boolean, _
         ByVal NachtragKZ As Boolean, ByVal VonNachtrag As String, ByVal BisNachtrag As String)

        SetDBConnectString()
        Try

            Dim objEingrenzung As New clsPositionenEingrenzung
            Dim dd As New clsDruckAllgemein(IIf(Vorschau, 1, 2), Datenpfad, LokalerPfad)

            With objEingrenzung
                .AuftragNr = AuftragNr
                .AuftragStatus = AuftragStatus
                .SonstKey = SonstKey
                .VonLfdNummer = VonLfdNummer
                .BisLfdNummer = BisLfdNummer
                .MengeLautAufmass = MengeLautAufmass
                .VonAufmaßblatt = VonBlattNr
                .BisAufmaßblatt = BisBlattNr
                .AuchOhneAufmaßblatt = AuchOhneBlatt
                .MitZuschlagGruppe = ZuschlagGruppen
                .VonZuschlagGruppe = VonZuschlagGr
                .BisZuschlagGruppe = BisZuschlagGr
                .PosOhneZuschlagGruppe = AuchOhneZuschlaggruppe
                .NachtragKZ = NachtragKZ
                .VonNachtragKZ = VonNachtrag
                .BisNachtragKZ = BisNachtrag
                .NurBelegteHierarchiestufen = True
            End With

            ' A fresh list print model provides the default output switches; only the purchase
            ' price calculation and the position notes come from the caller.
            Dim objLLModel = New clsListenausdruckeModel
            Dim objClsDP As New clsAuftragBaseDetaillisteDP(VorlageNr, AuftragNr, AuftragStatus, SonstKey, "", _
                                                     objLLModel.AusgabeGesamtkalkulation, objLLModel.AusgabeHierarchiestufen, _
                                                     AusgabeEKBerechnung, objLLModel.AusgabeEURZuschlaege, objLLModel.AusgabeUnterpositionen, _
                                                     objLLModel.AusgabeZuschlaege, objLLModel.AusgabeZwischensumme, PosBemerkungDrucken, objEingrenzung, False, False)

            dd.AddDocument(objClsDP)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Prints the report of half-finished work for a range of print dates.
    ''' </summary>
    Public Sub PIZ_DruckeHalbfertigeLeistungen(ByVal Vorschau As Boolean, ByVal VonDatum As Date, ByVal BisDatum As Date)

        SetDBConnectString()
        Dim dd As New clsDruckAllgemein(IIf(Vorschau, 1, 2), Datenpfad, LokalerPfad)

        ' PIZ. Druck soll auch mit neuer Engine möglich sein.

        ' Eingrenzungen übernehmen:
        Dim objModel As New clsListenausdruckeModel

        SetDBConnectString()

        ' The order selection is limited to final invoices not yet printed, then by processing
        ' status and the date range below.
        objModel.SchlussrechnungUngedruckt = True
        objModel.SelectBearbeitungsstatus(True)

        objModel.VonDruckdatum = VonDatum
        objModel.BisDruckdatum = BisDatum

        ' Fills the model's order table, which the overview print object below reads, so this call
        ' has to come before that object is created.
        objModel.AufträgeSelektieren()

        ' -- neues DruckObjekt -------------------------------------------------
        ' -- Allgemeine Eigenschaften
        Dim objDPAllg As New clsAuftragBaseUebersichtenDP(objModel.DTAuftraege, 3, "Halbfertige Leistungen", "Halbfertige Leistungen", objModel.GewaehlteSortierung)

        dd.AddDocument(objDPAllg)

    End Sub

    ''' <summary>
    ''' Prints a column measurement list for a range of running numbers and sheets, with the other
    ''' output switches fixed.
    ''' </summary>
    Public Sub AufmassSpaltenÜberDruckengine(ByVal Vorschau As Boolean, ByVal AuftragNr As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String, ByVal VonBlattNr As String, ByVal BisBlattNr As String, ByVal NurAufgemessene As Boolean, ByVal AuchIgnorierte As Boolean)
        SetDBConnectString()

        Dim dd As New clsDruckAllgemein(IIf(Vorschau = True, 1, 2), Datenpfad, LokalerPfad)
        Dim objDP As New clsAuftragBaseAufmassDP(1, AuftragNr, "Spaltenaufmaß", VonLfdNummer, BisLfdNummer, VonBlattNr, BisBlattNr, NurAufgemessene, AuchIgnorierte, True, True, False, True, True, True, -1)

        dd.AddDocument(objDP)
    End Sub

    ''' <summary>
    ''' Creates the form types through the list print model after the connection string is set.
    ''' </summary>
    Public Sub CreateFormulartypen()
        SetDBConnectString()
        clsListenausdruckeModel.CreateFormulartypen()
    End Sub

    ''' <summary>
    ''' Passed on to the REB checks, the position forms and the REB import report.
    ''' </summary>
    Public Property ProgID() As String
        Get
            Return strProgID
        End Get
        Set(ByVal value As String)
            strProgID = value
        End Set
    End Property

    ''' <summary>
    ''' Used with LokalerPfad by every print object that this class creates.
    ''' </summary>
    Public Property Datenpfad() As String
        Get
            Return strDatenpfad
        End Get
        Set(ByVal Value As String)
            strDatenpfad = Value
        End Set
    End Property

    Public Property LokalerPfad() As String
        Get
            Return strLokalerPfad
        End Get
        Set(ByVal Value As String)
            strLokalerPfad = Value
        End Set
    End Property

    ''' <summary>
    ''' Not stored here: reading and writing go straight to the access-rights user ID.
    ''' </summary>
    Public Property ProgUser() As Integer
        Get
            ProgUser = Basis.ZugriffRecht.GetCurrentUserID
        End Get
        Set(ByVal Value As Integer)
            Basis.ZugriffRecht.CurrentUserId = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored locally for Init and also written to the registry helper at once.
    ''' </summary>
    Public Property RegistryFirma() As String
        Get
            RegistryFirma = strRegFirma
        End Get
        Set(ByVal strFirma As String)
            strRegFirma = strFirma
            Basis.Registry.RegistryStr.RegistryFirma = strFirma
        End Set
    End Property


    ''' <summary>
    ''' Opens the labour-minute price calculation as a modal dialog on a new connection.
    ''' </summary>
    Public Sub LohnminutenKalkulation()
        SetDBConnectString()
        Dim objOGConnection = Basis.Datenbank.SqlConnect.GetSqlConNeu
        Dim frmTest As New frmPreisProLohnminKalkulieren(objOGConnection)
        frmTest.ShowDialog()
        frmTest = Nothing
    End Sub

    ' Kennungskram rauskitzeln.
    Public Function ValidKennungChar(ByVal GAEBBieter As Boolean, ByVal AktKennung As String, ByVal NeueKennung As String) As Boolean

        ' GAEBBieter counts only on the first call; later calls reuse the same handler whatever
        ' value they pass.
        If objKennungHandling Is Nothing Then _
            objKennungHandling = New Datenzugriff.evrovanProjektauftrag.clsPositionsKennungen(GAEBBieter)

        objKennungHandling.AktPositionsKennung = AktKennung
        ValidKennungChar = objKennungHandling.ValidChar(NeueKennung)

    End Function

    Public Function KorrektKennungStringForInsert(ByVal KennungString As String, ByVal NeueKennung As String) As String
        ' Uses the handler created by ValidKennungChar and so needs that call first.
        KorrektKennungStringForInsert = objKennungHandling.KorrektKennungStringForInsert(KennungString, NeueKennung)
    End Function

    ''' <summary>
    ''' Opens the identifier entry dialog and returns the edited identifier string, or AktKennung
    ''' unchanged when the dialog is not confirmed.
    ''' </summary>
    Public Function PositionKennungEingabe(ByVal GAEBBieter As Boolean, ByVal AktKennung As String) As String

        Dim wndKennungEingabe As New frmPositionKennungEingabe

        Dim objModel As New clsPositionKennungEingabeModel(AktKennung, GAEBBieter, 2, False)
        objModel.ParentForm = wndKennungEingabe
        wndKennungEingabe.DataContext = objModel


        If wndKennungEingabe.ShowDialog = True Then
            Return objModel.KennungString
        Else
            Return AktKennung
        End If

    End Function

    ''' <summary>
    ''' Opens the OZ mask settings for an order and saves the order only when the dialog returns
    ''' True.
    ''' </summary>
    Public Sub OZMaskeEinstellen(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String)
        Dim objAuftrag = New Datenzugriff.clsProjektauftrag
        SetDBConnectString()
        ' The order object gets its connection only after SetDBConnectString has run.
        objAuftrag.Connection = sqlconnect.GetSqlCon
        objAuftrag.SetAuftragDaten(AuftragNr, AuftragStatus, SonstKey)
        Dim wndOZEinstellen = New ProjektRegieauftrag.WPF.frmOZEinstellen
        Dim objModel = New ProjektRegieauftrag.WPF.OZEinstellenModel(objAuftrag)
        wndOZEinstellen.DataContext = objModel

        If wndOZEinstellen.ShowDialog = True Then objAuftrag.SaveChanges()
        wndOZEinstellen = Nothing
        objAuftrag = Nothing
    End Sub

    Public Property SetToLfdNummer() As String
        Get
            Return strSetToLfdNummer
        End Get
        Set(ByVal Value As String)
            strSetToLfdNummer = Value
        End Set
    End Property

    ' Positionen bearbeiten
    Public Sub PositionenBearbeiten(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String)
        Dim objAP As clsAuftragPosition = Nothing
        Dim objPosBearb As clsUiBasePosition = Nothing

        strAuftragNr = AuftragNr
        strSonstKey = SonstKey
        intAuftragStatus = AuftragStatus

        SetDBConnectString()
        ' objAP is passed as Nothing.
        frmPosStapelBearbeiten.ShowPosWahl(ProgID, strAuftragNr, intAuftragStatus, strSonstKey, _
                                           clsStapelBearbeitungOptionen.TypStapelBearbeitungsArt.AlleBearbeitbaren, _
                                           False, objAP)

    End Sub

    ''' <summary>
    ''' Reads the connection string once and passes the same value to all five data layers, so that
    ''' none of them keeps an older connection.
    ''' </summary>
    Private Sub SetDBConnectString()
        Dim strConnect As String

        strConnect = sqlconnect.GetConnectionString

        clsVorgaben.SetDBConnectString(strConnect)
        Regieauftrag.Datenzugriff.DBConnect.SetDBConnectString(strConnect)
        Basis.DataSets.clsDBConnect.SetDBConnectString(strConnect)
        ProjektRegieauftrag.Basis.DBConnect.SetDBConnectString(strConnect)
        quatero.Druckengine.evrovanDruckengine.SetDBConnectString(strConnect)

    End Sub

    ''' <summary>
    ''' Opens the main editing window for an order as a modeless window.
    ''' </summary>
    Public Sub OpenAuftragsbearbeitung(ByVal AuftragNr As String)
        SetDBConnectString()

        Dim MainWindow As PosBearbeitung.MainWindow = Nothing

        Try
            ' Constructor errors are shown with the inner exception's message when there is one,
            ' since that usually names the cause.
            MainWindow = New PosBearbeitung.MainWindow(AuftragNr)
        Catch ex As Exception
            MsgBox("Mainwindow: " & If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message))
        End Try
        ' The window is shown only when it was created.
        If MainWindow IsNot Nothing Then MainWindow.Show()
    End Sub


    ''' <summary>
    ''' Initialisierung des ProjektauftragAX
    ''' </summary>
    Public Function Init(acAp As Object, Optional Softwarehaus As Byte = 0) As Boolean


        ' Program start-up data is taken from the host process's command-line arguments.
        Dim objProgInit As New Basis.ProgInit(System.Environment.GetCommandLineArgs())    'Zur Anmeldung kann das übergebene Programm-Tag ausgewertet werden

        objProgInit.RegistryFirma = Me.RegistryFirma
        objProgInit.Init()

        ' Runs in workstation mode and not as a test.
        Basis.App.ProgrammModus.ProgrammNetModus = Basis.ProgrammNetModusTyp.Arbeitsstation
        Basis.App.IsTest = False

        System.Windows.Forms.Application.EnableVisualStyles()

        ' The application layer is set up before the connection string is passed to the data
        ' layers.
        Basis.App.Init()
        SetDBConnectString()

        Try
        Catch ex As Exception

        End Try

        ' Enables keyboard interop for Windows Forms controls hosted in WPF windows.
        System.Windows.Forms.Integration.WindowsFormsHost.EnableWindowsFormsInterop()

        ' Returns True once every step has run without an exception.
        Return True
    End Function


End Class
