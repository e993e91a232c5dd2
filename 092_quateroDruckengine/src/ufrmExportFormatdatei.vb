' Loads, edits and stores the Excel export format file for one print form and template.
' LoadDruckForm reads the export rows for the form and template numbers, keeps the Excel-export
' row and shows its file name. Editing that name then sets Dirty. SaveDruckForm updates, inserts
' or deletes the row depending on whether a name is entered and a row was found, so LoadDruckForm
' must run first. Menu items copy the name to other forms, and cmdEdit opens the file.
Option Compare Text
Imports System.IO
Imports Quatero.Basis.Datenbank.SqlConnect
Imports quatero.Druckengine.tblAuftrag_Formular_ExportTableAdapters
Imports quatero.Druckengine.tblAuftrag_Formular_Export
Public Class ufrmExportFormatdatei

    Implements IFormGestaltungLoadSave
    Private intVorlageNr As Integer
    Private intFormNummer As Integer
    ''' <summary>
    ''' Excel-export row found by LoadDruckForm; when it stays Nothing, SaveDruckForm inserts a new
    ''' row instead of updating.
    ''' </summary>
    Private objRowExcel As Auftrag_Formular_ExportRow

    Public Property Dirty As Boolean Implements IFormGestaltungLoadSave.Dirty
    Private Sub SetDirty(Sender As Object, e As EventArgs)
        Dirty = True
    End Sub

    Public Function CanSave() As Boolean Implements IFormGestaltungLoadSave.CanSave
        Return True
    End Function

    Public Property DatenProvider As clsBaseLLDatenProvider Implements IFormGestaltungLoadSave.DatenProvider


    Private Sub ufrmFormatdatei_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize

        ' Leaves room at the right for cmdEdit, which is placed at the file box's right edge with
        ' the select button's height and top. Example: form width 500, box left 10, button width
        ' 25 gives box width 445 and cmdEdit left 455.
        NameFormatdatei.Width = Width - NameFormatdatei.Left - NameFormatdatei.cmdSelectFile.Width - 20
        cmdEdit.Left = NameFormatdatei.Left + NameFormatdatei.Width
        cmdEdit.Height = NameFormatdatei.cmdSelectFile.Height
        cmdEdit.Top = NameFormatdatei.Top

    End Sub


    Public Sub LoadDruckForm(ByVal RechnerName As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer) Implements IFormGestaltungLoadSave.LoadDruckForm

        ' Dirty is cleared here, and the change handler is attached only after the loaded name is
        ' shown, so loading alone never marks the form dirty.
        Dirty = False
        intVorlageNr = VorlageNr
        intFormNummer = FormNummer

        Dim objTblFormDruck As Auftrag_Formular_ExportDataTable
        Dim objTAFormDruck As New Auftrag_Formular_ExportTableAdapter

        objTblFormDruck = objTAFormDruck.GetDataByFormStatus_FormNummer(intFormNummer, intVorlageNr)

        objTAFormDruck = Nothing

        ' Only rows whose ExportTyp is ExcelExport are kept; list display and printer rows are
        ' skipped. If several Excel rows exist, the last one read is kept.
        For Each row As tblAuftrag_Formular_Export.Auftrag_Formular_ExportRow In objTblFormDruck.Rows
            Select Case row.ExportTyp
                Case clsBasisDruckform.DruckausgabeTyp.Listenanzeige
                Case clsBasisDruckform.DruckausgabeTyp.Drucker

                Case clsBasisDruckform.DruckausgabeTyp.ExcelExport
                    objRowExcel = row
                    NameFormatdatei.Text = row("Formatdatei").ToString
            End Select
        Next

        AddHandler NameFormatdatei.FileName.TextChanged, AddressOf SetDirty
    End Sub

    Public Sub SaveDruckForm() Implements IFormGestaltungLoadSave.SaveDruckForm

        ' A name with a known row updates it with the MakeDateinameAllgemein form of the name. A
        ' name without a row inserts a new ExcelExport row. An empty name deletes the known row.
        ' An empty name with no row does nothing.
        If NameFormatdatei.Text <> "" Then
            If Not objRowExcel Is Nothing Then
                objRowExcel.Formatdatei = ProgVars.MakeDateinameAllgemein(NameFormatdatei.Text)

                Dim objTAFormDruck As New Auftrag_Formular_ExportTableAdapter
                objTAFormDruck.Update(objRowExcel)
                objTAFormDruck = Nothing
            Else
                Dim objTAFormDruck As New Auftrag_Formular_ExportTableAdapter

                objTAFormDruck.Insert(intFormNummer, intVorlageNr, clsBasisDruckform.DruckausgabeTyp.ExcelExport,
                                      NameFormatdatei.Text)
                objTAFormDruck = Nothing
            End If
        Else
            If Not objRowExcel Is Nothing Then
                ' Delete only marks the row; the adapter's Update sends the deletion to the
                ' database.
                objRowExcel.Delete()
                Dim objTAFormDruck As New Auftrag_Formular_ExportTableAdapter
                objTAFormDruck.Update(objRowExcel)
                objTAFormDruck = Nothing
            End If
        End If
    End Sub

    Public Sub RemoveEventHandler() Implements IFormGestaltungLoadSave.RemoveEventHandler
        RemoveHandler NameFormatdatei.FileName.TextChanged, AddressOf SetDirty
    End Sub

    Public Property IntellisenseBox As IntellisenseListBox = Nothing Implements IFormGestaltungLoadSave.IntellisenseBox

    Public Property SchachtEinstellungen As clsBaseDruckerSchacht Implements IFormGestaltungLoadSave.SchachtEinstellungen

    Private Sub FormatdateiFürAlleFormulareVerwendenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FormatdateiFürAlleFormulareVerwendenToolStripMenuItem.Click
        FormatdateiAlleFormulare()

    End Sub

    Private Sub FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem.Click
        FormatdateiAlleFormulareGleicheVorlage()

    End Sub

    Private Sub FormatdateiAlleFormulare()
        ' Runs only for form numbers from Rechnung through Störung. It passes 0 as the template
        ' argument, where FormatdateiAlleFormulareGleicheVorlage passes the current template
        ' number.
        If intFormNummer >= clsBasisDruckform.DruckForm.Rechnung And intFormNummer <= clsBasisDruckform.DruckForm.Störung Then
            FormatdateiEintragen(GetSqlCon, NameFormatdatei.FileName.Text, 0)
        End If
    End Sub

    Private Sub FormatdateiAlleFormulareGleicheVorlage()
        If intFormNummer >= clsBasisDruckform.DruckForm.Rechnung And intFormNummer <= clsBasisDruckform.DruckForm.Störung Then
            FormatdateiEintragen(GetSqlCon, NameFormatdatei.FileName.Text, intVorlageNr)
        End If
    End Sub
    Private Sub cmdEdit_Click(sender As System.Object, e As System.EventArgs) Handles cmdEdit.Click

        ' Formatdatei öffnen
        Dim strDatei As String = NameFormatdatei.Text
        ' Turns the stored name back into a path with GetDateinameAllgemein; Process.Start opens
        ' an existing file with its associated program.
        strDatei = ProgVars.GetDateinameAllgemein(strDatei)


        If File.Exists(strDatei) Then
            System.Diagnostics.Process.Start(strDatei)

        End If
    End Sub

End Class
