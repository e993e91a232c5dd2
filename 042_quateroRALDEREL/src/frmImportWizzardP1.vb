' Runs a wizard page that opens a chosen Excel workbook by late-bound automation, lets the user
' take its active sheet, finds which columns hold subdivisions, and on Next walks the sheet rows
' to build a chapter with its assemblies, elements, subdivisions and services. Loading the form
' fills the chapter list, proposes the next chapter number and opens the first selected file. The
' sheet button must run before Next, because ExecuteWeiter reads objSheet and the column list that
' SetUnterteilungen fills. The finished chapter goes to the parent wizard and is then imported
' into the database. Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datenbank
Imports quatero.RALDEREL.ImportInterface

Public Class frmImportWizzardP1
    Inherits evrovanBaseWizzardSubForm

    ''' <summary>
    ''' Column numbers of the subdivision value columns: 10 comes first, then each filled header
    ''' column from 11 on. An empty list keeps Next disabled.
    ''' </summary>
    Dim objColUnterteilungen As New Collection
    Public objExcel As Object 'Excel-Anwendungsobjekt
    Private WithEvents objWrkBk As Object
    Private objSheet As Object

#Region "property"

    Public Property GewählteDateien As Collection
#End Region

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dsVWhKapitel As DataSet
        Dim bsVWhKapitel As BindingSource
        dsVWhKapitel = SqlConnect.OpenDataset("SELECT KapitelID, CAST(KapitelID AS varchar(5)) + ' ' + KapitelName as BEZ FROM RALDEREL_tabKapitel ORDER BY KapitelID")
        bsVWhKapitel = New BindingSource
        bsVWhKapitel.DataSource = dsVWhKapitel.Tables(0)
        VorhandeneKapitel.DisplayMember = "BEZ"
        VorhandeneKapitel.ValueMember = "KapitelID"
        VorhandeneKapitel.DataSource = bsVWhKapitel
        'Höchstes Kapitel bestimmen und nächst folgende Nummer vorschlagen
        If dsVWhKapitel.Tables(0).Rows.Count > 0 Then
            ' The query sorts by KapitelID, so the last row holds the highest ID; a highest ID of
            ' 7 proposes 8, and an empty table proposes 1.
            NeueKapitelNr.Value = dsVWhKapitel.Tables(0).Rows(dsVWhKapitel.Tables(0).Rows.Count - 1)("KapitelID") + 1
        Else
            NeueKapitelNr.Value = 1
        End If

        ' Collections are 1-based, so only the first selected file is opened; on failure a message
        ' is shown and objWrkBk stays unset.
        OpenExcelFile(GewählteDateien(1))
    End Sub

    Public Overrides Function WeiterMöglich() As Boolean
        ' The list starts empty, so Next is only possible once SetUnterteilungen has found
        ' columns.
        Return objColUnterteilungen.Count > 0
    End Function

    Public Overrides Function ZurückMöglich() As Boolean
        Return True
    End Function

    Public Overrides Sub ExecuteWeiter()
        If objColUnterteilungen.Count > 0 Then
            Dim Zeile As Integer
            Dim StartZeile As Integer
            Dim objKapitel As New ImportInterface.clsRALDERELKapitel
            Dim objBaugruppe As ImportInterface.clsRALDERELBaugruppe = Nothing
            Dim objBauElement As ImportInterface.clsRALDERELBauelement = Nothing
            Dim objBauelementUnterteilung As ImportInterface.clsRALDERELBauelementUnterteilung = Nothing

            With objKapitel
                .Bezeichnung = strKapitelBezeichnung.Text
                .Nr = NeueKapitelNr.Value

                'Baugruppen und deren Maße einlesen!
                Zeile = 6
                'Bis zum Ende des Kapitels
                Do While objSheet.Cells(Zeile, 1).value > 0 OrElse
                    objSheet.Cells(Zeile + 1, 1).value > 0

                    ' Columns are 1 assembly no., 2 element no., 3 service no., 4 description.
                    ' Reading starts at row 6 and goes on while column 1 of the current or next
                    ' row is positive, so one blank row is stepped over and two blank rows end the
                    ' chapter.
                    If objSheet.Cells(Zeile, 1).value > 0 Then 'Baugruppennr vorhanden
                        ' Rows without a description add nothing.
                        If objSheet.Cells(Zeile, 4).value <> "" Then 'Bezeichnung ist vorhanden -> Baugruppe neu oder neues Element oder Unterteilung
                            If objSheet.Cells(Zeile, 2).value > 0 Then 'Elementnr vorhanden -> neues Bauelement oder Unterteilung
                                If objSheet.Cells(Zeile, 3).value > 0 Then 'Leistungsnr vorhanden -> hier kann eine Unterteilung hervorgerufen sein
                                    ' Each subdivision column rereads the same run of service rows
                                    ' from StartZeile. For example, rows 12 to 14 with columns 10
                                    ' and 11 add three services under each of two subdivisions,
                                    ' named from row 6 of their column.
                                    StartZeile = Zeile 'merken ab hier werden Spalten 10 - n abgefragt und dazugehörige Unterteilungen generiert
                                    For f = 1 To objColUnterteilungen.Count
                                        objBauelementUnterteilung = objBauElement.AddBauelementUnterteilung(objSheet.Cells(6, objColUnterteilungen(f)).value)
                                        Zeile = StartZeile
                                        'So lange im aktuellen Block der Unterteilung bleiben, wie keine neue Baugruppe oder Unterteilung angefangen wird
                                        Do While objSheet.Cells(Zeile, 1).value > 0 AndAlso
                                            objSheet.Cells(Zeile, 2).value > 0 AndAlso
                                            objSheet.Cells(Zeile, 3).value > 0
                                            objBauelementUnterteilung.AddLeistung(objSheet.Cells(Zeile, 3).value, objSheet.Cells(Zeile, 4).value, objSheet.Cells(Zeile, objColUnterteilungen(f)).value)
                                            Zeile = Zeile + 1
                                        Loop
                                    Next
                                    ' The inner loop stops on the first row after the block;
                                    ' stepping back one lets the increment at the end of the outer
                                    ' loop land on that row.
                                    Zeile = Zeile - 1
                                Else 'Nein neues Bauelement
                                    objBauElement = objBaugruppe.AddBauelement(objSheet.Cells(Zeile, 2).value, objSheet.Cells(Zeile, 4).value)
                                End If
                            Else 'Nein neue Baugruppe
                                objBaugruppe = objKapitel.AddBaugruppe(objSheet.Cells(Zeile, 1).value, objSheet.Cells(Zeile, 4).value)
                                ' Subdivision columns are found again from each new assembly's own
                                ' row, so the column set can differ between assemblies.
                                SetUnterteilungen(Zeile)
                            End If
                        End If
                    End If
                    Zeile = Zeile + 1
                Loop

                Dim myColKapitel As New Collection
                myColKapitel.Add(objKapitel)

                ' A failure while handing over the chapter is ignored, and the import below still
                ' runs.
                Try
                    ParentWizzard.objParentClass.SetKapitel(myColKapitel)
                Catch ex As Exception
                    'do nothing
                End Try

                ' Closes the wizard and releases Excel before importing; the workbook is closed
                ' without saving.
                Me.ParentWizzard.Close()
                objSheet = Nothing
                objWrkBk.Close(False)
                objWrkBk = Nothing
                objExcel.Quit()
                objExcel = Nothing
                Call KapitelCollectionImportieren(SqlConnect.GetSqlConNeu, myColKapitel)
            End With
        End If
    End Sub

    Public Overrides Function PrevForm() As evrovanBaseWizzardSubForm
        'Vorherige Form zurückgeben
        PrevForm = New frmImportWizzardP0
    End Function


