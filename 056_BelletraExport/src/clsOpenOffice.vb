Option Explicit On

Imports Quatero.Basis

Public Class clsOpenOffice

    ''' <summary>
    ''' sofern flag not dialFlag = true wird diese Funktion aufgerufen
    ''' </summary>
    ''' <param name="theFilter"></param>
    ''' <param name="ausPfad"></param>
    ''' <param name="fName"></param>
    ''' <param name="oDoc"></param>
    ''' <param name="ladeZ"></param>
    ''' <param name="diaFlag"></param>
    ''' <remarks></remarks>
    Sub doSavingOO(theFilter As String, ausPfad As String, fName As String, oDoc As Object, ladeZ As Object, diaFlag As Boolean)
        Dim sNewPath As String
        Dim sname As String
        Dim ret As DialogResult

        sNewPath = Replace(ausPfad + fName, "\", "/")
        sNewPath = "file:///" & sNewPath.Replace(":", "|")
        Try
            'Speichern
            oDoc.storeToURL(sNewPath, ladeZ)
        Catch ex As Exception
            ' A failed store is only shown to the user and is not passed on, so the caller
            ' goes on to close the document.
            MessageBox.Show(ex.Message, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If diaFlag = False And ret = DialogResult.Yes Then
                sname = "Die Daten wurden gespeichert!"
                MessageBox.Show(sname, "MELDUNG", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' sofent flag dialflag true wird diese Funktion aufgerufen
    ''' </summary>
    ''' <param name="theFilter"></param>
    ''' <param name="iniDir"></param>
    ''' <param name="fName"></param>
    ''' <param name="ausPfad"></param>
    ''' <param name="oDoc"></param>
    ''' <param name="ladeZ"></param>
    ''' <param name="dialflag"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function SaveFiledialogOO(theFilter As String, iniDir As String, fName As String, ausPfad As String, oDoc As Object, ladeZ As Object, dialflag As Boolean) As DialogResult
        Dim saveFileDialog1 As New SaveFileDialog()

        With saveFileDialog1
            .Filter = theFilter
            .FilterIndex = 1
            .InitialDirectory = iniDir
            .RestoreDirectory = True
            .Title = "Datei speichern unter:"
            .OverwritePrompt = True
            .FileName = fName
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' A backslash is appended because doSavingOO joins the path and the name
                ' without a separator.
                ausPfad = IO.Path.GetDirectoryName(.FileName) & "\"
                fName = IO.Path.GetFileName(.FileName)
                Call doSavingOO(theFilter, ausPfad, fName, oDoc, ladeZ, dialflag)
            End If
        End With
        ' OK is returned even when the dialog is cancelled; in that case nothing is saved.
        Return System.Windows.Forms.DialogResult.OK
    End Function

    ''' <summary>
    ''' durchläuft die laufenden OO-Prozesse
    ''' </summary>
    ''' <param name="procName"></param>
    ''' <remarks></remarks>
    Sub killOO(Optional procName As String = "soffice")
        Dim oProcess As Process
        For Each oProcess In Process.GetProcessesByName(procName)
            With oProcess
            End With
        Next
    End Sub

    ''' <summary>
    ''' OO Aufruf aus Programm heraus
    ''' </summary>
    ''' <param name="dgv"></param>
    ''' <param name="ausgPfad"></param>
    ''' <param name="ausgName"></param>
    ''' <param name="begZeileDGV"></param>
    ''' <param name="begSpalteDGV"></param>
    ''' <param name="begZeileOO"></param>
    ''' <param name="begSpalteOO"></param>
    ''' <param name="rowBold"></param>
    ''' <param name="hideFlag"></param>
    ''' <param name="dialFlag"></param>
    ''' Das DataGridView, das exportiert werden soll.
    ''' Der Ausgabepfad, wo die Datei gespeichert werden soll.
    ''' Der Name der Ausgabedatei.
    ''' Die Startzeile im DataGridView (optional).
    ''' Die Startspalte im DataGridView (optional).
    ''' Die Startzeile im OpenOffice-Calc-Dokument (optional).
    ''' Die Startspalte im OpenOffice-Calc-Dokument (optional).
    ''' Ein Array, welche Zeilen im OpenOffice-Dokument fett gedruckt werden sollen (optional).
    ''' Ein boolescher Wert, ob die OpenOffice-Komponenten im Hintergrund geöffnet werden sollen.
    ''' Ein boolescher Wert, ob ein Dialogfeld zum Speichern angezeigt werden soll.
    Public Sub writeOODGV(dgv As DataGridView, ausgPfad As String, ausgName As String, Optional begZeileDGV As Short = 0,
                          Optional begSpalteDGV As Short = 0, Optional begZeileOO As Short = 0, Optional begSpalteOO As Short = 0,
                          Optional rowBold() As Short = Nothing, Optional hideFlag As Boolean = False, Optional dialFlag As Boolean = False)
        Dim theFilter As String
        Dim objServiceManager As Object         ' ServiceManager
        Dim objDesktop As Object                ' Desktopobjekt
        Dim sPath As String                     ' Quelle
        Dim oDoc As Object                      ' Dokumentmodul
        Dim arrs(0 To 0) As Object              ' Array für _openProperties
        Dim oStyleFamilies As Object            ' Formatvorlagen des Dokuments
        Dim aLocale As Object                   ' Gebietsschema für Zahlenformate
        Dim numberFormatsCalc As Object         ' zahlendarstellungen von openOffice Calc
        Dim numberformatID As Long
        Dim formatString As String
        Dim curSheet As Object                  ' Seite
        Dim curCell As Object                   ' Zelle
        Dim totRows As Integer                  ' Gesamtzahl Datensätze
        Dim totCols As Integer                  ' Gesamtzahl Spalten
        Dim z As Short, s As Short, ss As Short
        Dim writeString As String
        Dim maxSpalt As Short

        Try
            'ServiceManager holen
            objServiceManager = CreateObject("com.sun.star.ServiceManager")
            ' Desktopobjekt erzeugen
            objDesktop = objServiceManager.createInstance("com.sun.star.frame.Desktop")
        Catch ex As Exception
            If ex.Message.Contains("ActiveX") Then
                MessageBox.Show("OpenOffice wurde nicht als Verweis gefunden. Bitte installieren Sie OpenOffice mit ActiveX-Komponenten neu und versuchen Sie es erneut.",
                                "Verweisfehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show(ex.Message, "FEHLER OpenOffice", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            ' The message is copied to the clipboard so the user can pass it on.
            Clipboard.SetText(ex.Message)
            Exit Sub
        End Try

        ' Dokument in verstecktem Fenster öffnen
        arrs(0) = objServiceManager.Bridge_GetStruct("com.sun.star.beans.PropertyValue")
        ' The same property array is later passed as the store arguments to doSavingOO.
        arrs(0).Name = "Hidden"
        arrs(0).Value = hideFlag

        ' Quelldaten aufbereiten
        sPath = Application.StartupPath & "\Export.ods"
        sPath = sPath.Replace("\", "/")
        sPath = "file:///" & sPath.Replace(":", "|")
        Try
            oDoc = objDesktop.loadComponentFromURL(sPath, "_blank", 0, arrs)
        Catch ex As Exception
            Dim meldung As String = ex.Message & vbCrLf & ex.StackTrace & vbCrLf & vbCrLf & sPath
            MessageBox.Show(meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Clipboard.SetText(ex.Message)
            Exit Sub
        End Try

        oStyleFamilies = oDoc.StyleFamilies
        aLocale = Nothing
        'Zahlenformate definieren
        numberFormatsCalc = oDoc.NumberFormats
        formatString = "#.##0,00 ;[ROT]-#.##0,00"
        numberformatID = numberFormatsCalc.queryKey(formatString, aLocale, True)
        ' -1 means the document does not yet know the format, so it is added once.
        If numberformatID = -1 Then
            numberformatID = numberFormatsCalc.addNew(formatString, aLocale)
        End If

        ' GridView auswerten
        totCols = dgv.ColumnCount
        totRows = dgv.RowCount

        ' Schreiben Tabellenblatt 1
        curSheet = oDoc.getSheets().getByIndex(0)
        curCell = curSheet.getCellByPosition(0, 0)

        'sichtbare Zellen ab der Startposition in das Tabellenblatt übernehmen
        Dim r As Short = begZeileOO
        Dim s1 As Short = begSpalteOO
        Dim maxrow As Short
        ss = CType((begZeileOO - begZeileDGV) - 1, Short)
        ' The loop bounds are converted to Short, so a grid with more than 32768 rows or
        ' columns raises an overflow outside any Try block.
        For z = begZeileDGV To CType(totRows - 1, Short)
            For s = begSpalteDGV To CType(totCols - 1, Short)
                ' Hidden columns leave no gap because s1 advances only for visible ones. For
                ' example, with begSpalteOO = 0 and only grid columns 0 and 2 visible, they
                ' land in sheet columns 0 and 1.
                If dgv.Columns(s).Visible = True Then
                    ' With implicit conversion this is "0", so DBNull cells are written as
                    ' "0".
                    writeString = 0
                    If Not IsDBNull(dgv.Rows(z).Cells(s).Value) Then
                        writeString = CType(dgv.Rows(z).Cells(s).Value, String)

                    End If
                    ' getCellByPosition takes the column first, then the row, both zero-based.
                    curCell = curSheet.getCellByPosition(s1, r)
                    ss = CType(dgv.Columns(s).Index, Short)
                    ' Writing through String stores every value as text.
                    curCell.[String] = writeString
                    s1 = CType(s1 + 1, Short)
                End If
            Next
            r = CType(r + 1, Short)
            ' Despite its name, maxrow holds one past the last written sheet column, for
            ' example begSpalteOO plus the number of visible columns.
            maxrow = s1
            s1 = begSpalteOO
        Next
        maxSpalt = r
        ' Widths are fitted from sheet column 0, so columns before begSpalteOO are fitted as
        ' well.
        For z = 0 To CType(maxrow - 1, Short)
            curCell = curSheet.getCellByPosition(z, 0)
            curSheet.Columns(z).OptimalWidth = True
        Next

        ' Without a dialog, the file goes straight to ausgPfad plus ausgName; with one,
        ' ausgPfad is the starting folder.
        If dialFlag = False Then
            doSavingOO("Calc-Datei (*.ods)|*.ods", ausgPfad, ausgName, oDoc, arrs, dialFlag)
        Else
            theFilter = "Calc-Datei (*.ods)|*.ods"
            SaveFiledialogOO(theFilter, ausgPfad, ausgName, ausgPfad, oDoc, arrs, dialFlag)
        End If


        'aufräumen
        oDoc.Close(True)
        oDoc = Nothing
        curSheet = Nothing
        objDesktop = Nothing
        objServiceManager = Nothing
        killOO()
        Exit Sub


    End Sub

End Class
