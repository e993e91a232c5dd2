' Exercises the program's own WinForms controls on a form that is really shown: combo boxes with
' several columns or a value list, a formatting text box, a combo whose drop-down grid loads rows
' in pages, and the filter header of a grid. AufForm adds the controls to a new form, shows it and
' pumps messages. It then runs the assertions and disposes the form. Tabelle gives predictable
' rows: Nummer is ten times the row index, and the Name prefix alternates between even and odd
' rows.
Imports System.Globalization
Imports System.Threading
Imports Quatero.Controls
Imports Xunit

''' <summary>
''' The controls on a shown form (under Xvfb), filled and read as the forms of the program do.
''' </summary>
Public Class ControlsTests

    ''' <summary>
    ''' Row i gets Nummer i*10 and a Name made of the prefix for its parity followed by i. For
    ''' example, row 2 gives 20 with the even prefix and row 3 gives 30 with the odd prefix.
    ''' </summary>
    Private Shared Function Tabelle(ByVal Anzahl As Integer) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Nummer", GetType(Integer))
        dt.Columns.Add("Name", GetType(String))
        For i As Integer = 1 To Anzahl
            dt.Rows.Add(i * 10, If(i Mod 2 = 0, "Maier ", "Schulz ") & i)
        Next
        Return dt
    End Function

    Private Shared Sub AufForm(ByVal Testen As Action(Of Form), ByVal ParamArray Controls() As Control)
        Using f As New Form
            f.Controls.AddRange(Controls)
            f.Show()
            ' Pumping messages lets the handle creation and layout queued by Show finish before
            ' the test reads the controls.
            Application.DoEvents()
            Testen(f)
        End Using
    End Sub

    <Fact>
    Public Sub MCComboBox_ZeigtErsteSpalte_WertAusValueMember()
        Dim cmb As New EvrovanMCComboBox With {.DropDownStyle = EvrovanMCComboBox.CustomDropDownStyle.DropDownList}
        AufForm(Sub(f)
                    ' As ZeitErfListDruck: a table, the column titles and widths.
                    cmb.MehrspaltigeComboBoxSetzen(Tabelle(3), 2, {"Nummer", "Name"}, "50;100")
                    Assert.Equal(3, cmb.Items.Count)
                    ' Value 20 belongs to the second row, index 1. Text shows the first column
                    ' ("20"), while Col2 of the item holds its Name.
                    cmb.SelectedValue = 20
                    Assert.Equal(1, cmb.SelectedIndex)
                    Assert.Equal("20", cmb.Text)
                    Assert.Equal("Maier 2", cmb.SelectedItem.Col2)
                    Assert.Equal(20, cmb.SelectedValue)
                    ' As DebiVerwSplittRechnung: another column as value.
                    cmb.ValueMember = "Name"
                    Assert.Equal("Maier 2", cmb.SelectedValue)
                    ' A value that no row has clears the selection to -1 instead of keeping the
                    ' old row.
                    cmb.SelectedValue = "unbekannt"
                    Assert.Equal(-1, cmb.SelectedIndex)
                    ' Opening and closing the drop-down, with messages pumped in between, checks
                    ' that showing the multi-column list runs through.
                    cmb.DroppedDown = True
                    Application.DoEvents()
                    cmb.DroppedDown = False
                End Sub, cmb)
    End Sub

    <Fact>
    Public Sub ComboBox_Werteliste_UndTextGeaendertNurBeimVerlassen()
        Dim cmb As New EvrovanComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Dim andere As New TextBox With {.Top = 40}
        Dim geaendert As Integer, eingegeben As Integer
        AddHandler cmb.TextWurdeGeaendert, Sub() geaendert += 1
        AddHandler cmb.TextDurchEingabeGeaendert, Sub() eingegeben += 1
        AufForm(Sub(f)
                    ' Value and display text alternate, separated by semicolons, so six parts give
                    ' three items.
                    cmb.SetWerteliste("0;leere Ansicht;1;offene Debitoren;2;letzte Auswahl")
                    Assert.Equal(3, cmb.Items.Count)
                    ' The combo needs focus now so that moving focus away later counts as leaving
                    ' it.
                    f.ActiveControl = cmb
                    cmb.SelectedValue = "1"
                    Assert.Equal("offene Debitoren", cmb.Text)
                    ' No change event fires while focus stays. TextWurdeGeaendert fires once when
                    ' focus moves to the other text box, and TextDurchEingabeGeaendert stays at
                    ' zero because code set the value, not typing.
                    Assert.Equal(0, geaendert)
                    f.ActiveControl = andere
                    Assert.Equal(1, geaendert)
                    Assert.Equal(0, eingegeben)
                End Sub, cmb, andere)
    End Sub

    <Fact>
    Public Sub TextBox_FormatiertZahlUndZeitBeimSetzen()
        Dim alt = Thread.CurrentThread.CurrentCulture
        ' Number and time formatting follow the current culture, so the test fixes it to German
        ' (comma for decimals, dot for grouping) and restores it in Finally.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Try
            Dim tbx As New EvrovanTextBox With {.EvrovanFormatEnabled = True}
            AufForm(Sub(f)
                        tbx.EvrovanText = "1234,5"
                        Assert.Equal("1.234,50", tbx.Text)
                        ' Empty text is shown as zero with two decimals, while text that is not a
                        ' number passes through unchanged.
                        tbx.EvrovanText = ""
                        Assert.Equal("0,00", tbx.Text)
                        tbx.EvrovanText = "abc"
                        Assert.Equal("abc", tbx.Text)
                        tbx.EvrovanFormatValueTyp = EvrovanTextBox.EvrovanFormatValueType.TimeValue
                        ' In time mode the first digits are the hour and the rest are padded to
                        ' two minute digits: "213" gives 21:30 and "9,3" gives 09:30.
                        tbx.EvrovanText = "213"
                        Assert.Equal("21:30", tbx.Text)
                        tbx.EvrovanText = "9,3"
                        Assert.Equal("09:30", tbx.Text)
                    End Sub, tbx)
        Finally
            Thread.CurrentThread.CurrentCulture = alt
        End Try
    End Sub

    <Fact>
    Public Sub JustInTime_GridLaedtSeitenweise_ComboZeigtTextZumWert()
        Dim cmb As New EvrovanComboBoxJustInTime With {.DisplayMember = "Name", .ValueMember = "Nummer"}
        Dim dt = Tabelle(250)
        Dim grid As EvrovanDataGridViewJustInTimeComboCtl = Nothing
        ' As ZeitErfBuchungenEingabe: the load event hands the table to the drop-down grid.
        AddHandler cmb.EvrovanDataGridViewJustInTimeComboCtl_Load,
            Sub(g)
                grid = g
                ' The load handler is where the drop-down grid gets its data. The grid is kept so
                ' the test can inspect it after the event.
                g.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(dt)
                g.Columns("Name").Width = 120
            End Sub
        AufForm(Sub(f)
                    ' Raising the load event by hand fills the grid without opening the drop-down.
                    cmb.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
                    ' The 250th row holds 250*10 = 2500, so rows beyond a first page can be
                    ' reached.
                    Assert.Equal(2500, grid.Rows(249).Cells("Nummer").Value)
                    Assert.Equal("Maier 180", grid.Rows(179).Cells("Name").Value)
                    ' 2490 is the Nummer of row 249, which is odd, so the combo shows the odd
                    ' prefix with 249.
                    cmb.EvrovanJITSelectedValue = 2490
                    Assert.Equal("Schulz 249", cmb.Text)
                    ' Every Nummer is a multiple of ten, so 7 matches no row and the cache returns
                    ' Nothing.
                    Assert.Null(grid.MemoryCache.GetSingleRow("Nummer", 7))
                End Sub, cmb)
    End Sub

    <Fact>
    Public Sub FilterKopf_FiltertZeilen_LeerHebtAuf()
        Dim grid As New EvrovanDataGridView With {.EvrovanDGVEnableFilter = True, .Size = New Size(300, 200)}
        Dim dt = Tabelle(6)
        AufForm(Sub(f)
                    grid.DataSource = dt
                    ' With filtering enabled, each column's header cell is a filter field.
                    Dim kopf = Assert.IsType(Of evrovanDataGridFilterFeld)(grid.Columns("Name").HeaderCell)
                    ' Of the six rows, only the even ones (2, 4, 6) have a Name starting with that
                    ' text, so three remain.
                    kopf.FilterSetzen("beginnt mit Mai")
                    Assert.Equal(3, dt.DefaultView.Count)
                    ' Filters of two columns combine: of 20, 40 and 60 only 40 and 60 are at least
                    ' 40.
                    DirectCast(grid.Columns("Nummer").HeaderCell, evrovanDataGridFilterFeld).FilterSetzen(">= 40")
                    Assert.Equal(New Object() {40, 60}, dt.DefaultView.Cast(Of DataRowView).Select(Function(r) r("Nummer")).ToArray())
                    ' Clearing the Name filter keeps the Nummer filter, so 40, 50 and 60 remain,
                    ' which is three rows.
                    kopf.FilterSetzen("")
                    Assert.Equal(3, dt.DefaultView.Count)
                End Sub, grid)
    End Sub

End Class