#Region "Öffnen der Excel Datei"

    ''' <summary>
    ''' On failure shows the error and returns False; if the workbook won't open, Excel is quit
    ''' first. Excel is made visible so the user can bring up the sheet that the sheet button later
    ''' reads as ActiveSheet.
    ''' </summary>
    Public Function OpenExcelFile(FName As String) As Boolean
        'Versuchen, eine Instanz von Microsoft Excel zu starten.
        Try
            'Excel-Anwendungsobjekt definieren.
            objExcel = CreateObject("Excel.Application")
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        Try
            'Arbeitsmappe öffnen.
            objWrkBk = objExcel.Workbooks.Open(FName)
        Catch ex As Exception
            MsgBox(ex.Message)
            objExcel.Quit()
            objExcel = Nothing
            Return False
        End Try
        objExcel.Visible = True
        Return True

    End Function
#End Region

    Private Sub cmdGetSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetSheet.Click
        Try
            ' Uses whatever sheet is active in the Excel window; any error here is ignored and
            ' leaves Step 2 hidden.
            objSheet = objWrkBk.ActiveSheet
            SheetNameGewählt.Text = objSheet.Name
            ' The sheet name becomes the chapter description only when none was typed.
            If strKapitelBezeichnung.Text = "" Then
                strKapitelBezeichnung.Text = objSheet.Name
            End If

            Call SetUnterteilungen(6)

            Call ChangeVisible(True, "Step2;")
        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    Private Sub ChangeVisible(SetVisible As Boolean, ByVal Tag As String)

        For Each ctrl As Windows.Forms.Control In Me.Controls
            ' A substring match, so a tag such as "Step1;Step2;" shows the control for both steps.
            If InStr(ctrl.Tag, Tag, CompareMethod.Text) > 0 Then
                ctrl.Visible = SetVisible
            End If
        Next

    End Sub

    Private Sub SetUnterteilungen(ByVal FromLine As Integer)
        ' Looks from column 11 to the first empty cell in FromLine. Chr(64 + column) gives the
        ' column letter: 11 is "K", so filled K and L give "J;K;L".
        Dim FromSpalte As Integer = 11
        Dim strUnterteilungen As String = "J"
        'Unterschiedliche Unterteilungen:
        objColUnterteilungen = New Collection()
        objColUnterteilungen.Add(10) 'Bauelement kommt immer vor
        Do While objSheet.Cells(FromLine, FromSpalte).value <> ""
            strUnterteilungen &= ";" & Chr(64 + FromSpalte)
            objColUnterteilungen.Add(FromSpalte)
            FromSpalte += 1
        Loop

        Unterteilungen.Text = strUnterteilungen
        ' Refreshes the Back and Next buttons, since WeiterMöglich depends on the list just
        ' rebuilt.
        ParentWizzard.CheckZurückWeiterButtons()


    End Sub

    Private Sub EvrovanButton1_Click(sender As System.Object, e As System.EventArgs) Handles cmdUnterteilungen.Click
        ' Reads the header row 6 again, for example after the sheet was edited in Excel.
        Call SetUnterteilungen(6)
    End Sub
End Class
