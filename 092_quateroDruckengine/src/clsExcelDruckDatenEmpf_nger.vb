' Exports print data from a data provider into a new Excel workbook, either as a plain table or
' laid out after an optional Excel template. StartExport opens the template and lets LoadVorlage
' collect the cells of rows marked "Kopf" or "Detail" in column A. It then runs the provider
' through DruckVariablenDefinieren and DruckfelderDefinieren with blnInit set, so the overridden
' SetVariable and SetField calls only record names. Later the same calls write values: each Set
' method finds its target cell through GetVariableRowColumn or GetFieldRowColumn, from the shared
' row cursor intZ and either the recorded name order or the template cell marked "#Name". Cells
' marked "##" bind to an enumerable found by reflection on the provider, and
' ObjektEporteDurchfuehren writes them column-wise, while the template workbook stays open until
' StartExport ends because header cells are kept as live ranges into it.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.DebugOutput
Imports quatero.Druckengine.Modul
Imports Microsoft.Office.Interop.Excel
Imports quatero.BasisDaten.clsProgVars
Imports System.IO

''' <summary>
''' Option Compare Text makes string comparisons, InStr, Left and Mid tests in this class
''' case-insensitive, so "kopf", "DETAIL" and placeholder names such as "#kunde" match regardless of
''' case.
''' </summary>
Public Class clsExcelDruckDatenEmpfänger
    Inherits clsDruckDatenEmpfänger

#Region "Konstante"

    ''' <summary>
    ''' Template cells whose text begins with this marker are placeholders: the text after it is the
    ''' variable or field name, and the layout loops skip writing such texts so values written by
    ''' SetVariable/SetField are not overwritten.
    ''' </summary>
    Const MarkerFürVarsFields As String = "#"
    ''' <summary>
    ''' Detail cells starting with this double marker name a property path on the data provider that
    ''' leads to an enumerable; LoadVorlage groups them into clsIEnumerable instead of the plain
    ''' detail list.
    ''' </summary>
    Const MarkerFürVarsFields_Object As String = "##"

#End Region


#Region "private instance fields"

    ''' <summary>
    ''' Variable and field names in first-registration order during the definition pass; in the
    ''' untemplated layout a name's index plus one is its output column.
    ''' </summary>
    Private objColVariablen As New List(Of String)
    Private objColFelder As New List(Of String)
    ''' <summary>
    ''' Header template cells are stored as the template's own Range objects and read late-bound in
    ''' the layout loop, whereas detail cells are copied into clsExcelCell snapshots; both stay
    ''' Nothing until a template is loaded.
    ''' </summary>
    Private objColVorlageKopfCells As Microsoft.VisualBasic.Collection
    Private objColVorlageDetailCells As Microsoft.VisualBasic.Collection

    ''' <summary>
    ''' True only while StartExport runs the definition pass; it switches every SetVariable and
    ''' SetField overload from recording names to writing cell values.
    ''' </summary>
    Private blnInit As Boolean
    Private intCurRow As Integer

    Private objExcel As Quatero.Basis.ExcelCon
    Private objExcelApp As Microsoft.Office.Interop.Excel.Application
    Private objSheet As Microsoft.Office.Interop.Excel.Worksheet
    Private objVorlageSheet As Microsoft.Office.Interop.Excel.Worksheet

    ''' <summary>
    ''' Numbers of Kopf and Detail rows found in the template; both being 0 selects the untemplated
    ''' layout in StartExport, and each count is tested separately by the RowColumn lookups.
    ''' </summary>
    Private intAnzahlKopfRows As Integer
    Private intAnzahlDetailRows As Integer

    ''' <summary>
    ''' intZ is the output row where the current header record begins or the current detail record
    ''' is written, shared by the layout code and the RowColumn lookups; LoadVorlage reuses it as
    ''' the template row being scanned, and StartExport resets it to 1 afterwards. intC is the
    ''' template column being scanned.
    ''' </summary>
    Private intZ As Integer
    Private intC As Integer
    Private intMaxDetailColumn As Integer

    ''' <summary>
    ''' Groups of "##" detail cells, one per distinct enumerable; created only when LoadVorlage
    ''' meets such a cell, so it stays Nothing for other templates, which EnthältObjektExport
    ''' checks.
    ''' </summary>
    Private objObjektEnums_Detail As List(Of clsIEnumerable)
    Private objObjektEnums_Kopf As List(Of clsIEnumerable)

#End Region


#Region "private classes"

    ''' <summary>
    ''' Snapshot of one template cell: position, text or formula, number format and font, plus, for
    ''' "##" cells, the property path used by ObjektEporteDurchfuehren.
    ''' </summary>
    Private Class clsExcelCell

        Property Row As Integer
        Property Column As Integer
        Property Text As String
        Property Formula As String
        Property NumberFormat As String
        Property Font As Microsoft.Office.Interop.Excel.Font
        Property Width As Double = 0
        Property ENum_PropertyName As String = ""

        ''' <summary>
        ''' Keeps exactly one of Formula and Text: a formula only when it starts with "=", so a
        ''' constant cell, whose formula property returns the constant itself, is stored as its
        ''' displayed text.
        ''' </summary>
        Public Sub New(ARow As Integer, AColumn As Integer,
                       AText As String, AFormula As String)
            Me.Row = ARow
            Me.Column = AColumn
            If AFormula <> "" AndAlso Left(AFormula, 1) = "=" Then
                Me.Formula = AFormula
            Else
                Me.Text = AText
            End If
        End Sub

        ''' <summary>
        ''' Reads the R1C1 form of the formula, so formulas written back through FormulaR1C1 keep
        ''' their relative references when the detail block is placed on a different row.
        ''' </summary>
        Public Sub New(C As Microsoft.Office.Interop.Excel.Range)
            Me.New(C.Row, C.Column, C.Text, C.FormulaR1C1)
            Me.NumberFormat = C.NumberFormat
            Me.Font = C.Font
            Me.Width = Width
        End Sub

    End Class


    ''' <summary>
    ''' Collects the "##" detail cells bound to one enumerable, tracking their template row and
    ''' column bounds and how many column blocks have been produced for it.
    ''' </summary>
    Private Class clsIEnumerable
        Private objEnum As IEnumerable = Nothing
        Public Property IEnum As IEnumerable
            Get
                Return Me.objEnum
            End Get
            Set(value As IEnumerable)
                Me.objEnum = value
            End Set
        End Property

        Property Cells As List(Of clsExcelCell)

        ''' <summary>
        ''' Widens the bounds to include the cell, then stores it. Maximum and minimum are tested
        ''' with If/ElseIf, so a single call changes at most one bound per axis; a new group starts
        ''' from the integer default 0 for every bound.
        ''' </summary>
        Public Sub AddCell(C As clsExcelCell)
            If C.Column > Me.AktMaxColumn Then
                Me.AktMaxColumn = C.Column
            ElseIf C.Column < Me.AktMinColumn Then
                Me.AktMinColumn = C.Column
            End If
            If C.Row > Me.MaxRow Then
                Me.MaxRow = C.Row
            ElseIf C.Row < Me.MinRow Then
                Me.MinRow = C.Row
            End If
            If Me.StartColumn > C.Column Then
                Me.StartColumn = C.Column
            End If
            Me.Cells.Add(C)
        End Sub

        Property StartColumn As Integer
        Property AktMinColumn As Integer
        Property AktMaxColumn As Integer
        Property MinRow As Integer
        Property MaxRow As Integer

        Private intAnzahlErzeugt As Integer
        ''' <summary>
        ''' Setting the count also raises MaxAnzahlErzeugt as a high-water mark;
        ''' ObjektEporteDurchfuehren compares against it to decide whether a new column block must
        ''' be inserted.
        ''' </summary>
        Property AnzahlErzeugt As Integer
            Get
                Return Me.intAnzahlErzeugt
            End Get
            Set(value As Integer)
                Me.intAnzahlErzeugt = value
                If value > Me.MaxAnzahlErzeugt Then
                    Me.MaxAnzahlErzeugt = value
                End If
            End Set
        End Property

        Property MaxAnzahlErzeugt As Integer

        ''' <summary>
        ''' Cells must be created before AddCell runs, because AddCell appends to it; the enumerable
        ''' is stored after the first cell.
        ''' </summary>
        Public Sub New(Cell As clsExcelCell, [Enum] As IEnumerable)
            MyBase.New()
            Me.Cells = New List(Of clsExcelCell)
            Me.AddCell(Cell)
            Me.objEnum = [Enum]
        End Sub

    End Class
