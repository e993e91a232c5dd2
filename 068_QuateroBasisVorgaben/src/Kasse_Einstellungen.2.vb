' Sets up a settings form for registers. It fills the device, printer, receipt-type and VAT combo
' boxes from semicolon-separated value/display lists, and shows the Kassen table in an editable
' grid with a navigator. Adding or deleting a register runs SQL directly and then reloads the
' grid. Edits are written back each time the user leaves a grid row, and a checkbox controls
' whether the direct-print options are visible.
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Partial Public Class Kasse_Einstellungen
    Inherits VorgabeForm

#Region " Private Variables "

    Private BSKassen As New BindingSource()

    Private SqlConnector As New SqlConnector

    ''' <summary>
    ''' Values are not contiguous: there is no 4, so stored numbers map straight to these members.
    ''' </summary>
    Public Enum BonArten
        Bon_40_Zeichen = 0
        Bon_40_Zeichen_Arial = 1
        Bon_40_Zeichen_TMU220 = 2
        Bon_40_Zeichen_Bild = 3
        Bon_50_Zeichen = 5
        Bon_60_Zeichen = 6
        Bon_A4_Zeichen = 7
        Bon_A5_Zeichen = 8
        Bon_A6_Zeichen = 9
        Bon_Mittig = 10
    End Enum

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Form Events "

    Private Sub DisplayComboSetzen(ByRef cbo As EvrovanComboBox)
        Dim DisplayList As String
        ' Entries alternate value and display text, so "0;kein Display" means value 0 is shown as
        ' "kein Display".
        DisplayList = "0;kein Display;1;ANSI;2;CD5220;3;Epson DM110;4;DSP840;5;JD-8035;6;JD-8036"
        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable(DisplayList)
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"
    End Sub


    Private Sub MWstComboSetzen(ByRef cbo As EvrovanComboBox)
        Dim MWstList As String
        ' Commas are turned into dots because Val only reads a dot as the decimal separator; a
        ' stored "19,5" becomes 19.5, while left as is Val would stop at the comma and give 19.
        ' Entry 3 is a fixed zero rate.
        MWstList = "1;" & Val(Replace(Vorgaben.VorgabeStr.GetVorgabewert("MwSt_Voll", "19"), ",", ".")).ToString _
                 & ";2;" & Val(Replace(Vorgaben.VorgabeStr.GetVorgabewert("MwSt_Halb", "7"), ",", ".")).ToString _
                 & ";3;" & "0"
        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable(MWstList)
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"
    End Sub


    Private Sub BonDirektZeichenComboSetzen(ByRef cbo As EvrovanComboBox)
        Dim menuList As String = Nothing
        ' Value -1 stands for 39 characters and value 0 for 32 characters.
        menuList = "-1;39 Zeichen;0;32 Zeichen"
        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable(menuList)
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"
    End Sub


    Private Sub AnSchnittstelle(ByRef cbo As EvrovanComboBox, Optional ByVal MitLPT As Boolean = False)
        ' Alle vorhandenen Schnittstellen eintragen
        Dim l As String = ""
        ' Each port name serves as both value and display text, so "COM1" is stored as "COM1".
        For Each S As String In My.Computer.Ports.SerialPortNames
            l &= S & ";" & S & ";"
        Next

        ' If there are no serial ports and MitLPT is False, the list is empty.
        If MitLPT Then
            l &= "LPT1:" & ";" & "LPT1:" & ";" & "LPT2:" & ";" & "LPT2:"
        End If

        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable(l)
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"
    End Sub


    Private Sub BonArtAuswahlComboSetzen(ByRef cbo As EvrovanComboBox)
        Dim displayList As String() = New String() _
                    {"Nummer", "Bezeichnung"}
        Dim menuList As String = ""
        ' Builds one entry per BonArten member, using its numeric value and its member name, e.g.
        ' "5;Bon_50_Zeichen;".
        For Each a As BonArten In System.Enum.GetValues(GetType(BonArten))
            menuList &= CInt(a) & ";" & a.ToString & ";"
        Next
        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable(menuList)
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"
    End Sub


    Private Sub grdKasseSetzen()
        grdKassen.AutoGenerateColumns = True

        ' Requeries the whole table ordered by KassenNr, so the grid reflects the database after
        ' each insert or delete. SqlreKassen is the edit object that TerminalsSpeichern later
        ' saves.
        SqlreKassen = SqlConnector.GetDataEdit("Select * From Kassen ORDER By KassenNr")
        BSKassen.DataSource = SqlreKassen.DataTable
        grdKassen.DataSource = BSKassen.DataSource
        bnavKasse.BindingSource = BSKassen

        ' KassenNr is the key used by the delete and insert statements, so it cannot be edited in
        ' the grid.
        grdKassen.Columns("KassenNr").ReadOnly = True

        With grdKassen.Columns("AnfangsBestand")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Shows three decimals, e.g. 12.5 appears as "12.500".
            .DefaultCellStyle.Format = "###0.000"
        End With

        With grdKassen.Columns("AktuellerBestand")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "###0.000"
        End With

        With grdKassen.Columns("EndBestand")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "###0.000"
        End With
    End Sub


    Private Sub Init()
        ' Kassen-Einstellungen
        BonDirektZeichenComboSetzen(cbxDirektDruckenZeichen)
        ' The combo boxes are filled before the grid is bound.
        BonArtAuswahlComboSetzen(cbxQuittungsArt)
        AnSchnittstelle(cbxSchubladeAn)
        AnSchnittstelle(cbxDisplayAn)
        AnSchnittstelle(cbxDruckerAnSchnittstelle, True)

        MWstComboSetzen(cbxKasse_MwstGutschein)
        MWstComboSetzen(cbxLehrmittelGutscheinMWST)
        DisplayComboSetzen(cbxDisplayTyp)

        grdKasseSetzen()
    End Sub


    Private Sub Kasse_Einstellungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click

        ' Only the first selected row is used; nothing happens if no row is selected.
        If Not grdKassen Is Nothing AndAlso grdKassen.Rows.Count > 0 AndAlso grdKassen.SelectedRows.Count > 0 Then
            Dim dr As DataGridViewRow = grdKassen.SelectedRows(0)
            Dim KassenNr As Integer = CType(dr.Cells("KassenNr").Value, Integer)


            Dim res As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Achtung - Sie beabsichtigen die " & " aktive Kasse: " & KassenNr.ToString & " zu löschen. Sollten bereits Buchungen auf diese Kasse vorgenommen worden sein, werden diese nicht gelöscht", EvrovanMsgBoxStyle.PictureExclamation Or EvrovanMsgBoxStyle.ButtonYesNoCustum, "Kasse löschen", "Abbrechen", "Kasse löschen")

            ' The DELETE runs only on the EvrovanYes result. Afterwards the grid is rebuilt from
            ' the database.
            If res = EvrovanMsgBoxResult.EvrovanYes Then
                Dim strSql As String = "DELETE FROM Kassen WHERE KassenNr=" & KassenNr

                SqlConnector.RunSql(strSql)
                grdKasseSetzen()
            End If
        End If
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        ' The new number is the current maximum plus one; NZ turns a null maximum for an empty
        ' table into 0, so the first register gets number 1 and a maximum of 3 gives 4.
        Dim NeueKasseNr As Integer = UtilInt.NZ(SqlConnector.DMax("KassenNr", "Kassen", ""), 0) + 1
        Dim strSQL As String = "INSERT INTO Kassen (KassenNr,KassenName,AnfangsBestand,AktuellerBestand,Endbestand)" _
                & " Values (" & (NeueKasseNr).ToString & ", 'Neue Kasse',0,0,0)"
        SqlConnector.RunSql(strSQL)
        grdKasseSetzen()
    End Sub

    Private Sub TerminalsSpeichern(ByVal grd As EvrovanDataGridView)
        ' Nothing is saved until grdKasseSetzen has bound the grid and created SqlreKassen.
        If grd.DataSource Is Nothing OrElse SqlreKassen Is Nothing Then
            Exit Sub
        End If

        ' A pending cell edit is committed first, then the binding source, so the DataTable holds
        ' the latest values before SaveChanges.
        grd.EndEdit()
        BSKassen.DataSource = grd.DataSource
        BSKassen.EndEdit()
        SqlreKassen.DataTable = CType(BSKassen.DataSource, DataTable)
        SqlreKassen.SaveChanges()

        AnzeigeDirektDruckSetzen()
    End Sub


    Private Sub grdKassen_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdKassen.RowLeave
        ' Saving on every row change writes edits back without a separate save button.
        TerminalsSpeichern(grdKassen)
    End Sub

    Private Sub AnzeigeDirektDruckSetzen()
        ' The printer port, character width and header option are visible only while direct
        ' printing is checked.
        cbxDruckerAnSchnittstelle.Visible = chkDirektDrucken.Checked
        cbxDirektDruckenZeichen.Visible = chkDirektDrucken.Checked

        chkKopfImmerGleichDrucken.Visible = chkDirektDrucken.Checked
    End Sub

    Private Sub chkDirektDrucken_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDirektDrucken.CheckedChanged
        AnzeigeDirektDruckSetzen()
    End Sub

#End Region

End Class
