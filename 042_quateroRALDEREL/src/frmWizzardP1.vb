' Exports the chosen chapters of the RALDEREL labor-minute catalogue into Excel worksheets through
' late-bound COM automation. On load the chapter list is filled from the database. The user either
' exports into a new workbook, or names an existing file, which WeiterMöglich opens through
' OpenExcelFile once the file name changes, after which cmdGetSheet takes the active sheet as
' target. ExecuteWeiter writes one chapter per sheet via ExportKapitel, then closes the wizard and
' drops the Excel references; objExcel, objWrkBk and objSheet are the state linking these steps.
' Option Compare Text makes the string comparisons and InStr below case-insensitive.
Option Compare Text
Public Class frmWizzardP1
    Inherits evrovanBaseWizzardSubForm
    ''' <summary>
    ''' Holds font settings as Vorgabe objects whose keys all start with the Name passed to the
    ''' constructor.
    ''' </summary>
    Private Class CellExportFormat
        Property Font_Name As Basis.Vorgaben.VorgabeStr
        Property Font_FontStyle As Basis.Vorgaben.VorgabeStr
        Property Font_Size As Basis.Vorgaben.VorgabeInt
        Property Font_Strikethrough As Basis.Vorgaben.VorgabeBool
        Property Font_Superscript As Basis.Vorgaben.VorgabeBool
        Property Font_Subscript As Basis.Vorgaben.VorgabeBool
        Property Font_OutlineFont As Basis.Vorgaben.VorgabeBool
        Property Font_Shadow As Basis.Vorgaben.VorgabeBool
        Property Font_Underline As Basis.Vorgaben.VorgabeInt
        Property Font_ThemeColor As Basis.Vorgaben.VorgabeInt
        Property Font_TintAndShade As Basis.Vorgaben.VorgabeDouble
        Property Font_ThemeFont As Basis.Vorgaben.VorgabeInt
        ''' <summary>
        ''' Only Font_Name and Font_FontStyle are created here, keyed as Name plus "Font_N" and Name
        ''' plus "Font_S"; the other properties stay Nothing.
        ''' </summary>
        Public Sub New(ByVal Name As String)
            Font_Name = New Basis.Vorgaben.VorgabeStr(Name & "Font_N")
            Font_FontStyle = New Basis.Vorgaben.VorgabeStr(Name & "Font_S")
        End Sub
    End Class

    Dim objColUnterteilungen As New Collection
    ''' <summary>
    ''' Public so a caller can hand in an already running Excel instance, which the liveness checks
    ''' below then reuse.
    ''' </summary>
    Public objExcel As Object
    Private WithEvents objWrkBk As Object
    Dim objSheet As Object

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The display text joins ID and name with a space, so chapter 3 is listed as "3 " followed
        ' by its name, while the selected items still carry the numeric KapitelID.
        Dim ds As DataSet = Basis.Datenbank.SqlConnect.OpenDataset("SELECT KapitelID, CAST(KapitelID AS varchar(5)) + ' ' + KapitelName as BEZ FROM RALDEREL_tabKapitel ORDER BY KapitelID")

        Dim BS As New BindingSource
        BS.DataSource = ds.Tables(0)

        VorhandeneKapitel.DisplayMember = "BEZ"
        VorhandeneKapitel.ValueMember = "KapitelID"
        VorhandeneKapitel.DataSource = BS
    End Sub

    ''' <summary>
    ''' With an existing file, the first call that finds no usable Excel instance opens the file and
    ''' returns only whether that worked; a later call returns True only once a sheet name is set
    ''' and that sheet can be activated.
    ''' </summary>
    Public Overrides Function WeiterMöglich() As Boolean
        If blnInBestehendeDatei.Checked Then
            If Dateiname.FileName.Text <> "" Then
                If objExcel Is Nothing Then
                    Return OpenExcelFile(Dateiname.FileName.Text)
                Else
                    Try
                        ' Reading any property of a dead COM instance throws, so this read tells
                        ' whether the Excel process is still reachable; if not, the file is opened
                        ' again.
                        Dim blnVisible As Boolean = objExcel.Visible
                    Catch ex As Exception
                        Return OpenExcelFile(Dateiname.FileName.Text)
                    End Try
                End If

                If SheetNameGewählt.Text <> "" Then
                    Try
                        ' A sheet name that no longer exists in the workbook throws here and the
                        ' method falls through to False.
                        objWrkBk.Worksheets(SheetNameGewählt.Text).Activate()
                        Return True
                    Catch ex As Exception
                    End Try
                End If

            End If
            Return False
        Else
            Return True
        End If
    End Function

    Public Overrides Function ZurückMöglich() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Picks the target sheet (the named sheet of the opened file, or the active sheet of a new
    ''' workbook), then exports every selected chapter; if the existing-file path finds no live
    ''' Excel or no named sheet, it returns without exporting.
    ''' </summary>
    Public Overrides Sub ExecuteWeiter()
        If blnInBestehendeDatei.Checked Then
            If Dateiname.FileName.Text <> "" Then
                If objExcel Is Nothing Then
                    Exit Sub
                Else
                    'Prüfen ob Objekt übergeben wurde (z.B.: Lohnminuten, oder Vorkalkulation)
                    Try
                        Dim blnVisible As Boolean = objExcel.Visible
                    Catch ex As Exception
                        ' The instance is gone, so both references are cleared and the next
                        ' WeiterMöglich call opens the file afresh.
                        objExcel = Nothing
                        objWrkBk = Nothing
                        Exit Sub
                    End Try
                End If

                If SheetNameGewählt.Text <> "" Then
                    Try
                        objSheet = objWrkBk.Worksheets(SheetNameGewählt.Text)
                    Catch ex As Exception
                        Exit Sub
                    End Try
                End If

            End If
        Else
            OpenExcel()

            objSheet = objWrkBk.ActiveSheet
        End If


        ' The first chapter goes into the sheet chosen above; each further chapter gets a sheet of
        ' its own.
        Dim blnErstesTabblatt As Boolean = True
        For Each objItem In VorhandeneKapitel.SelectedItems
            'Tabellenblatt erstellen
            If blnErstesTabblatt = False Then
                objSheet = objWrkBk.Worksheets.Add
            End If

            ExportKapitel(objItem("KapitelID"))
            blnErstesTabblatt = False
        Next
        ' The wizard is closed before the references are cleared; Excel stays open and visible for
        ' the user.
        ParentWizzard.Close()

        objSheet = Nothing
        objWrkBk = Nothing
        objExcel = Nothing
    End Sub

    ''' <summary>
    ''' Writes one chapter into objSheet: columns A to D hold group ID, element ID, service ID and
    ''' text, and from column J on each subdivision name gets its own column of labor minutes.
    ''' </summary>
    Private Sub ExportKapitel(ByVal KapitelID As Integer)
        Dim tab_Auswahl As DataSet = Basis.Datenbank.SqlConnect.OpenDataset _
        ("SELECT RALDEREL_AuswahlBaum.*, RALDEREL_tabLeistungLohnminuten.LeistungID," & _
                                          " RALDEREL_tabLeistungLohnminuten.FaktorGrundLohnminuten," & _
                                          " RALDEREL_tabLeistungLohnminuten.Lohnminuten," & _
                                          " RALDEREL_tabLeistungLohnminuten.LohnminutenAbsolut," & _
                                          " RALDEREL_tabLeistungLohnminuten.Zyklus," & _
                                          "RALDEREL_tabLeistungLohnminuten.Ausführung, RALDEREL_tabLeistung.LeistungText" & _
                                          " FROM RALDEREL_AuswahlBaum INNER JOIN RALDEREL_tabLeistungLohnminuten ON" & _
                                          " RALDEREL_AuswahlBaum.KapitelTeilID = RALDEREL_tabLeistungLohnminuten.KapitelTeilID AND" & _
                                          " RALDEREL_AuswahlBaum.BaugruppeTeilID = RALDEREL_tabLeistungLohnminuten.BaugruppeTeilID AND" & _
                                          " RALDEREL_AuswahlBaum.BauelementTeilID = RALDEREL_tabLeistungLohnminuten.BauelementTeilID" & _
                                          " INNER JOIN RALDEREL_tabLeistung ON RALDEREL_tabLeistungLohnminuten.LeistungID = RALDEREL_tabLeistung.LeistungID AND" & _
                                          " RALDEREL_AuswahlBaum.KapitelID = RALDEREL_tabLeistung.FID_KapitelID AND" & _
                                          " RALDEREL_AuswahlBaum.BaugruppeID = RALDEREL_tabLeistung.FID_BaugruppeID  AND" & _
                                          " RALDEREL_AuswahlBaum.BauelementID = RALDEREL_tabLeistung.FID_BauelementID" & _
                                          " WHERE RALDEREL_AuswahlBaum.KapitelID=" & KapitelID & _
                                          "ORDER BY RALDEREL_AuswahlBaum.BaugruppeID,RALDEREL_AuswahlBaum.BauelementID," & _
                                          " RALDEREL_AuswahlBaum.BauelementTeilID," & _
                                          " RALDEREL_tabLeistung.LeistungID")
        ' Row cursor; the first group header lands in row 6 because each new group increments it
        ' before writing.
        Dim lngAktZeile As Integer = 5
        Dim lngBaugruppe As Integer
        Dim lngBauelement As Integer
        Dim lngBauelementTeil As Integer
        Dim objBezBauelementUnterteilung As New Collection
        Dim objColLeistung As New Collection
        ' Despite its name, this is a row number: the row where the current group's subdivision
        ' captions are written, starting at 6 until the first group change.
        Dim lngAktSpalte As Integer = 6
        Dim lngSpalte As Integer
        ' Column 10 is J; the n-th distinct subdivision within a group gets column 10 + n - 1.
        Dim lngStartFormulaColumn As Integer = 10
        Dim lngAktLohnminutenZeile As Integer
        Dim lngSpalteBez As Integer = 4
        Dim lngSpalteBaugruppe As Integer = 1
        Dim lngSpalteBauelement As Integer = 2
        Dim lngSpalteKennzahl As Integer = 3
        Dim dblFaktorlohnminuten As Double
        Dim lngStartUnterteilung As Integer
        Try
            ' Sheet names are cut to 30 characters; if renaming fails the sheet keeps its old
            ' name.
            objSheet.Name = Strings.Left(tab_Auswahl.Tables(0).Rows(0).Item("KapitelName"), 30)
        Catch ex As Exception
        End Try

        objSheet.Columns("A:C").Select()
        objSheet.Range("C1").Activate()
        objExcel.Selection.ColumnWidth = 3
        objSheet.Columns("E:I").Select()
        objExcel.Selection.columnWidth = 0
        objSheet.Range("D7").Select()
        ' The Lohnminuten of the first row serves as base value for every row that is not
        ' absolute.
        dblFaktorlohnminuten = tab_Auswahl.Tables(0).Rows(0).Item("Lohnminuten")
        For Each objItemrow As DataRow In tab_Auswahl.Tables(0).Rows
            Try
                ' A Collection lookup by a key that is not present throws, so the Catch branch
                ' assigns the next free column and writes its caption in the header row.
                lngSpalte = objBezBauelementUnterteilung(objItemrow("BezBauelementUnterteilung"))
            Catch ex As Exception
                objBezBauelementUnterteilung.Add(lngStartFormulaColumn + objBezBauelementUnterteilung.Count, objItemrow("BezBauelementUnterteilung"))
                lngSpalte = objBezBauelementUnterteilung(objItemrow("BezBauelementUnterteilung"))
                objSheet.Cells(lngAktSpalte, lngSpalte) = objItemrow("BezBauelementUnterteilung")
            End Try
            ' Starting a group also resets the column map, so subdivision columns are numbered
            ' again from J. Example: group 1 starts at row 6, its first subdivision caption goes
            ' to J6, IDs and name to A6 and D6, and the cursor moves to 7.
            If lngBaugruppe <> objItemrow("BaugruppeID") Then
                lngAktZeile += 1
                lngAktSpalte = lngAktZeile
                'Sämtliche Bauelemente, die einer Anderen Baugruppe zugeordnet sind, lösschen wir aus objBezBauelementUnterteilung
                objBezBauelementUnterteilung = New Collection
                objBezBauelementUnterteilung.Add(lngStartFormulaColumn + objBezBauelementUnterteilung.Count, objItemrow("BezBauelementUnterteilung"))
                lngSpalte = objBezBauelementUnterteilung(objItemrow("BezBauelementUnterteilung"))
                If lngStartUnterteilung = 0 Then
                    lngStartUnterteilung = lngAktZeile
                End If
                objSheet.Cells(lngAktSpalte, lngSpalte) = objItemrow("BezBauelementUnterteilung")
                objSheet.Cells(lngAktZeile, lngSpalteBaugruppe) = objItemrow("BaugruppeID")
                objSheet.Cells(lngAktZeile, lngSpalteBez) = objItemrow("BaugruppeName")
                lngAktZeile += 1
                lngBaugruppe = objItemrow("BaugruppeID")
                ' Zero forces the element block below to start even if the new group reuses an
                ' element ID.
                lngBauelement = 0
            End If
            ' A new element leaves one blank row, writes its header, and remembers the following
            ' row as the first service row; in the example the header sits in row 8 and services
            ' start at row 9.
            If lngBauelement <> objItemrow("BauelementID") Then
                lngAktZeile += 1
                objSheet.Cells(lngAktZeile, lngSpalteBaugruppe) = objItemrow("BaugruppeID")
                objSheet.Cells(lngAktZeile, lngSpalteBauelement) = objItemrow("BauelementID")
                objSheet.Cells(lngAktZeile, lngSpalteBez) = objItemrow("BauelementName")
                lngBauelement = objItemrow("Bauelementid")
                lngAktZeile += 1
                lngAktLohnminutenZeile = lngAktZeile
            End If

            ' Each new element part jumps back to the first service row, so the services of parts
            ' with different subdivisions fill the same rows side by side, e.g. J9 downward for
            ' the first part and K9 downward for the next.
            If lngBauelementTeil <> objItemrow("BauelementTeilID") Then
                lngAktZeile = lngAktLohnminutenZeile
                lngBauelementTeil = objItemrow("BauelementTeilID")
            End If
            objSheet.Cells(lngAktZeile, lngSpalteBaugruppe) = objItemrow("BaugruppeID")
            objSheet.Cells(lngAktZeile, lngSpalteBauelement) = objItemrow("BauelementID")
            objSheet.Cells(lngAktZeile, lngSpalteKennzahl) = objItemrow("LeistungID")
            objSheet.Cells(lngAktZeile, lngSpalteBez) = objItemrow("LeistungText")
            ' Absolute rows take their own minutes; others scale the base value, e.g. factor 1.5
            ' with base 40 writes 60.
            If objItemrow("LohnminutenAbsolut") Then
                objSheet.Cells(lngAktZeile, lngSpalte) = objItemrow("Lohnminuten")
            Else
                objSheet.Cells(lngAktZeile, lngSpalte) = objItemrow("FaktorGrundLohnminuten") * dblFaktorlohnminuten
            End If

            lngAktZeile += 1
        Next
        objSheet.Columns("D").EntireColumn.AutoFit()
    End Sub
    ''' <summary>
    ''' No earlier page exists, so backward navigation has no target form.
    ''' </summary>
    Public Overrides Function PrevForm() As evrovanBaseWizzardSubForm
        Return Nothing
    End Function

    ''' <summary>
    ''' Starts a new visible Excel instance with an empty workbook; if adding the workbook fails,
    ''' Excel is quit and objExcel cleared so no half-open state remains.
    ''' </summary>
    Public Function OpenExcel() As Boolean
        Try
            objExcel = CreateObject("Excel.Application")
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
        objExcel.Visible = True
        Try
            objWrkBk = objExcel.Workbooks.Add
        Catch ex As Exception
            MsgBox(ex.Message)
            objExcel.Quit()
            objExcel = Nothing
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Like OpenExcel but saves the new workbook under FName first; Excel is made visible only
    ''' after the save succeeds.
    ''' </summary>
    Public Function CreateExcelFile(ByVal FName As String) As Boolean
        Try
            objExcel = CreateObject("Excel.Application")
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        Try
            objWrkBk = objExcel.Workbooks.Add
            objWrkBk.SaveAs(FName)
        Catch ex As Exception
            MsgBox(ex.Message)
            objExcel.Quit()
            objExcel = Nothing
            Return False
        End Try

        objExcel.Visible = True
        Return True
    End Function

    ''' <summary>
    ''' Starts a new Excel instance and opens FName in it; on failure the instance is quit and
    ''' cleared, and the message is shown to the user.
    ''' </summary>
    Public Function OpenExcelFile(ByVal FName As String) As Boolean
        Try
            objExcel = CreateObject("Excel.Application")
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        Try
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

    ''' <summary>
    ''' Takes whatever sheet the user has activated in the opened workbook as target and reveals the
    ''' controls tagged for the next step; if no workbook is open, the error is ignored and nothing
    ''' changes.
    ''' </summary>
    Private Sub cmdGetSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetSheet.Click
        Try
            objSheet = objWrkBk.ActiveSheet
            SheetNameGewählt.Text = objSheet.Name
            ChangeVisible(True, "Step2;")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Matches tags by substring, so a control whose Tag contains "Step2;" among other entries is
    ''' also switched; only controls directly on the form are checked, not those inside containers.
    ''' </summary>
    Private Sub ChangeVisible(ByVal SetVisible As Boolean, ByVal Tag As String)
        For Each objItem As Control In Me.Controls
            If InStr(objItem.Tag, Tag) > 0 Then
                objItem.Visible = SetVisible
            End If
        Next
    End Sub

    Private Sub EvrovanButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Recomputes whether the next button is shown; since WeiterMöglich may open the file, typing
    ''' or choosing a file name can start Excel.
    ''' </summary>
    Private Sub DateiGewählt(ByVal sender As Object, ByVal e As System.EventArgs)
        ParentWizzard.cmdWeiter.Visible = WeiterMöglich()
    End Sub

    ''' <summary>
    ''' A second Load handler, separate from Form1_Load; it wires the file name's TextChanged event
    ''' to DateiGewählt.
    ''' </summary>
    Private Sub frmWizzardP0_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AddHandler Dateiname.FileName.TextChanged, AddressOf DateiGewählt
    End Sub
End Class