#End Region


#Region "private instance methods"

    ''' <summary>
    ''' Scans the template from row 1 down while column A reads "Kopf" or "Detail" and stops at the
    ''' first other row, so marker rows must be contiguous at the top. Columns 2 through 149 of each
    ''' row are inspected; column A only carries the marker. The row counts are later used to offset
    ''' output rows, which requires Kopf rows to come before Detail rows.
    ''' </summary>
    Private Sub LoadVorlage(S As Microsoft.Office.Interop.Excel.Worksheet,
                            DatenProvider As Object)

        intZ = 1
        intC = 1
        intAnzahlKopfRows = 0
        intAnzahlDetailRows = 0
        ' Fresh collections on each load, so cells of an earlier template are not carried over.
        Me.objColVorlageDetailCells = New Microsoft.VisualBasic.Collection
        Me.objColVorlageKopfCells = New Microsoft.VisualBasic.Collection

        Dim strTeilText As String
        Dim EObj As Object
        Dim EnumTeil As clsIEnumerable
        Dim gefunden As Boolean
        Dim Zelle As clsExcelCell

        Do While S.Cells(intZ, 1).Text = "Kopf" OrElse S.Cells(intZ, 1).Text = "Detail"
            If S.Cells(intZ, 1).Text = "Kopf" Then
                intAnzahlKopfRows += 1
            Else
                intAnzahlDetailRows += 1
            End If
            intC = 2
            Do
                ' A cell counts when it shows text or holds a formula; empty cells are skipped, so
                ' they are neither copied nor formatted.
                If S.Cells(intZ, intC).Text <> "" OrElse S.Cells(intZ, intC).Formula <> "" Then
                    If S.Cells(intZ, 1).Text = "Kopf" Then
                        ' Header cells are added as the Range itself, so their text, formula, font
                        ' and column width are read from the still open template when each header
                        ' record is laid out.
                        Me.objColVorlageKopfCells.Add(S.Cells(intZ, intC))
                    Else
                        ' Example: "##Positionen.Menge" is split after the marker into Positionen
                        ' and Menge; IEnumerableEnthalten returns the first enumerable along that
                        ' path and sets strTeilText to "Positionen.".
                        If Left(S.Cells(intZ, intC).Text, 2) = MarkerFürVarsFields_Object Then
                            If Me.objObjektEnums_Detail Is Nothing Then
                                Me.objObjektEnums_Detail = New List(Of clsIEnumerable)
                            End If
                            strTeilText = ""
                            EObj = Me.IEnumerableEnthalten(DatenProvider, Mid(S.Cells(intZ, intC).text, 3, 200).Split("."c), 0, strTeilText)
                            ' When no enumerable is found on the path, the cell is dropped: it is
                            ' neither grouped nor added to the plain detail cells.
                            If EObj IsNot Nothing Then
                                EnumTeil = Nothing
                                gefunden = False
                                ' Cells reaching the same enumerable object share one group, so
                                ' their columns move together when the group is expanded.
                                For Each EnumTeil In Me.objObjektEnums_Detail
                                    If EnumTeil.IEnum.Equals(EObj) Then
                                        gefunden = True
                                        Exit For
                                    End If
                                Next
                                Zelle = New clsExcelCell(S.Cells(intZ, intC))
                                ' strTeilText does not count the two marker characters, so two
                                ' extra leading characters remain: for "##Positionen.Menge" and
                                ' "Positionen." (11 characters), Mid from 12 yields "n.Menge", and
                                ' ObjektEporteDurchfuehren drops the first two characters with
                                ' Mid(...,3) to get "Menge".
                                Zelle.ENum_PropertyName = Mid(S.Cells(intZ, intC).text, strTeilText.Length + 1, 200)
                                If gefunden Then
                                    EnumTeil.AddCell(Zelle)
                                Else
                                    EnumTeil = New clsIEnumerable(Zelle, EObj)
                                    Me.objObjektEnums_Detail.Add(EnumTeil)
                                End If
                            End If
                        Else
                            ' Plain detail cells, including "#" placeholders, are snapshotted;
                            ' placeholders are kept because GetFieldRowColumn and FieldUsed search
                            ' them by name.
                            Me.objColVorlageDetailCells.Add(New clsExcelCell(S.Cells(intZ, intC)))
                        End If
                    End If
                End If
                intC += 1
            Loop While intC < 150
            intZ += 1
        Loop
    End Sub

    ''' <summary>
    ''' True only when LoadVorlage found at least one "##" cell with a resolvable enumerable.
    ''' </summary>
    Private Function EnthältObjektExport() As Boolean
        Return (Me.objObjektEnums_Detail IsNot Nothing) AndAlso (Me.objObjektEnums_Detail.Count > 0)
    End Function

    ''' <summary>
    ''' Called once per detail record after the plain detail cells are written. For each group and
    ''' each enumerated item it writes one set of property values into the current row intZ, placed
    ''' by the group's current column window.
    ''' </summary>
    Private Sub ObjektEporteDurchfuehren(DatenProvider As clsBaseLLDatenProvider)

        Dim strPropertyNames() As String
        Dim Zelle As clsExcelCell
        Dim SortierListe As List(Of IEnumerable) = Nothing
        Dim CE As Collection = Nothing
        Dim E As IEnumerable = Nothing
        Dim strTeilText As String = ""
        Dim EObj As Object
        Dim intOldMinColumn As Integer = 0
        Dim DE As Integer = 0

        For Each EnumTeil As clsIEnumerable In Me.objObjektEnums_Detail
            E = EnumTeil.IEnum
            For Each EObj In E

                ' Holds whenever the group is about to produce more blocks than its recorded
                ' maximum; only then is a new block of columns created.
                If EnumTeil.AnzahlErzeugt + 1 > EnumTeil.MaxAnzahlErzeugt Then
                    ' Copies the group's current block (rows MinRow to MaxRow, columns
                    ' AktMinColumn to AktMaxColumn) through the Excel selection and clipboard,
                    ' inserts it right after AktMaxColumn while shifting existing cells right, and
                    ' turns cut/copy mode off afterwards.
                    objSheet.Range(objSheet.Cells(EnumTeil.MinRow, EnumTeil.AktMinColumn), objSheet.Cells(EnumTeil.MaxRow, EnumTeil.AktMaxColumn)).Select()
                    objExcel.ExcelApp.Selection.Copy()
                    objSheet.Range(objSheet.Cells(EnumTeil.MinRow, EnumTeil.AktMaxColumn + 1), ).Select()
                    objExcel.ExcelApp.Selection.Insert(Shift:=XlDirection.xlToRight)
                    objSheet.Range(objSheet.Cells(EnumTeil.MinRow, EnumTeil.AktMaxColumn + 1), ).Select()
                    objSheet.ActiveSheet.Paste()
                    objExcel.ExcelApp.Application.CutCopyMode = False
                    ' The window bounds are recomputed from the old bounds before the item's
                    ' values are written.
                    intOldMinColumn = EnumTeil.AktMinColumn
                    EnumTeil.AktMinColumn += (EnumTeil.AktMaxColumn + 1)
                    EnumTeil.AktMaxColumn += (EnumTeil.AktMaxColumn - intOldMinColumn + 1)
                End If

                EnumTeil.AnzahlErzeugt += 1
                For Each Z In EnumTeil.Cells
                    Zelle = Z
                    ' Drops the two characters kept by LoadVorlage, leaving the property path
                    ' relative to each item.
                    strPropertyNames = Mid(Zelle.ENum_PropertyName, 3, 2000).Split("."c)
                    Dim ZWert = Me.PropertyAuswerten(EObj, strPropertyNames, 0)
                    ' Column = current window start AktMinColumn plus the cell's offset from the
                    ' group's StartColumn; the row is always the current detail row intZ.
                    objSheet.Cells(intZ, EnumTeil.AktMinColumn + (Zelle.Column - EnumTeil.StartColumn)) = ZWert
                Next
            Next
        Next
    End Sub


    ''' <summary>
    ''' Follows the dot-separated property path Teile by reflection, starting at DatenProvider, and
    ''' returns the first value before the last segment that implements IEnumerable (strings do
    ''' too), with TeilText set to the consumed segments, each followed by a dot. Returns Nothing
    ''' when the path ends without such a value, when a segment contains "(" (no method is invoked),
    ''' or when a lookup throws; a missing property leaves P as Nothing and the resulting exception
    ''' is swallowed.
    ''' </summary>
    Private Function IEnumerableEnthalten(DatenProvider As Object,
                                          Teile() As String,
                                          AktTeil As Integer,
                                          ByRef TeilText As String) As Object
        Dim T = DatenProvider.GetType
        Try
            If InStr(Teile(AktTeil), "(") > 0 Then
                Try

                    Dim M = T.GetMethod(Left(Teile(AktTeil), InStr(Teile(AktTeil), "(")).Trim)
                    If M IsNot Nothing Then

                    End If

                Catch ex As Exception

                End Try
            Else
                Dim P As System.Reflection.PropertyInfo = T.GetProperty(Teile(AktTeil))
                Dim Z = P.GetValue(DatenProvider, Nothing)
                ' The last segment is never returned, even if it is enumerable: it is the property
                ' read from each item later.
                If AktTeil < Teile.Length - 1 Then
                    If TypeOf (Z) Is IEnumerable Then
                        TeilText = ""
                        For yx As Integer = 0 To AktTeil
                            TeilText &= Teile(yx) & "."
                        Next
                        Return Z
                    Else
                        Return IEnumerableEnthalten(Z, Teile, AktTeil + 1, TeilText)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the dot-separated path Teile by reflection and returns the last segment's value. If an
    ''' intermediate value is enumerable, the recursion runs for each element but its results are
    ''' discarded and "" is returned; any exception inside the Try also gives "", so a missing
    ''' property yields an empty cell. A Nothing object throws at GetType, before the Try.
    ''' </summary>
    Private Function PropertyAuswerten(DatenProvider As Object,
                                       Teile() As String,
                                       AktTeil As Integer) As Object
        Dim T = DatenProvider.GetType
        Dim P As System.Reflection.PropertyInfo = T.GetProperty(Teile(AktTeil))
        Dim g

        Try
            g = P.GetValue(DatenProvider, Nothing)
            If AktTeil < Teile.Length - 1 Then
                If TypeOf (g) Is IEnumerable Then
                    For Each Y In CType(g, IEnumerable)
                        Me.PropertyAuswerten(Y, Teile, AktTeil + 1)
                    Next
                Else
                    Return Me.PropertyAuswerten(g, Teile, AktTeil + 1)
                End If
            Else
                Return g
            End If
        Catch ex As Exception

        End Try
        Return ""
    End Function

