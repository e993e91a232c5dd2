' Supports bulk editing of rows in the Artikel table. The user builds a filter from up to two
' field/comparison rows, ShowTabelle loads a capped number of matching rows into an editable grid,
' and Speichern writes the edits back. Each filter row's controls are looked up by name plus a
' trailing digit 1 or 2, so all controls of one row must share that suffix. Editing a price cell
' cascades into the related price columns, and three option groups decide which side gets
' recalculated. Option Compare Text makes string comparisons here, including Select Case on column
' names, case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Artikel_GlobalVar
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports Quatero.Artikel.Utilities
Imports Quatero.Artikel.Daten.SharedFunktionen

Public Class ArtikelStapelBearbeiten
    Inherits EvrovanForm

    ''' <summary>
    ''' Result of the editable query from ShowTabelle; stays Nothing until a table has been loaded,
    ''' which Speichern checks before saving.
    ''' </summary>
    Private m_SqlReTabelle As SqlConnectResult
    ''' <summary>
    ''' Row cap for the SELECT TOP; LoadFormular replaces this initial value with the stored
    ''' preference, whose fallback is 10000.
    ''' </summary>
    Private m_MaxAnzahlSätze As Integer = 1000
    Private m_MaxAnzahlSätzeÜberschritten As Boolean = False
    Private m_strFelder As String
    ''' <summary>
    ''' Set by CellBeginEdit and cleared after a successful save; Speichern only writes back when it
    ''' is True.
    ''' </summary>
    Public Property Edited As Boolean = False

    ''' <summary>
    ''' Column list for the grid query. The CellEndEdit handlers read and write EK, Netto, Werks,
    ''' EKMulti, Brutto, VKListe, VkListeFest, AenderungsDatum and PreisAenderungsDatum by name, so
    ''' these must stay in the list.
    ''' </summary>
    Const Evrovan_Felder = "HKZ, BestellNr,ArtikelNummer, Text1, Text2, Text3, MengenEinheit, MatchCode, LohnMinuten, EigeneLohnminuten,RabattGr, HauptWarenGruppe, UnterWarenGruppe, EK, VKListe, Brutto, Netto, Werks, EKMulti, EuroArtikelNr, AnbindungsNr, RevNummer as Referenznummer, LetztEKDatum,LetzterEk,HerstellerNr,ZuschlGr,LangTextImmerDrucken,Kostenstelle,Notiz_anzeigen,eCIATss,PraefUrsprung,HandelUrsprung,Gewicht,ZollNummer,Nummer,AenderungsDatum,PreisAenderungsDatum,VkListeFest"

    ''' <summary>
    ''' Fields whose comparison value is inserted unquoted as a number; non-numeric input becomes
    ''' NULL.
    ''' </summary>
    Private NumericFelder() As String = {"PreisPer", "Brutto", "Netto", "Werks", "LohnMinuten",
                                         "EKMulti", "VKMulti", "VKZuschlag", "TextKz", "CU_Kz",
                                         "CU_Gewicht", "Verkauft", "DurchSchnittsPreis", "EK", "Gewicht",
                                         "AuftragZuschlagsMultiFest", "RegieZuschlagsMultiFest",
                                         "LetzterWerks", "LetzterNetto", "LetzterBrutto",
                                         "EigeneLohnminuten", "LetzterEk"}
    ''' <summary>
    ''' Fields whose comparison value is parsed as a date and quoted in SQL date format.
    ''' </summary>
    Private DateFelder() As String = {"AnlageDatum", "AenderungsDatum", "PreisAenderungsDatum", "LöschDatum",
                                      "LetztePreispflege", "LetztEKDatum", "BewegungsDatum"}

    Public Sub New()

        InitializeComponent()

        ' Value 1 selects the branches that test GetSelectedValue() = 1 in the edit handlers, so
        ' those branches are the default behaviour.
        grpOptionenPreis_EK.SetSelectedValue(1)
        grpOptionenPreis_VK.SetSelectedValue(1)
        grpOptionenPreis_EkMulti.SetSelectedValue(1)

    End Sub

    ''' <summary>
    ''' Recomputes which filter controls are enabled and visible from the current field, link and
    ''' comparison selections of both filter rows.
    ''' </summary>
    Private Sub RefreshFilterFelderEnabledStatus()

        SetFeldControlsEnableStatus(Me.cmbVerknüpf2)
        SetVerknüpfControlsEnableStatus(cmbVergleich1)

        SetVergleichControlsEnableStatus(Me.cmbFeld1)
        SetVergleichControlsEnableStatus(Me.cmbFeld2)
        SetFeldControlsEnableStatus(Me.cmbVerknüpf2)
        SetVergleichControlsEnableStatus(Me.cmbFeld1)
        SetVergleichControlsEnableStatus(Me.cmbFeld2)
        SetVerknüpfControlsEnableStatus(Me.cmbVergleich1)
        SetVerknüpfControlsEnableStatus(Me.cmbVergleich2)

        SetMarkiertControlsVisibleStatus(Me.cmbFeld1)
        SetMarkiertControlsVisibleStatus(Me.cmbFeld2)

    End Sub

    Private Sub SetFeldControlsEnableStatus(cmb As ComboBox)
        Dim lngControlIndex As Integer

        ' The last character of the control name, 1 or 2, picks the matching controls of the same
        ' filter row.
        lngControlIndex = UtilString.Right(cmb.Name, 1)

        ' The second field combo is usable only while the link combo is enabled and has a value
        ' other than -1, the "--" entry; an empty SelectedValue counts as -1 through NZ.
        If Not cmb.Enabled OrElse UtilInt.NZ(cmb.SelectedValue, -1) = -1 Then
            Me.grpSelektion.Controls("cmbFeld" & lngControlIndex).Enabled = False
        Else
            Me.grpSelektion.Controls("cmbFeld" & lngControlIndex).Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Enables the link combo of the next filter row to match the given comparison combo; row 2 has
    ''' no following row, so it returns early.
    ''' </summary>
    Private Sub SetVerknüpfControlsEnableStatus(cmb As ComboBox)
        Dim lngControlIndex As Integer

        lngControlIndex = UtilString.Right(cmb.Name, 1)
        If lngControlIndex = 2 Then Exit Sub
        Me.grpSelektion.Controls("cmbVerknüpf" & (lngControlIndex + 1)).Enabled = cmb.Enabled

    End Sub

    ''' <summary>
    ''' Enables the comparison combo and all of its value inputs of a row only when a field name has
    ''' been chosen in that row.
    ''' </summary>
    Private Sub SetVergleichControlsEnableStatus(cmb As ComboBox)
        Dim lngControlIndex As Integer
        Dim blnVergleichEnabled As Boolean = False

        lngControlIndex = UtilString.Right(cmb.Name, 1)

        If UtilString.IsStringLeer(cmb.Text) Then
            blnVergleichEnabled = False
        Else
            blnVergleichEnabled = True
        End If

        Me.grpSelektion.Controls("cmbVergleich" & lngControlIndex).Enabled = blnVergleichEnabled
        Me.grpSelektion.Controls("txtVergleichVon" & lngControlIndex).Enabled = blnVergleichEnabled
        Me.grpSelektion.Controls("txtVergleichBis" & lngControlIndex).Enabled = blnVergleichEnabled
        Me.grpSelektion.Controls("lblVergleichStrich" & lngControlIndex).Enabled = blnVergleichEnabled
        Me.grpSelektion.Controls("txtVergleichMit" & lngControlIndex).Enabled = blnVergleichEnabled

    End Sub

    ''' <summary>
    ''' Shows the value inputs that suit the chosen comparison: the from/to pair with its dash for a
    ''' range, nothing for empty and not-empty tests, and the single value box for every other
    ''' choice, including the blank entry.
    ''' </summary>
    Private Sub SetSpezVonBisComboVisible(vergleichCombo As ComboBox)

        With vergleichCombo

            Dim lngControlIndex As Integer
            lngControlIndex = UtilString.Right(.Name, 1)

            Select Case .SelectedValue
                Case ArtikelEingrenzFilterVergleichOption.VonBis
                    Me.grpSelektion.Controls("txtVergleichVon" & lngControlIndex).Visible = True
                    Me.grpSelektion.Controls("txtVergleichBis" & lngControlIndex).Visible = True
                    Me.grpSelektion.Controls("lblVergleichStrich" & lngControlIndex).Visible = True
                    Me.grpSelektion.Controls("txtVergleichMit" & lngControlIndex).Visible = False
                Case ArtikelEingrenzFilterVergleichOption.Leer, ArtikelEingrenzFilterVergleichOption.NichtLeer
                    Me.grpSelektion.Controls("txtVergleichVon" & lngControlIndex).Visible = False
                    Me.grpSelektion.Controls("txtVergleichBis" & lngControlIndex).Visible = False
                    Me.grpSelektion.Controls("lblVergleichStrich" & lngControlIndex).Visible = False
                    Me.grpSelektion.Controls("txtVergleichMit" & lngControlIndex).Visible = False
                Case Else
                    Me.grpSelektion.Controls("txtVergleichVon" & lngControlIndex).Visible = False
                    Me.grpSelektion.Controls("txtVergleichBis" & lngControlIndex).Visible = False
                    Me.grpSelektion.Controls("lblVergleichStrich" & lngControlIndex).Visible = False
                    Me.grpSelektion.Controls("txtVergleichMit" & lngControlIndex).Visible = True
            End Select

        End With
    End Sub

    ''' <summary>
    ''' For the listed flag fields, the row uses the checkbox in place of the comparison combo and
    ''' hides all text inputs; for any other field the checkbox is hidden and
    ''' SetSpezVonBisComboVisible restores the value inputs.
    ''' </summary>
    Private Sub SetMarkiertControlsVisibleStatus(cmb As ComboBox)
        Dim lngControlIndex As Integer
        Dim blnVergleichVisible As Boolean = False
        Dim blnVergleichVonBisVisible As Boolean = False
        Dim blnBooleanFestFeld As Boolean = False

        lngControlIndex = UtilString.Right(cmb.Name, 1)

        If cmb.Text = "EKFest" OrElse cmb.Text = "VKListeFest" OrElse cmb.Text = "VKZuschlagFest" OrElse
            cmb.Text = "EigenerTextVorhanden" OrElse cmb.Text = "Gelöscht" OrElse
            cmb.Text = "Notiz_anzeigen" OrElse cmb.Text = "WurdeVerkauft" OrElse
            cmb.Text = "LohnMinutenManuell" OrElse cmb.Text = "LangTextDisabled" OrElse
            cmb.Text = "LangTextImmerDrucken" Then
            Me.grpSelektion.Controls("chkMarkiert" & lngControlIndex).Visible = True
            Me.grpSelektion.Controls("txtVergleichMit" & lngControlIndex).Visible = blnVergleichVisible
            Me.grpSelektion.Controls("txtVergleichVon" & lngControlIndex).Visible = blnVergleichVonBisVisible
            Me.grpSelektion.Controls("txtVergleichBis" & lngControlIndex).Visible = blnVergleichVonBisVisible
            Me.grpSelektion.Controls("lblVergleichStrich" & lngControlIndex).Visible = blnVergleichVonBisVisible
            blnVergleichVisible = False
        Else
            Me.grpSelektion.Controls("chkMarkiert" & lngControlIndex).Visible = False
            SetSpezVonBisComboVisible(Me.grpSelektion.Controls("cmbVergleich" & lngControlIndex))
            blnVergleichVisible = True
        End If

        Me.grpSelektion.Controls("cmbVergleich" & lngControlIndex).Visible = blnVergleichVisible

    End Sub

    ''' <summary>
    ''' cmbVergleich1 and cmbVergleich2 are also handled by cmbVergleich_SelectionChangeCommitted,
    ''' so a change of comparison refreshes enable states and also input visibility.
    ''' </summary>
    Private Sub cmbFilter_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbFeld2.SelectionChangeCommitted,
        cmbFeld1.SelectionChangeCommitted, cmbVerknüpf2.SelectionChangeCommitted, cmbVergleich1.SelectionChangeCommitted,
        cmbVergleich2.SelectionChangeCommitted

        RefreshFilterFelderEnabledStatus()
    End Sub

    Private Sub cmbVergleich_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbVergleich1.SelectionChangeCommitted,
        cmbVergleich2.SelectionChangeCommitted

        SetSpezVonBisComboVisible(sender)

    End Sub

    Public Overloads Sub SetAnsicht()

        LoadFormular()

    End Sub

    Private Sub LoadVerknüpfCombo(cmb As ComboBox)
        ' Each pair in the string is value;display, so "--" carries -1, "Und" 0 and "Oder" 1,
        ' matched later against ArtikelEingrenzFilterVerknüpfungOption in FilterBasteln.
        cmb.DataSource = ComboBoxWert.GetComboBoxDataTable("-1;--;0;Und;1;Oder")
        cmb.DisplayMember = "Display"
        cmb.ValueMember = "Value"
    End Sub

    Private Sub LoadVergleichCombo(cmb As ComboBox)
        ' The blank entry carries -1; the other entries carry the comparison codes read back
        ' through SelectedValue in GetVergleichString and SetSpezVonBisComboVisible.
        cmb.DataSource = ComboBoxWert.GetComboBoxDataTable("-1; ;0;gleich;1;ungleich;2;kleiner als;3;größer als;4;kleiner oder gleich;5;größer oder gleich;6;von... bis...;7;leer;8;nicht leer;9;wie (nur bei Textfeldern)")
        cmb.DisplayMember = "Display"
        cmb.ValueMember = "Value"
    End Sub

    Private Sub LoadFeldCombo(cmb As ComboBox)
        ' Lists every column of table Artikel except Zeitmarke, preceded by one empty name so the
        ' user can leave a field unselected.
        cmb.DataSource = Artikel_SqlConnector.SqlConnector.GetData("Select '' As Feldname UNION ALL SELECT COLUMN_NAME As Feldname " _
                                                                   + " FROM INFORMATION_SCHEMA.COLUMNS " _
                                                                   + " WHERE TABLE_NAME='Artikel' AND COLUMN_NAME<>'Zeitmarke'")
        cmb.DisplayMember = "Feldname"
        cmb.ValueMember = "Feldname"
        cmb.DropDownHeight = 250

    End Sub

    ''' <summary>
    ''' Fills all filter combos and reads the row cap; it runs both from the Load event and from
    ''' SetAnsicht.
    ''' </summary>
    Private Sub LoadFormular()
        LoadFeldCombo(cmbFeld1)
        LoadFeldCombo(cmbFeld2)
        LoadVerknüpfCombo(cmbVerknüpf2)
        LoadVergleichCombo(cmbVergleich1)
        LoadVergleichCombo(cmbVergleich2)

        m_MaxAnzahlSätze = VorgabeInt.GetVorgabewert("Artikel_StapelBearb_MaxAnzahlSätze", 10000)
    End Sub

    Private Sub btnZuweisen_Click(sender As Object, e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ArtikelStapelBearbeiten_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        LoadFormular()
    End Sub

    ''' <summary>
    ''' Turns user input into an SQL literal that fits the field type. Text fields get quotes
    ''' doubled; a like search wraps the value in %, a lower bound keeps the text as typed, and an
    ''' upper bound gets a trailing z, so Bis "AB" becomes 'ABz' and a value such as 'ABC' still
    ''' compares below it.
    ''' </summary>
    Private Function GetFeldWertFürVergleich(strText As String, cmbFeldName As ComboBox, Optional IstVonFeld As Boolean = False, Optional LikeSuche As Boolean = False) As String

        If UtilArray.IsElementInArray(NumericFelder, cmbFeldName.Text) Then
            ' Numeric fields: input that IsNumeric rejects becomes the literal NULL.
            If Not IsNumeric(strText) Then Return "NULL"
            Return strText
        ElseIf UtilArray.IsElementInArray(DateFelder, cmbFeldName.Text) Then
            ' An invalid date shows a message and falls back to 01.01.1900 so that a query can
            ' still be built.
            If Not IsDate(strText) Then
                MsgBox("Es handelt sich hier nicht um einen Datumswert, bitte korrigieren Sie die Eingabe")
                strText = "01.01.1900"
            End If

            Return "'" + UtilDate.DateToSQLFormat(CType(strText, Date)) + "'"

        Else
            strText = Replace(strText, "'", "''")
            If LikeSuche Then Return "'%" + strText + "%'"
            If IstVonFeld Then Return "'" + strText + "'"

            Return "'" + strText + "z'"

        End If

    End Function

    ''' <summary>
    ''' Builds one WHERE term for filter row 1 or 2 from its field, comparison and value controls;
    ''' an empty string means validation failed and the user has been shown a message and given
    ''' focus.
    ''' </summary>
    Private Function GetVergleichString(cmbFeldName As ComboBox) As String
        Try

            Dim strControlIndex As String

            ' Val of the last name character yields the row number; a non-digit gives 0, which is
            ' treated as row 1.
            strControlIndex = Val(UtilString.Right(cmbFeldName.Name, 1))
            If Val(strControlIndex) = 0 Then strControlIndex = "1"


            Dim strVergleich As String
            strVergleich = UtilString.NZ(cmbFeldName.Text)

            If UtilString.IsStringLeer(strVergleich) Then
                EvrovanMsgBox.Show("Bitte geben Sie ein gültiges Feld an")
                cmbFeldName.Focus()

                Return ""
            End If

            ' A missing comparison is only an error when the row is not in checkbox mode, because
            ' flag fields are compared through the checkbox.
            If UtilString.IsStringLeer(Me.grpSelektion.Controls("cmbVergleich" + strControlIndex).Text) AndAlso
                Not CType(Me.grpSelektion.Controls("chkMarkiert" + strControlIndex), CheckBox).Visible Then
                EvrovanMsgBox.Show("Bitte geben Sie einen gültigen Vergleich an")
                Me.grpSelektion.Controls("cmbVergleich" + strControlIndex).Focus()

                Return ""
            End If

            Dim cmbVergleich As ComboBox, chkMarkiert As CheckBox
            cmbVergleich = Me.grpSelektion.Controls("cmbVergleich" + strControlIndex)
            chkMarkiert = Me.grpSelektion.Controls("chkMarkiert" + strControlIndex)
            Dim strMarkiert As String = "0"

            ' Flag fields compare against 1 when the checkbox is checked and against 0 otherwise,
            ' e.g. "Gelöscht=1".
            If chkMarkiert.Visible Then
                If chkMarkiert.Checked Then strMarkiert = "1"
                strVergleich = strVergleich + "=" + strMarkiert
            Else
                ' Less-than, less-or-equal and the range's upper bound pass no lower-bound flag,
                ' so text values there get the trailing z from GetFeldWertFürVergleich; all other
                ' comparisons keep the text as typed.
                Select Case cmbVergleich.SelectedValue
                    Case ArtikelEingrenzFilterVergleichOption.Beinhaltet
                        strVergleich = strVergleich + " Like " +
                            GetFeldWertFürVergleich(Me.grpSelektion.Controls("txtVergleichMit" + strControlIndex).Text, cmbFeldName, True, True)
                    Case ArtikelEingrenzFilterVergleichOption.Gleich
                        strVergleich = strVergleich + "=" +
                            GetFeldWertFürVergleich(Me.grpSelektion.Controls("txtVergleichMit" + strControlIndex).Text, cmbFeldName, True)
                    Case ArtikelEingrenzFilterVergleichOption.GroeßerAls
                        strVergleich = strVergleich + ">" +
                            GetFeldWertFürVergleich(Me.grpSelektion.Controls("txtVergleichMit" + strControlIndex).Text, cmbFeldName, True)
                    Case ArtikelEingrenzFilterVergleichOption.GroeßerOderGleich
                        strVergleich = strVergleich + ">=" +
                            GetFeldWertFürVergleich(Me.grpSelektion.Controls("txtVergleichMit" + strControlIndex).Text, cmbFeldName, True)
                    Case ArtikelEingrenzFilterVergleichOption.KleinerAls
                        strVergleich = strVergleich + "<" +
                            GetFeldWertFürVergleich(Me.grpSelektion.Controls("txtVergleichMit" + strControlIndex).Text, cmbFeldName)
                    Case ArtikelEingrenzFilterVergleichOption.KleinerOderGleich
                        strVergleich = strVergleich + "<=" +
                            GetFeldWertFürVergleich(Me.grpSelektion.Controls("txtVergleichMit" + strControlIndex).Text, cmbFeldName)
                    ' Empty and not-empty replace the whole term with an isnull test of the field
                    ' against 0 or against an empty string.
                    Case ArtikelEingrenzFilterVergleichOption.Leer
                        If UtilArray.IsElementInArray(NumericFelder, cmbFeldName.Name) Then
                            strVergleich = " isnull(" + strVergleich + ",0)=0"
                        Else
                            strVergleich = " isnull(" + strVergleich + ",'')=''"
                        End If
                    Case ArtikelEingrenzFilterVergleichOption.NichtLeer
                        If UtilArray.IsElementInArray(NumericFelder, cmbFeldName.Name) Then
                            strVergleich = " isnull(" + strVergleich + ",0)<>0"
                        Else
                            strVergleich = " isnull(" + strVergleich + ",'')<>''"
                        End If
                    Case ArtikelEingrenzFilterVergleichOption.Nix
                        ' Do not query
                    Case ArtikelEingrenzFilterVergleichOption.Ungleich
                        strVergleich = strVergleich + "<>" +
                            GetFeldWertFürVergleich(Me.grpSelektion.Controls("txtVergleichMit" + strControlIndex).Text, cmbFeldName, True)
                    ' A range yields two conditions, e.g. field Text1 with from A and to C gives
                    ' Text1>='A' AND Text1 <='Cz'.
                    Case ArtikelEingrenzFilterVergleichOption.VonBis
                        strVergleich = strVergleich + ">=" +
                            GetFeldWertFürVergleich(Me.grpSelektion.Controls("txtVergleichVon" + strControlIndex).Text, cmbFeldName, True) +
                            " AND " + cmbFeldName.Text + " <=" +
                            GetFeldWertFürVergleich(Me.grpSelektion.Controls("txtVergleichBis" + strControlIndex).Text, cmbFeldName)
                End Select
            End If

            Return strVergleich

        Catch ex As Exception
            ' Any exception is shown in a message box and ends in an empty term, like a failed
            ' validation.
            MsgBox(ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Combines the two filter rows into a string that starts with " AND ", so it can be appended
    ''' after WHERE 1=1. An empty first term leaves the whole filter empty, and the second row is
    ''' then ignored.
    ''' </summary>
    Private Function FilterBasteln() As String
        Dim strFilter As String

        strFilter = GetVergleichString(Me.cmbFeld1)

        If Not UtilString.IsStringLeer(strFilter) Then
            strFilter = " AND " + strFilter
            ' The second row is only evaluated when the link combo says Und or Oder.
            Select Case Me.cmbVerknüpf2.SelectedValue
                Case ArtikelEingrenzFilterVerknüpfungOption.Nix
                    ' Leer => Keine 2. Selektion
                Case ArtikelEingrenzFilterVerknüpfungOption.Oder
                    strFilter = strFilter + " OR " + GetVergleichString(Me.cmbFeld2)
                Case ArtikelEingrenzFilterVerknüpfungOption.Und
                    strFilter = strFilter + " AND " + GetVergleichString(Me.cmbFeld2)
            End Select
        End If


        Return strFilter

    End Function

    ''' <summary>
    ''' Reads from syscolumns the names of the Artikel columns whose status is exactly 128;
    ''' ShowTabelle hides these and locks them in the grid.
    ''' </summary>
    Private Function GetAutowertColumns() As List(Of String)
        Dim lstStrings As New List(Of String)
        Dim data As DataTable = Artikel_SqlConnector.SqlConnector.GetData(
            "SELECT o.name AS TableName, c.name AS ColumName " &
            "FROM syscolumns c JOIN sysobjects o  ON c.id = o.id WHERE  c.status = 128 AND o.name='" & "Artikel" & "'")

        If data IsNot Nothing Then
            For Each dr As DataRow In data.Rows
                lstStrings.Add(UtilString.NZ(dr("ColumName")))
            Next
        End If

        Return lstStrings
    End Function

    ''' <summary>
    ''' Rebuilds the filter, loads up to m_MaxAnzahlSätze matching rows through an editable query
    ''' and binds them to the grid and navigator.
    ''' </summary>
    Private Sub ShowTabelle(Optional SqlFilter As String = "")
        Try
            ' The filter always comes from the current filter controls, replacing any value passed
            ' in.
            SqlFilter = FilterBasteln()

            Me.grdTabelle.Focus()
            ' DoEvents lets the focus change and wait cursor paint before the possibly long query
            ' blocks the UI thread.
            Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            Dim Cmd As SqlClient.SqlCommand = Artikel_SqlConnector.SqlConnector.CreateSqlCommand
            ' The timeout is in seconds, so a slow query may run for up to ten minutes.
            Cmd.CommandTimeout = 600
            m_strFelder = Evrovan_Felder
            Cmd.CommandText = "SELECT TOP " & m_MaxAnzahlSätze & " " + m_strFelder +
                "  FROM Artikel WHERE 1=1 " + SqlFilter
            ' The editable result is kept in m_SqlReTabelle so Speichern can later write the
            ' changed DataTable back.
            m_SqlReTabelle = Artikel_SqlConnector.SqlConnector.GetDataEdit(Cmd)
            Me.bsData.DataSource = m_SqlReTabelle.DataTable

            Me.grdTabelle.EditMode = DataGridViewEditMode.EditOnEnter
            Me.bNavData.BindingSource = Me.bsData
            Me.grdTabelle.DataSource = Me.bsData

            For Each lstName As String In GetAutowertColumns()
                ' A listed column that is not part of the selected field list throws here; the
                ' exception is swallowed and the loop goes on with the next column.
                Try
                    Me.grdTabelle.Columns(lstName).Visible = False
                    Me.grdTabelle.Columns(lstName).ReadOnly = True
                    Me.grdTabelle.Columns(lstName).DefaultCellStyle.BackColor = Color.LightGray
                Catch ex As Exception
                    Continue For
                End Try
            Next lstName

            ' These columns are locked; the date columns are instead filled by CellEndEdit.
            Me.grdTabelle.Columns("VKListe").ReadOnly = True
            Me.grdTabelle.Columns("AenderungsDatum").ReadOnly = True
            Me.grdTabelle.Columns("PreisAenderungsDatum").ReadOnly = True
            Me.grdTabelle.Columns("HKZ").ReadOnly = True
            Me.grdTabelle.Columns("BestellNr").ReadOnly = True


            ' Reaching the cap means more rows may exist, so the same filter is counted again for
            ' the label; e.g. with a cap of 10000 and 10000 rows shown, the label shows the full
            ' count.
            If m_MaxAnzahlSätze <= Me.grdTabelle.RowCount Then
                Me.LblGesamtCount.Text = "(" +
                CType(Artikel_SqlConnector.SqlConnector.GetOneValue(
                    "SELECT COUNT(*) FROM Artikel WHERE 1=1 " + SqlFilter), String) +
                " Sätze gesamt)"

                Me.LblGesamtCount.Visible = True
                Me.m_MaxAnzahlSätzeÜberschritten = True
            Else
                Me.LblGesamtCount.Visible = False
                Me.m_MaxAnzahlSätzeÜberschritten = False
            End If

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Any cell entering edit mode marks the form as edited, even if the value ends up unchanged.
    ''' </summary>
    Private Sub grdTabelle_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdTabelle.CellBeginEdit
        Debug.Print("grdTabelle_CellBeginEdit")
        Me.Edited = True
    End Sub

    ''' <summary>
    ''' Saves grid changes to the Artikel table. Returns EvrovanNo when no table has been loaded,
    ''' the user's non-Yes answer when the confirmation is declined, and EvrovanYes both after
    ''' saving and when nothing was edited.
    ''' </summary>
    Public Function Speichern(Meldung As Boolean) As EvrovanMsgBoxResult

        If m_SqlReTabelle Is Nothing Then Return EvrovanMsgBoxResult.EvrovanNo

        If Me.Edited Then
            If Meldung Then
                Dim result As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Änderungen an Tabelle Artikel speichern?", EvrovanMsgBoxStyle.ButtonYesNo, "Speichern", "Nicht speichern", "Frage")
                ' A declined or cancelled answer returns without saving and leaves Edited set, so
                ' the next call asks again.
                If Not result = EvrovanMsgBoxResult.EvrovanYes Then Return result
            End If
            ' Ending the edit on the grid and then on the binding source commits the cell still
            ' being edited into the DataTable before it is saved.
            Me.grdTabelle.EndEdit()
            Me.bsData.EndEdit()

            m_SqlReTabelle.DataTable = Me.bsData.DataSource
            m_SqlReTabelle.SaveChanges()
            Me.Edited = False
        End If

        Return EvrovanMsgBoxResult.EvrovanYes

    End Function

    Private Sub btnSpeichern_Click(sender As System.Object, e As System.EventArgs) Handles btnSpeichern.Click
        Speichern(True)
    End Sub


    Private Sub btnAnzeigen_Click(sender As System.Object, e As System.EventArgs) Handles btnAnzeigen.Click
        ShowTabelle()
    End Sub

    ''' <summary>
    ''' Handles an edited EkMulti cell; the price type that PreisArtErmitteln derives from Werks,
    ''' Netto and Brutto decides what follows. For Werks and Netto prices the multiplier is reset to
    ''' 1 in both modes.
    ''' </summary>
    Private Sub EKMultiÄndern(grid As EvrovanDataGridView, e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Mode 1 recalculates EK from the new multiplier: with EkMulti 0.6 and Brutto 100, EK
        ' becomes 60.
        If Me.grpOptionenPreis_EkMulti.GetSelectedValue() = 1 Then

            ' EK Multi wird geändert - als Referenz gilt VK = Brutto aus EK/EkMulti
            If PreisArtErmitteln(grid("Werks", e.RowIndex).Value, grid("Netto", e.RowIndex).Value,
                                 grid("Brutto", e.RowIndex).Value) = ArtikelPreisarten.Werks Then
                ' EK löschen, Anpassung Netto bei EK löschen ist korrekt
                grid("EkMulti", e.RowIndex).Value = 1
            ElseIf PreisArtErmitteln(grid("Werks", e.RowIndex).Value, grid("Netto", e.RowIndex).Value,
                                 grid("Brutto", e.RowIndex).Value) = ArtikelPreisarten.Netto Then
                ' EK-Werk mit Netto => Anpassung EK-Multi missachtet Werk=EK, Antw=nein
                grid("EkMulti", e.RowIndex).Value = 1
            ElseIf PreisArtErmitteln(grid("Werks", e.RowIndex).Value, grid("Netto", e.RowIndex).Value,
                                 grid("Brutto", e.RowIndex).Value) = ArtikelPreisarten.Brutto Then
                ' EK-Werk mit Brutto => Anpassung EK-Multi ergibt neuen EK wenn Antw=ja
                grid("Ek", e.RowIndex).Value = UtilDouble.NZ(grid("EkMulti", e.RowIndex).Value, 0) *
                    UtilDouble.NZ(grid("Brutto", e.RowIndex).Value, 0)
            End If
        Else
            ' Brutto wird angepasst - als Referenz gilt VK = Brutto aus EK/EkMulti
            If PreisArtErmitteln(grid("Werks", e.RowIndex).Value, grid("Netto", e.RowIndex).Value,
                                 grid("Brutto", e.RowIndex).Value) = ArtikelPreisarten.Werks Then
                ' EK gelöscht => Änderung Netto zeigt auf EK löschen
                grid("EkMulti", e.RowIndex).Value = 1
            ElseIf PreisArtErmitteln(grid("Werks", e.RowIndex).Value, grid("Netto", e.RowIndex).Value,
                                 grid("Brutto", e.RowIndex).Value) = ArtikelPreisarten.Netto Then
                ' EK-Werk mit Netto => AnpassungBrutto missachtet Werk=EK, Antw=nein
                grid("EkMulti", e.RowIndex).Value = 1
            ElseIf PreisArtErmitteln(grid("Werks", e.RowIndex).Value, grid("Netto", e.RowIndex).Value,
                                 grid("Brutto", e.RowIndex).Value) = ArtikelPreisarten.Brutto Then
                ' EK-Werk mit Brutto eingegeben
                grid("Brutto", e.RowIndex).Value = UtilDouble.NZ(grid("Brutto", e.RowIndex).Value, 0) /
                    UtilDouble.NZ(grid("EkMulti", e.RowIndex).Value, 0)
                ' Wir ändern in immer, weil der Multiplikator über den Brutto geändert wurde
                ' dieser muss, da änderbar, als Referenz verwendet werden
                Dim brutto As Double = grid("Brutto", e.RowIndex).Value
                ' Mode other than 1 divides Brutto by the multiplier and copies the result into
                ' VKListe: Brutto 60 with EkMulti 0.6 gives 100 for both.
                grid("VKListe", e.RowIndex).Value = brutto

            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles an edited EK cell. Mode 1 keeps the sale price and derives the multiplier, other
    ''' modes keep the multiplier and derive a new sale price.
    ''' </summary>
    Private Sub EKÄndern(grid As EvrovanDataGridView, e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim ekUpdate As Double

        ' EK geändert Brutto = EK/EKMulti
        ekUpdate = UtilDouble.NZ(grid(e.ColumnIndex, e.RowIndex).Value, 0)
        ' E.g. EK 60 with Brutto 100 gives EkMulti 0.6; an empty Brutto resets the multiplier to
        ' 1.
        If Me.grpOptionenPreis_EK.GetSelectedValue() = 1 Then
            If Not (UtilDouble.NumLeer(grid("Brutto", e.RowIndex).Value)) Then
                grid("EkMulti", e.RowIndex).Value = UtilDouble.NZ(ekUpdate, 0) /
                                            UtilDouble.NZ(grid("Brutto", e.RowIndex).Value, 0)
            Else
                grid("EkMulti", e.RowIndex).Value = 1

            End If
        Else
            Dim target As Double

            ' Target sale price EK / EkMulti, e.g. 60 / 0.6 = 100; it is written into whichever of
            ' Werks, Netto or Brutto the price type names.
            target = UtilDouble.NZ(UtilDouble.NZ(ekUpdate, 0) / UtilDouble.NZ(grid("EkMulti", e.RowIndex).Value, 0))
            If PreisArtErmitteln(grid("Werks", e.RowIndex).Value, grid("Netto", e.RowIndex).Value,
                                 grid("Brutto", e.RowIndex).Value) = ArtikelPreisarten.Werks Then
                grid("Werks", e.RowIndex).Value = target
            ElseIf PreisArtErmitteln(grid("Werks", e.RowIndex).Value, grid("Netto", e.RowIndex).Value,
                                 grid("Brutto", e.RowIndex).Value) = ArtikelPreisarten.Netto Then
                grid("Netto", e.RowIndex).Value = target
            ElseIf PreisArtErmitteln(grid("Werks", e.RowIndex).Value, grid("Netto", e.RowIndex).Value,
                                 grid("Brutto", e.RowIndex).Value) = ArtikelPreisarten.Brutto Then
                ' When VkListeFest is set, Brutto is kept and the multiplier is derived from it
                ' instead, falling back to 1 for an empty Brutto.
                If Not UtilBool.NZ(grid("VkListeFest", e.RowIndex).Value) Then
                    grid("Brutto", e.RowIndex).Value = target
                Else
                    If Not (UtilDouble.NumLeer(grid("Brutto", e.RowIndex).Value)) Then
                        grid("EkMulti", e.RowIndex).Value = UtilDouble.NZ(ekUpdate, 0) /
                                            UtilDouble.NZ(grid("Brutto", e.RowIndex).Value, 0)
                    Else
                        grid("EkMulti", e.RowIndex).Value = 1
                    End If
                End If
            End If
            ' VKListe follows the target price unless VkListeFest is set, whichever price type
            ' applied.
            If Not (UtilBool.NZ(grid("VkListeFest", e.RowIndex).Value)) Then grid("VKListe", e.RowIndex).Value = target

        End If
    End Sub

    ''' <summary>
    ''' Runs after each finished cell edit. It stamps AenderungsDatum and, for price columns,
    ''' recalculates the dependent prices and stamps PreisAenderungsDatum. Values set in code here
    ''' do not raise CellEndEdit again, so the cascade runs once per edit.
    ''' </summary>
    Private Sub grdTabelle_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles grdTabelle.CellEndEdit

        Dim grdTabelle As EvrovanDataGridView
        grdTabelle = TryCast(sender, EvrovanDataGridView)

        ' The change date is set on every finished edit, whatever the column.
        grdTabelle("AenderungsDatum", e.RowIndex).Value = Now()
        Select Case grdTabelle.Columns(e.ColumnIndex).Name
            Case "EK"
                EKÄndern(grdTabelle, e)
                grdTabelle("PreisAenderungsDatum", e.RowIndex).Value = Now()
            Case "Netto"
                ' A Netto edit makes EK equal to Netto with a multiplier of 1.
                grdTabelle("EkMulti", e.RowIndex).Value = 1
                grdTabelle("Ek", e.RowIndex).Value = grdTabelle("Netto", e.RowIndex).Value
                grdTabelle("PreisAenderungsDatum", e.RowIndex).Value = Now()
            Case "Werks"
                ' With the VK option at 1 the multiplier follows the new price, e.g. Ek 50 and
                ' Werks 100 give EkMulti 0.5; otherwise VKListe becomes EkMulti times Werks.
                If Me.grpOptionenPreis_VK.GetSelectedValue() = 1 Then
                    grdTabelle("EkMulti", e.RowIndex).Value =
                        UtilDouble.NZ(grdTabelle("Ek", e.RowIndex).Value, 0) /
                        UtilDouble.NZ(grdTabelle("Werks", e.RowIndex).Value, 0)
                Else
                    grdTabelle("Vkliste", e.RowIndex).Value =
                        UtilDouble.NZ(grdTabelle("EkMulti", e.RowIndex).Value, 0) *
                        UtilDouble.NZ(grdTabelle("Werks", e.RowIndex).Value, 0)
                End If
                grdTabelle("PreisAenderungsDatum", e.RowIndex).Value = Now()
            Case "EkMulti"
                EKMultiÄndern(grdTabelle, e)
                grdTabelle("PreisAenderungsDatum", e.RowIndex).Value = Now()
            Case "VKListe"
                ' Brutto is kept equal to VKListe before the multiplier or EK is derived from it.
                grdTabelle("Brutto", e.RowIndex).Value = UtilDouble.NZ(grdTabelle("VKListe", e.RowIndex).Value, 0)
                If Me.grpOptionenPreis_VK.GetSelectedValue() = 1 Then
                    grdTabelle("EkMulti", e.RowIndex).Value =
                        UtilDouble.NZ(grdTabelle("Ek", e.RowIndex).Value, 0) /
                        UtilDouble.NZ(grdTabelle("VKListe", e.RowIndex).Value, 0)
                Else
                    ' E.g. EkMulti 0.6 and VKListe 100 give EK 60.
                    grdTabelle("EK", e.RowIndex).Value = UtilDouble.NZ(grdTabelle("EkMulti", e.RowIndex).Value, 0) *
                        UtilDouble.NZ(grdTabelle("VKliste", e.RowIndex).Value, 0)
                End If
                grdTabelle("PreisAenderungsDatum", e.RowIndex).Value = Now()
            Case "Brutto"
                ' Same choice as for Werks, with Brutto as the reference price: mode 1 derives
                ' EkMulti from Ek and Brutto, otherwise VKListe becomes EkMulti times Brutto.
                If Me.grpOptionenPreis_VK.GetSelectedValue() = 1 Then
                    grdTabelle("EkMulti", e.RowIndex).Value =
                        UtilDouble.NZ(grdTabelle("Ek", e.RowIndex).Value, 0) /
                        UtilDouble.NZ(grdTabelle("Brutto", e.RowIndex).Value, 0)
                Else
                    grdTabelle("Vkliste", e.RowIndex).Value =
                        UtilDouble.NZ(grdTabelle("EkMulti", e.RowIndex).Value, 0) *
                        UtilDouble.NZ(grdTabelle("Brutto", e.RowIndex).Value, 0)
                End If
                grdTabelle("PreisAenderungsDatum", e.RowIndex).Value = Now()
        End Select
    End Sub

End Class
