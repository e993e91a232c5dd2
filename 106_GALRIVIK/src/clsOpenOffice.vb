' Copies the visible cells of a DataGridView into the first sheet of an OpenOffice Calc document
' and saves that document as an .ods file. writeOODGV starts the office service manager through
' COM and opens Export.ods from the application folder. It writes every cell as text from the
' chosen start row and column, then sets optimal column widths. It then saves either directly
' through doSavingOO or through SaveFiledialogOO, which calls doSavingOO once the user confirms.
' The same one-entry property array carrying the Hidden flag is used both to load and to store the
' document, and the document is closed before killOO runs.
Imports System.Windows.Forms
Imports System

Public Class clsOpenOffice
    Public Sub writeOODGV(ByVal dgv As System.Windows.Forms.DataGridView, _
    ByVal ausgPfad As String, _
    ByVal ausgName As String, _
    Optional ByVal begZeileDGV As Short = 0, _
    Optional ByVal begSpalteDGV As Short = 0, _
    Optional ByVal begZeileOO As Short = 0, _
    Optional ByVal begSpalteOO As Short = 0, _
    Optional ByVal rowBold As Short() = Nothing, _
    Optional ByVal hideFlag As Boolean = False, _
    Optional ByVal dialFlag As Boolean = False)

        Dim colCount As Integer = 0
        Dim rowCount As Integer = 0

        Dim i As Short = 0
        Dim j As Short = 0

        Dim jNext As Short = 0
        Dim OOiNext As Short = 0
        Dim OOjNext As Short = 0
       
        Dim numberKey As Long

        Dim oOS As Object
        Dim oOSdoc As Object

        Dim oProps(0) As Object

        Dim spreadsheet As Object
        Dim spreadsheets As Object
        Dim newSpreadsheet As Object
        Dim oCell As Object
       
        'OpenOffice---------------------------------------------------------------------

        Try
            ' CreateObject only succeeds when the office suite is registered for COM; on failure
            ' the message is shown and copied to the clipboard, and the export stops before any
            ' document is opened.
            oOS = CreateObject("com.sun.star.ServiceManager")
            oOSdoc = oOS.createInstance("com.sun.star.frame.Desktop")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "FEHLER OpenOffice", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Clipboard.SetText(ex.Message)
            Exit Sub
        End Try


        'Einbindung in Task-Leiste----------------------------------------------------------------

        oProps(0) = oOS.Bridge_GetStruct("com.sun.star.beans.PropertyValue")
        ' With hideFlag True the document loads without a visible window; this array is later
        ' passed to storeToURL as its store properties.
        oProps(0).Name = "Hidden"
        oProps(0).Value = hideFlag

        'Einbindung in Task-Leiste----------------------------------------------------------------

        Dim openOOPath As String = Application.StartupPath & "\" & "Export.ods"
        openOOPath = openOOPath.Replace("\", "/")
        openOOPath = "file:///" + openOOPath.Replace(":", "|")

        Try
            ' The "_blank" target opens the template in a new frame, and an error shows the
            ' message, stack trace and the URL tried.
            spreadsheet = oOSdoc.loadComponentFromURL(openOOPath, "_blank", 0, oProps)
        Catch ex As Exception
            Dim errMeldg As String = ex.Message & vbNewLine & _
            ex.StackTrace & vbNewLine & vbNewLine & _
            openOOPath
            MessageBox.Show(errMeldg, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Clipboard.SetText(ex.Message)
            Exit Sub
        End Try

        spreadsheets = spreadsheet.StyleFamilies
        Dim oLocale As Object
        Dim styleCollection As Object
        ' Format code with a thousands separator and two decimals, and a second section for
        ' negative values.
        Dim watsn As String = "#.##0,00 ;[ROT]-#.##0,00"
        
        styleCollection = spreadsheet.NumberFormats
        
        'queryKey liefert -1, wenn das Zahlenformat nicht vorhanden ist.
        numberKey = styleCollection.queryKey(watsn, oLocale, True)

        If numberKey = -1 Then
            'If the number format was not present, create a new number format.
            numberKey = styleCollection.addNew(watsn, oLocale)
        End If

        colCount = dgv.ColumnCount
        rowCount = dgv.RowCount

        Dim sheets = spreadsheet.getSheets

        newSpreadsheet = sheets.getByIndex(0)
        oCell = newSpreadsheet.getCellByPosition(0, 0) 'erstes Sheet: Name und positions

        Dim rowO As Short = begZeileOO
        Dim colO As Short = begSpalteOO

        Dim offset As Short = (begZeileOO - begZeileDGV) - 1

        'Daten abholen
        For i = begZeileDGV To rowCount - 1
            ' The inner loop runs over every grid column from begSpalteDGV, and the outer loop
            ' runs over grid rows from begZeileDGV.
            For j = begSpalteDGV To colCount - 1
                ' Hidden grid columns are skipped without advancing colO, so visible columns land
                ' side by side in the sheet.
                If Not dgv.Columns.Item(j).Visible Then Continue For

                'Daten festlegen
                Dim zData As String = 0
                ' zData starts as the string "0", so a DBNull cell is written as 0 and any other
                ' value is converted to its string form.
                If Not IsDBNull(dgv.Rows(i).Cells(j).Value) Then
                    zData = dgv.Rows(i).Cells(j).Value
                End If

                ' The target cell is addressed as column, row, starting at begSpalteOO and
                ' begZeileOO.
                oCell = newSpreadsheet.getCellByPosition(colO, rowO)

                jNext = dgv.Columns.Item(j).Index      'DGV-Bewegungsindex

                '***********************************************************************
                'CELLDATA            
                oCell.String = zData

                '*************************************************************************

                colO = colO + 1
            Next
            ' After each grid row the sheet row advances, OOiNext keeps the column index just past
            ' the last written cell, and colO resets; for example, three visible columns from
            ' begSpalteOO 0 give OOiNext 3.
            rowO = rowO + 1
            OOiNext = colO
            colO = begSpalteOO
        Next
        OOjNext = rowO
        '------------------------------------------------------------------------------
        'EinzelSpaltenAnpassung
        For i = 0 To OOiNext - 1
            ' Widths are set for sheet columns 0 to OOiNext minus 1, so columns left of
            ' begSpalteOO are resized too.
            oCell = newSpreadsheet.getCellByPosition(i, 0)
            newSpreadsheet.Columns(i).OptimalWidth() = True
        Next

        ' dialFlag False stores straight to ausgPfad plus ausgName; True lets the user confirm
        ' through a save dialog first.
        If Not dialFlag Then
            Call doSavingOO("Calc-Datei (*.ods)|*.ods", ausgPfad, ausgName, spreadsheet, oProps, dialFlag)

        Else
            Call SaveFiledialogOO("Calc-Datei (*.ods)|*.ods", ausgPfad, ausgName, _
            ausgPfad, spreadsheet, oProps, dialFlag)

        End If

        ' The document is closed whether or not a save happened, including after the dialog is
        ' cancelled.
        spreadsheet.Close(True)
        spreadsheet = Nothing

        newSpreadsheet = Nothing

        oOSdoc = Nothing
        oOS = Nothing
        Call killOO()

    End Sub

    Public Sub doSavingOO(ByVal theFilter As String, _
    ByVal ausPfad As String, _
    ByVal fName As String, _
    ByVal oDoc As Object, _
    ByVal ladeZ As Object, _
    ByVal diaFlag As Boolean)

        Dim imgPath As String = Replace(ausPfad & fName, "\", "/")
        Dim dialogResult As DialogResult

        Dim meldg As String
        Dim openOOPath As String = imgPath
        'Storing-----------------------------------------------------------------------------
        imgPath = "file:///" + imgPath.Replace(":", "|")
        Try
            ' storeToURL writes the document to the URL using the property array passed in as
            ' ladeZ.
            oDoc.storeToURL(imgPath, ladeZ)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' The Finally block runs both after a successful store and after the Catch branch's
            ' Exit Sub.
            If diaFlag = False And _
            dialogResult = Windows.Forms.DialogResult.Yes Then
                meldg = "Die Daten wurden gespeichert!"
                MessageBox.Show(meldg, "MELDUNG", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Try
    End Sub


    Public Function SaveFiledialogOO(ByVal theFilter As String, _
    ByVal iniDir As String, _
    ByVal fName As String, _
    ByVal ausPfad As String, _
    ByVal oDoc As Object, _
    ByVal ladeZ As Object, _
    ByVal dialflag As Boolean) As DialogResult


        '----------------------------------------------------------------------------------
        Dim result1 As DialogResult
        ' The dialog opens in iniDir, suggests fName, and asks before overwriting an existing
        ' file.
        Dim saveFd As New SaveFileDialog

        With saveFd
            .Filter = theFilter
            .FilterIndex = 1
            .InitialDirectory = iniDir
            .RestoreDirectory = True
            .Title = "Datei speichern unter:"
            .OverwritePrompt = True
            .FileName = fName

            ' Only OK leads to a save; Cancel returns without storing.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Call doSavingOO(theFilter, ausPfad, fName, oDoc, ladeZ, dialflag)
            End If
        End With

    End Function

    ''' <summary>
    ''' Gets the processes with the given name, soffice by default, and walks through the list.
    ''' </summary>
    Public Sub killOO(Optional ByVal procName As String = "soffice")
        Dim kprocessName As String
        kprocessName = procName
        Dim kprocessList() As Process = System.Diagnostics.Process.GetProcessesByName(kprocessName)
        Dim kprocess As Process
        For Each kprocess In kprocessList
            kprocess = Nothing
        Next

    End Sub
End Class