#End Region


#Region "public interface"

    ''' <summary>
    ''' Builds the Excel output for all header records of DatenProvider, optionally laid out after
    ''' ExcelVorlage. Without a template, or when it has neither Kopf nor Detail rows, each header
    ''' record produces a row of variable names, a row of values, a blank row, a row of field names
    ''' and one row per detail record. With a template, the header cells are placed at the cursor
    ''' and each detail record repeats the Detail rows below them.
    ''' </summary>
    Public Sub StartExport(DatenProvider As clsBaseLLDatenProvider,
                           ExcelVorlage As String)

        Dim objWorkbook As Microsoft.Office.Interop.Excel.Workbook = Nothing

        objProgVars = New clsProgVars
        intAnzahlKopfRows = 0
        intAnzahlDetailRows = 0
        objExcel = New ExcelCon
        Me.objExcelApp = objExcel.ExcelApp
        If ExcelVorlage <> "" Then
            ' The template name is resolved through ProgVars before the existence check; a missing
            ' file falls back to the untemplated layout.
            ExcelVorlage = ProgVars().GetDateinameAllgemein(ExcelVorlage)
            If System.IO.File.Exists(ExcelVorlage) Then
                objWorkbook = Me.objExcelApp.Workbooks.Open(ExcelVorlage)
                ' The template must be the active sheet when loaded.
                Me.LoadVorlage(Me.objExcelApp.ActiveSheet, DatenProvider)
            Else
                Me.objColVorlageDetailCells = Nothing
            End If
        Else
        End If

        ' Must follow LoadVorlage: the new workbook becomes active, and objSheet is taken from the
        ' active sheet, so all output goes there.
        objExcel.NewWorkbook()
        Me.objSheet = Me.objExcelApp.ActiveSheet
        intZ = 1
        intC = 1
        Me.objColFelder.Clear()
        ' Definition pass: with blnInit True every SetVariable/SetField call only registers names;
        ' objColFelder is cleared first so field columns follow this pass's registration order,
        ' while objColVariablen is not cleared.
        Me.blnInit = True
        DatenProvider.DruckVariablenDefinieren(Me, True)
        DatenProvider.DruckfelderDefinieren(Me, True)
        Me.blnInit = False
        DatenProvider.intCurLineKopf = -1
        objExcel.Show()
        ' Per header record the variables are defined again before the layout branch; the detail
        ' index is set to -1 before every detail loop so that each loop begins from the same
        ' starting index.
        Do Until DatenProvider.KopfEOF
            DatenProvider.NextKopfsatz()
            DatenProvider.DruckVariablenDefinieren(Me, True)

            If Me.intAnzahlKopfRows = 0 AndAlso Me.intAnzahlDetailRows = 0 Then

                ' Worked layout with intZ = 1: variable names in row 1, their values in row 2
                ' (GetVariableRowColumn returns row intZ), blank row 3, field names in row 4,
                ' first detail record in row 5; the next header record starts directly below the
                ' last detail row.
                For B As Integer = 1 To Me.objColVariablen.Count
                    objSheet.Cells(intZ, B) = Me.objColVariablen(B - 1)
                Next
                intZ += 1
                DatenProvider.DruckVariablenDefinieren(Me, False)
                intZ += 2
                For B As Integer = 1 To Me.objColFelder.Count
                    objSheet.Cells(intZ, B) = Me.objColFelder(B - 1)
                Next
                intZ += 1
                DatenProvider.intCurLineDetails = -1
                Do Until DatenProvider.DetailEOF
                    DatenProvider.NextDetailsatz()
                    DatenProvider.DruckfelderDefinieren(Me, False)
                    intZ += 1
                Loop

            Else

                ' Variable values are written before the header template cells; the loop skips
                ' texts starting with "#" so it does not overwrite them, while formulas, constants
                ' and formatting are still applied.
                DatenProvider.DruckVariablenDefinieren(Me, False)

                For Each K In Me.objColVorlageKopfCells
                    ' Template column A holds only the row marker, so every template cell moves
                    ' one column left; a header cell in template row 2, column C lands in row intZ
                    ' + 1, column B.
                    Dim ZeilX = ((K.Row + intZ) - 1)
                    Dim SpalteX = (K.Column - 1)
                    If K.Formula <> "" AndAlso Left(K.Formula, 1) = "=" Then
                        Dim F As String = K.Formula
                        objSheet.Cells(ZeilX, SpalteX).Formula = F
                    Else
                        If Left(K.Text, 1) <> "#" Then
                            objSheet.Cells(ZeilX, SpalteX) = K.Text
                        End If
                    End If
                    ' Set for every header cell, so an output column ends with the width of the
                    ' last header cell processed in it.
                    objSheet.Columns(SpalteX).ColumnWidth = K.ColumnWidth

                    ' The number format is written only when the template cell is not "General"
                    ' and differs from the target cell.
                    If K.NumberFormat <> "General" Then
                        If K.NumberFormat <> objSheet.Cells(ZeilX, SpalteX).NumberFormat Then
                            objSheet.Cells(ZeilX, SpalteX).NumberFormat = K.NumberFormat
                        End If
                    End If

                    If K.Font IsNot Nothing Then
                        With objSheet.Cells(ZeilX, SpalteX).Font
                            .Bold = K.Font.Bold
                            .Name = K.Font.Name
                            .Italic = K.Font.Italic
                            .Size = K.Font.Size
                            .Color = K.Font.Color
                        End With
                    End If
                Next
                ' The header block is as high as the number of Kopf rows; detail rows start
                ' directly below it.
                intZ += Me.intAnzahlKopfRows
                DatenProvider.intCurLineDetails = -1
                Do Until DatenProvider.DetailEOF
                    DatenProvider.NextDetailsatz()
                    DatenProvider.DruckfelderDefinieren(Me, False)
                    ' Fields were written by DruckfelderDefinieren just before this loop, so cells
                    ' starting with "#" are skipped to keep their values.
                    For Each D In Me.objColVorlageDetailCells
                        Dim Zelle As clsExcelCell = D
                        ' Detail rows count from the first Detail row: with 2 Kopf rows, a Detail
                        ' cell in template row 3 and intZ = 3, the cell goes to row 3 - 2 + 3 - 1
                        ' = 3.
                        Dim ZeilX = Zelle.Row - Me.intAnzahlKopfRows + intZ - 1
                        Dim SpalteX = Zelle.Column - 1
                        If Zelle.Formula <> "" Then
                            Dim F As String = Zelle.Formula
                            objSheet.Cells(ZeilX, SpalteX).FormulaR1C1 = F
                        ElseIf Left(Zelle.Text, 1) <> "#" Then
                            objSheet.Cells(ZeilX, SpalteX) = Zelle.Text
                        End If
                        If Zelle.NumberFormat <> "General" Then
                            If Zelle.NumberFormat <> objSheet.Cells(ZeilX, SpalteX).NumberFormat Then
                                objSheet.Cells(ZeilX, SpalteX).NumberFormat = Zelle.NumberFormat
                            End If
                        End If
                        If Zelle.Font IsNot Nothing Then
                            With objSheet.Cells(ZeilX, SpalteX).Font
                                .Bold = Zelle.Font.Bold
                                .Name = Zelle.Font.Name
                                .Italic = Zelle.Font.Italic
                                .Size = Zelle.Font.Size
                                .Color = Zelle.Font.Color
                            End With
                        End If
                    Next

                    ' Enumerable-bound cells are filled after the plain detail cells, in the same
                    ' row intZ, before the cursor advances.
                    If Me.EnthältObjektExport Then
                        Me.ObjektEporteDurchfuehren(DatenProvider)
                    End If

                    ' Advances by the template's Detail row count, so each record gets its own
                    ' copy of the Detail block.
                    intZ += Me.intAnzahlDetailRows
                Loop
            End If
        Loop
        ' The template workbook is closed without saving only here, because header cells were read
        ' from it until the last header record; the output workbook is left open and visible.
        If objWorkbook IsNot Nothing Then
            objWorkbook.Close(False)
            objWorkbook = Nothing
        End If
        objExcel = Nothing
    End Sub

    ''' <summary>
    ''' Both initialisation hooks do nothing here; names are collected through the blnInit pass
    ''' instead.
    ''' </summary>
    Public Overrides Sub InitFelder()
    End Sub

    Public Overrides Sub InitVariablen()
    End Sub

    ''' <summary>
    ''' The SetVariable overloads share one pattern: during the definition pass they register the
    ''' name; otherwise they look up the target cell and write only when a row greater than 0 was
    ''' found, so names without a cell are ignored.
    ''' </summary>
    Public Overrides Sub SetVariable(VariablenName As String, Wert As Boolean, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportVariable(VariablenName)
        Else
            Me.GetVariableRowColumn(VariablenName, A, B)
            If A > 0 Then
                objSheet.Cells(A, B) = Wert
            End If
        End If
    End Sub

    Public Overrides Sub SetVariable(VariablenName As String, Wert As Image, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportVariable(VariablenName)
        Else
            Me.GetVariableRowColumn(VariablenName, A, B)
            If A > 0 Then
                objSheet.Cells(A, B) = Wert

            End If
        End If

    End Sub

    Public Overrides Sub SetVariable(VariablenName As String, Wert As String, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportVariable(VariablenName)
        Else
            Me.GetVariableRowColumn(VariablenName, A, B)
            If A > 0 Then
                objSheet.Cells(A, B) = Wert
            End If
        End If
    End Sub

    Public Overrides Sub SetVariable(VariablenName As String, Wert As Integer, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportVariable(VariablenName)
        Else
            Me.GetVariableRowColumn(VariablenName, A, B)
            If A > 0 Then
                objSheet.Cells(A, B) = Wert
            End If
        End If
    End Sub

    Public Overrides Sub SetVariable(VariablenName As String, Wert As Double, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportVariable(VariablenName)
        Else
            Me.GetVariableRowColumn(VariablenName, A, B)
            If A > 0 Then
                objSheet.Cells(A, B) = Wert
            End If
        End If
    End Sub

    Public Overrides Sub SetVariable(VariablenName As String, Wert As Date, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportVariable(VariablenName)
        Else
            Me.GetVariableRowColumn(VariablenName, A, B)
            If A > 0 Then
                ' This overload writes the date as text formatted dd.MM.yyyy; the six-argument
                ' Date overload writes the Date value itself.
                objSheet.Cells(A, B) = Format(Wert, "dd.MM.yyyy")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Overloads taking InListUndLabelAnzeigen ignore the call entirely when it is False, both for
    ''' registration and for writing.
    ''' </summary>
    Public Overrides Sub SetVariable(VariablenName As String, Wert As Image, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim A As Integer, B As Integer
        If InListUndLabelAnzeigen Then
            If Me.blnInit Then
                Me.AddExportVariable(VariablenName)
            Else
                Me.GetVariableRowColumn(VariablenName, A, B)
                If A > 0 Then
                    objSheet.Cells(A, B) = Wert
                End If
            End If
        End If
    End Sub

    Public Overrides Sub SetVariable(VariablenName As String, Wert As String, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim A As Integer, B As Integer
        If InListUndLabelAnzeigen Then
            If Me.blnInit Then
                Me.AddExportVariable(VariablenName)
            Else
                Me.GetVariableRowColumn(VariablenName, A, B)
                If A > 0 Then
                    objSheet.Cells(A, B) = Wert
                End If
            End If
        End If
    End Sub

    Public Overrides Sub SetVariable(VariablenName As String, Wert As Boolean, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim A As Integer, B As Integer
        If InListUndLabelAnzeigen Then
            If Me.blnInit Then
                Me.AddExportVariable(VariablenName)
            Else
                Me.GetVariableRowColumn(VariablenName, A, B)
                If A > 0 Then
                    objSheet.Cells(A, B) = Wert
                End If
            End If
        End If
    End Sub

    Public Overrides Sub SetVariable(VariablenName As String, Wert As Integer, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim A As Integer, B As Integer
        If InListUndLabelAnzeigen Then
            If Me.blnInit Then
                Me.AddExportVariable(VariablenName)
            Else
                Me.GetVariableRowColumn(VariablenName, A, B)
                If A > 0 Then
                    objSheet.Cells(A, B) = Wert
                End If
            End If
        End If
    End Sub

    Public Overrides Sub SetVariable(VariablenName As String, Wert As Double, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim A As Integer, B As Integer
        If InListUndLabelAnzeigen Then
            If Me.blnInit Then
                Me.AddExportVariable(VariablenName)
            Else
                Me.GetVariableRowColumn(VariablenName, A, B)
                If A > 0 Then
                    objSheet.Cells(A, B) = Wert
                End If
            End If
        End If
    End Sub

    Public Overrides Sub SetVariable(VariablenName As String, Wert As Date, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim A As Integer, B As Integer
        If InListUndLabelAnzeigen Then
            If Me.blnInit Then
                Me.AddExportVariable(VariablenName)
            Else
                Me.GetVariableRowColumn(VariablenName, A, B)
                If A > 0 Then
                    objSheet.Cells(A, B) = Wert
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Behaves like the five-argument String overload: registers the name in the definition pass
    ''' and writes Wert otherwise.
    ''' </summary>
    Public Overrides Sub SetVariableMitEingabe(VariablenName As String, Wert As String, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean, DefaultEingabeWert As String, PlatzhalterAbschluß As String)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportVariable(VariablenName)
        Else
            Me.GetVariableRowColumn(VariablenName, A, B)
            If A > 0 Then
                objSheet.Cells(A, B) = Wert
            End If
        End If

    End Sub

    ''' <summary>
    ''' The SetField overloads mirror SetVariable but resolve the cell through GetFieldRowColumn,
    ''' that is, in the detail area of the current record.
    ''' </summary>
    Public Overrides Sub SetField(Fieldname As String, Wert As Boolean)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportField(Fieldname)
        Else
            Me.GetFieldRowColumn(Fieldname, A, B)
            If A > 0 Then
                objSheet.Cells(A, B) = Wert
            End If
        End If
    End Sub

    Public Overrides Sub SetField(Fieldname As String, Wert As Image)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportField(Fieldname)
        Else
            Me.GetFieldRowColumn(Fieldname, A, B)
            If A > 0 Then
                objSheet.Cells(A, B) = Wert
            End If
        End If
    End Sub

    Public Overrides Sub SetField(Fieldname As String, Wert As String)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportField(Fieldname)
        Else
            Me.GetFieldRowColumn(Fieldname, A, B)
            If A > 0 Then
                Try
                    ' RTF content is converted so the cell shows plain text instead of RTF markup.
                    If Basis.Datentypen.UtilString.IsRTFText(Wert) Then
                        objSheet.Cells(A, B) = Basis.Datentypen.UtilString.RTF2ASCII(Wert)
                    Else
                        objSheet.Cells(A, B) = Wert
                    End If
                Catch ex As Exception
                    'Wert enthält Formatzeichen -> als Text übergeben
                    objSheet.Cells(A, B) = "'" & Wert
                End Try
            End If
        End If
    End Sub

    Public Overrides Sub SetField(Fieldname As String, Wert As Integer)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportField(Fieldname)
        Else
            Me.GetFieldRowColumn(Fieldname, A, B)
            If A > 0 Then
                objSheet.Cells(A, B) = Wert
            End If
        End If
    End Sub

    Public Overrides Sub SetField(Fieldname As String, Wert As Date)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportField(Fieldname)
        Else
            Me.GetFieldRowColumn(Fieldname, A, B)
            If A > 0 Then
                If Wert = #12/31/1899# _
                OrElse Wert = DateSerial(1900, 1, 1) Then
                    objSheet.Cells(A, B) = ""
                Else
                    objSheet.Cells(A, B) = Wert
                End If
            End If
        End If
    End Sub

    Public Overrides Sub SetField(Fieldname As String, Wert As Double)
        Dim A As Integer, B As Integer

        If Me.blnInit Then
            Me.AddExportField(Fieldname)
        Else
            Me.GetFieldRowColumn(Fieldname, A, B)
            If A > 0 Then
                objSheet.Cells(A, B) = Wert
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports every variable as used, with or without a template.
    ''' </summary>
    Public Overrides Function VariableUsed(ByVal Name As String) As Boolean
        If Me.objColVorlageKopfCells Is Nothing Then
            Return True
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Without a detail template every field is used. With one, a field is used when some plain
    ''' detail cell's text starts with the marker and FieldName first occurs at position 2; this is
    ''' a case-insensitive prefix test, so "#PreisNetto" also reports field "Preis". "##" cells are
    ''' kept elsewhere and are not considered.
    ''' </summary>
    Public Overrides Function FieldUsed(ByVal FieldName As String) As Boolean
        If Me.objColVorlageDetailCells Is Nothing Then
            Return True
        Else
            For Each v As Object In objColVorlageDetailCells
                If Left(v.Text, 1) = MarkerFürVarsFields Then
                    Dim strText As String = v.Text
                    If InStr(strText, FieldName) = 2 Then
                        Return True
                    End If
                End If
            Next
            Return False
        End If
    End Function


    ''' <summary>
    ''' Duplicates are ignored, so the first registration fixes a name's position and thus its
    ''' column in the untemplated layout.
    ''' </summary>
    Private Sub AddExportVariable(ByVal Name As String)
        If Me.objColVariablen.Contains(Name) = False Then
            Me.objColVariablen.Add(Name)
        End If
    End Sub

    Private Sub AddExportField(ByVal Name As String)
        If Me.objColFelder.Contains(Name) = False Then
            Me.objColFelder.Add(Name)
        End If
    End Sub

    ''' <summary>
    ''' Returns 0/0 when the name has no cell. Without Kopf rows the column is the name's registered
    ''' position plus one, in row intZ; with Kopf rows it searches the header cells for "#" followed
    ''' exactly by Name and maps the template position as the header layout does: "#Kunde" in
    ''' template row 1, column D gives row intZ, column C.
    ''' </summary>
    Private Sub GetVariableRowColumn(ByVal Name As String, ByRef ResRow As Integer, ByRef ResColumn As Integer)
        ResColumn = 0
        ResRow = 0

        If Me.intAnzahlKopfRows = 0 Then
            If Me.objColVariablen.Contains(Name) Then
                ResColumn = Me.objColVariablen.IndexOf(Name) + 1
                ResRow = intZ
            Else
                ResColumn = 0
                ResRow = 0
            End If
        Else
            For Each v As Object In objColVorlageKopfCells
                If Left(v.Text, 1) = MarkerFürVarsFields Then
                    If Mid(v.Text, 2, 100) = Name Then
                        ResRow = intZ + v.Row - 1
                        ResColumn = v.Column - 1
                        Exit For
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Same mapping for fields, using the detail cells and subtracting the Kopf row count so the
    ''' first Detail row maps to intZ; an unmatched name yields 0/0, and the caller writes nothing.
    ''' </summary>
    Private Sub GetFieldRowColumn(ByVal Name As String, ByRef ResRow As Integer, ByRef ResColumn As Integer)
        If Me.intAnzahlDetailRows = 0 Then
            If Me.objColFelder.Contains(Name) Then
                ResColumn = Me.objColFelder.IndexOf(Name) + 1
                ResRow = intZ
            Else
                ResRow = 0
                ResColumn = 0
            End If
        Else
            ResRow = 0
            ResColumn = 0
            For Each v As clsExcelCell In objColVorlageDetailCells
                If Left(v.Text, 1) = MarkerFürVarsFields Then
                    If Mid(v.Text, 2, 100) = Name Then
                        ResRow = intZ + v.Row - 1 - Me.intAnzahlKopfRows
                        ResColumn = v.Column - 1
                        Exit For
                    End If
                End If
            Next
        End If

    End Sub

#End Region


#Region "private Felder"

#End Region


#Region "private Properties"

#End Region


End Class
