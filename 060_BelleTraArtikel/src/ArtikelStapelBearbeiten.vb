' Lets the user bulk-edit rows of the Artikel table in a grid, filtered by up to two conditions
' built from field, operator and value controls. The conditions can be joined by Und or Oder.
' LoadFormular fills the field, link and operator combos and reads the row limit; it runs on Load
' and again from SetAnsicht. btnAnzeigen calls ShowTabelle, which builds the WHERE clause through
' FilterBasteln, GetVergleichString and GetFeldWertFürVergleich, then binds an editable result to
' the grid. Cell edits raise the Edited flag, and Speichern writes the pending changes back
' through the same result object. Handlers pair controls by the trailing digit 1 or 2 in their
' names and keep them enabled or visible to match.
Imports BelleTra.Artikel.Allgemein
Imports Quatero.Basis
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms

Public Class ArtikelStapelBearbeiten
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikelStapelFOrm
#Region "Membervariablen"
    ''' <summary>
    ''' Editable query result from the last ShowTabelle; Speichern reads it and returns EvrovanNo
    ''' while it is still Nothing.
    ''' </summary>
    Private m_SqlReTabelle As Quatero.Basis.Datenbank.SqlConnectResult

    Private m_ArtikelStapelOption As ArtikelStapelOption

    ''' <summary>
    ''' The 1000 only holds until LoadFormular replaces it with the stored setting, which defaults
    ''' to 10000.
    ''' </summary>
    Private m_MaxAnzahlSätze As Integer = 1000 'vorläufige Testbegrenzung
    ''' <summary>
    ''' Set by ShowTabelle when the grid holds as many rows as the TOP limit allows, so more rows
    ''' may match the filter.
    ''' </summary>
    Private m_MaxAnzahlSätzeÜberschritten As Boolean = False

    Private m_strFelder As String
#End Region
    Private Const Evrovan_Felder As String = ""

    ''' <summary>
    ''' Column list for the SELECT in ShowTabelle; several columns are renamed by aliases, and names
    ''' with spaces are bracketed.
    ''' </summary>
    Private Const BelleTra_Felder As String = "ISBN, Matchcode, Matchcode_blockieren, Untertitel, Autor, Bezeichnung, Verlag_Org as Verlag, Verlag as Zusammenschluss, VerlagZusammenschlussBezeichnung as Auslieferung, Verlag_Blockieren, WarGrIndex, Warengruppe, Artikel_Deaktiv, Auflage, Reihe, Einband, BandNr, LagerFach, [MIN Bestand],[MAX Bestand],[Opt Bestand], VK, Vk_blockieren, Preisbindung,AutoBestBestand,KasseAnz,BratavanRegal,AnzahlungsArtikel,ArtikelIdent"

    ''' <summary>
    ''' Fields listed here get numeric values without quotes and are tested against 0 for Leer and
    ''' NichtLeer; all other fields not in DateFelder are treated as text.
    ''' </summary>
    Private NumericFelder As String() = {"EK", "Letzter EK", "Austausch EK", "Verkauft", "MIN Bestand", "Max Bestand", "Opt Bestand", "VK", "Bestand", "GesZugang", "GesAbgang", "Lieferzeit", "VerpackEinh", "Gewicht",
                          "Höhe", "Breite", "Tiefe", "VK_Empfohlen", "VK_EUR", "AlterPreis"}
    ''' <summary>
    ''' Fields listed here get their value parsed as a date, formatted for SQL and quoted.
    ''' </summary>
    Private DateFelder As String() = {"LetztEKDatum", "LetztVKDatum", "LastUpdate", "Artikel_AutoBest"}

    Private Sub RefreshFilterFelderEnabledStatus()
        SetFeldControlsEnableStatus(cmbVerknüpf2)
        SetVerknüpfControlsEnableStatus(cmbVergleich1)
        SetVergleichControlsEnableStatus(cmbFeld1)
        SetVergleichControlsEnableStatus(cmbFeld2)
        SetFeldControlsEnableStatus(cmbVerknüpf2)
        SetVergleichControlsEnableStatus(cmbFeld1)
        SetVergleichControlsEnableStatus(cmbFeld2)
        SetVerknüpfControlsEnableStatus(cmbVergleich1)
        SetVerknüpfControlsEnableStatus(cmbVergleich2)
        SetMarkiertControlsVisibleStatus(cmbFeld1)
        SetMarkiertControlsVisibleStatus(cmbFeld2)
    End Sub

    ''' <summary>
    ''' Enables cmbFeld&lt;n&gt; only when the given link combo is enabled and a real link is
    ''' chosen. A null SelectedValue counts as -1, the "--" entry.
    ''' </summary>
    Private Sub SetFeldControlsEnableStatus(cmb As System.Windows.Forms.ComboBox)
        ' Relies on implicit conversion: the last character of a name such as cmbVerknüpf2 becomes
        ' the integer 2, which selects the partner controls.
        Dim nCmbNummer As Integer = UtilString.Right(cmb.Name, 1)
        If Not cmb.Enabled OrElse UtilInt.NZ(cmb.SelectedValue, -1) = -1 Then
            grpSelektion.Controls("cmbFeld" & nCmbNummer).Enabled = False
        Else
            grpSelektion.Controls("cmbFeld" & nCmbNummer).Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Makes the link combo of the next row follow the enabled state of this row's operator combo;
    ''' row 2 has no successor, so it returns at once.
    ''' </summary>
    Private Sub SetVerknüpfControlsEnableStatus(cmb As System.Windows.Forms.ComboBox)
        Dim nCmbNummer As Integer = UtilString.Right(cmb.Name, 1)
        If nCmbNummer = 2 Then Exit Sub
        'Nachfolgecombo
        grpSelektion.Controls("cmbVerknüpf" & nCmbNummer + 1).Enabled = cmb.Enabled
    End Sub

    ''' <summary>
    ''' Enables the operator combo and all value inputs of a row only when its field combo shows a
    ''' non-empty field name, such as the blank first entry of LoadFeldCombo being deselected.
    ''' </summary>
    Private Sub SetVergleichControlsEnableStatus(cmb As System.Windows.Forms.ComboBox)
        Dim nCmbNummer As Integer = UtilString.Right(cmb.Name, 1)
        Dim blnEnabled As Boolean = False
        If UtilString.IsStringLeer(cmb.Text) Then
            blnEnabled = False
        Else
            blnEnabled = True
        End If
        'cmb vergleich 
        grpSelektion.Controls("cmbVergleich" & nCmbNummer).Enabled = blnEnabled

        'txt vergleich Von, Bis usw
        grpSelektion.Controls("txtVergleichVon" & nCmbNummer).Enabled = blnEnabled
        grpSelektion.Controls("txtVergleichBis" & nCmbNummer).Enabled = blnEnabled
        grpSelektion.Controls("lblVergleichStrich" & nCmbNummer).Enabled = blnEnabled
        grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Enabled = blnEnabled

    End Sub

    ''' <summary>
    ''' Shows the value inputs that fit the chosen operator: two boxes with a dash for VonBis,
    ''' nothing for Leer and NichtLeer, and the single txtVergleichMit box otherwise. The Nothing
    ''' check covers callers that pass the result of a Controls lookup.
    ''' </summary>
    Private Sub SetSpezVonBisComboVisible(vergleichCombo As System.Windows.Forms.ComboBox)
        If vergleichCombo IsNot Nothing Then
            Dim nCmbNummer As Integer = UtilString.Right(vergleichCombo.Name, 1)
            Select Case vergleichCombo.SelectedValue
                Case ArtikelEingrenzFilterVergleichOption.VonBis
                    grpSelektion.Controls("txtVergleichVon" & nCmbNummer).Visible = True
                    grpSelektion.Controls("txtVergleichBis" & nCmbNummer).Visible = True
                    grpSelektion.Controls("lblVergleichStrich" & nCmbNummer).Visible = True
                    grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Visible = False
                Case ArtikelEingrenzFilterVergleichOption.Leer, ArtikelEingrenzFilterVergleichOption.NichtLeer
                    grpSelektion.Controls("txtVergleichVon" & nCmbNummer).Visible = False
                    grpSelektion.Controls("txtVergleichBis" & nCmbNummer).Visible = False
                    grpSelektion.Controls("lblVergleichStrich" & nCmbNummer).Visible = False
                    grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Visible = False
                Case Else
                    grpSelektion.Controls("txtVergleichVon" & nCmbNummer).Visible = False
                    grpSelektion.Controls("txtVergleichBis" & nCmbNummer).Visible = False
                    grpSelektion.Controls("lblVergleichStrich" & nCmbNummer).Visible = False
                    grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Visible = True
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Fields in the list below are yes/no flags, so the row shows the chkMarkiert checkbox and
    ''' hides the operator combo and every value box. Any other field hides the checkbox and shows
    ''' the operator combo. Its value boxes are then set by SetSpezVonBisComboVisible.
    ''' </summary>
    Private Sub SetMarkiertControlsVisibleStatus(cmb As System.Windows.Forms.ComboBox)
        Dim nCmbNummer As Integer = UtilString.Right(cmb.Name, 1)
        Dim blnMarkiertCheckboxVisible As Boolean = False
        Dim blnVonBisVisible As Boolean = False


        ' Select Case True runs the first Case whose expression is True, here the test whether the
        ' field name is one of the flag columns.
        Select Case True
            Case (cmb.Text = "Bestellen" OrElse
                     cmb.Text = "EindeutigeZuweisung" OrElse
                     cmb.Text = "Lohn" OrElse
                     cmb.Text = "Verlag_blockieren" OrElse
                     cmb.Text = "Warengruppe_blockieren" OrElse
                     cmb.Text = "Matchcode_blockieren" OrElse
                     cmb.Text = "Preisbindung" OrElse
                     cmb.Text = "SkontoFähig" OrElse
                     cmb.Text = "Verleihartikel" OrElse
                     cmb.Text = "Artikel_Deaktiv" OrElse
                     cmb.Text = "Artikel_blockieren" OrElse
                     cmb.Text = "VK_blockieren" OrElse
                     cmb.Text = "KasseAnz" OrElse
                     cmb.Text = "AutoBestBestand" OrElse
                     cmb.Text = "Rabattierbar" OrElse
                     cmb.Text = "BratavanRegal" OrElse
                     cmb.Text = "BundleBlockieren" OrElse
                     cmb.Text = "PushArtikel" OrElse
                     cmb.Text = "AnzahlungsArtikel") OrElse cmb.Text = "isEbook"
                grpSelektion.Controls("chkMarkiert" & nCmbNummer).Visible = True
                grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Visible = blnMarkiertCheckboxVisible

                grpSelektion.Controls("txtVergleichVon" & nCmbNummer).Visible = blnVonBisVisible
                grpSelektion.Controls("txtVergleichBis" & nCmbNummer).Visible = blnVonBisVisible
                grpSelektion.Controls("lblVergleichStrich" & nCmbNummer).Visible = blnVonBisVisible
                blnMarkiertCheckboxVisible = False
            Case Else
                grpSelektion.Controls("chkMarkiert" & nCmbNummer).Visible = False
                SetSpezVonBisComboVisible(grpSelektion.Controls("cmbVergleich" & nCmbNummer))
                blnMarkiertCheckboxVisible = True

        End Select

        ' Holds False after the flag branch and True after the other branch, so the operator combo
        ' is hidden exactly when the checkbox is shown.
        grpSelektion.Controls("cmbVergleich" & nCmbNummer).Visible = blnMarkiertCheckboxVisible

    End Sub

    ''' <summary>
    ''' Any committed choice in these combos can change which later controls are usable, so the
    ''' whole rule set is run again.
    ''' </summary>
    Private Sub cmbFilter_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbVergleich2.SelectionChangeCommitted, cmbFeld2.SelectionChangeCommitted, cmbFeld1.SelectionChangeCommitted, cmbVerknüpf2.SelectionChangeCommitted, cmbVergleich1.SelectionChangeCommitted
        RefreshFilterFelderEnabledStatus()
    End Sub


    ''' <summary>
    ''' cmbVergleich1 and cmbVergleich2 also trigger the handler above, so a changed operator both
    ''' refreshes the enabled states and swaps the value inputs.
    ''' </summary>
    Private Sub cmbVergleich_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbVergleich1.SelectionChangeCommitted, cmbVergleich2.SelectionChangeCommitted
        SetSpezVonBisComboVisible(sender)
    End Sub

    ''' <summary>
    ''' Stores the option and rebuilds the combos and the row limit; setting the ArtikelStapelOption
    ''' property does not reload.
    ''' </summary>
    Public Sub SetAnsicht(nArtikelStapelOption As ArtikelStapelOption) Implements IArtikelStapelFOrm.SetAnsicht
        m_ArtikelStapelOption = nArtikelStapelOption
        LoadFormular()
    End Sub

    Private Sub LoadVerknüpfCombo(cmb As System.Windows.Forms.ComboBox)
        ' The string lists value and display pairs: -1 is "--" (no second row), 0 is Und and 1 is
        ' Oder.
        cmb.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("-1;--;0;Und;1;Oder")
        cmb.DisplayMember = "Display"
        cmb.ValueMember = "Value"
    End Sub

    Private Sub LoadVergleichCombo(cmb As System.Windows.Forms.ComboBox)
        ' Pairs of operator value and display text; -1 is a blank entry, and the values are not in
        ' display order.
        cmb.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable(
            "-1; ;0;gleich;9;startet mit;10;endet mit;11;beinhaltet;1;ungleich;2;kleiner als;3;größer als;4;kleiner oder gleich;5;" &
            "größer oder gleich;6;von... bis...;7;leer;8;nicht leer")
        cmb.DisplayMember = "Display"
        cmb.ValueMember = "Value"
    End Sub

    Private Sub LoadFeldCombo(cmb As System.Windows.Forms.ComboBox)
        ' Lists the Artikel column names from INFORMATION_SCHEMA, except three excluded columns.
        ' The UNION ALL adds a blank first row, so a row can be left without a field.
        cmb.DataSource = ArtikelConnect.SqlConnector.GetData("Select '' As Feldname UNION ALL SELECT COLUMN_NAME As Feldname " &
                                            " FROM INFORMATION_SCHEMA.COLUMNS " &
                                            " WHERE TABLE_NAME='Artikel' AND COLUMN_NAME<>'Zeitmarke' AND COLUMN_NAME<>'Aktiv' AND COLUMN_NAME<>'VerlagzusammenschlussBezeichnung' ", False)
        cmb.DisplayMember = "Feldname"
        cmb.ValueMember = "Feldname"
        cmb.DropDownHeight = 250
    End Sub

    Private Sub LoadFormular()
        LoadFeldCombo(cmbFeld1)
        LoadFeldCombo(cmbFeld2)

        LoadVerknüpfCombo(cmbVerknüpf2)

        LoadVergleichCombo(cmbVergleich1)
        LoadVergleichCombo(cmbVergleich2)

        ' Reads the row limit from the stored settings under this key, falling back to 10000.
        m_MaxAnzahlSätze = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("Artikel_StapelBearb_MaxAnzahlSätze", 10000)
    End Sub

    Private Sub btnZuweisen_Click(sender As Object, e As EventArgs)
        Try
            Cursor = Cursors.WaitCursor
        Catch ex As Exception
            Throw ex
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ArtikelStapelBearbeiten_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFormular()
    End Sub

    Public Property ArtikelStapelOption() As ArtikelStapelOption Implements IArtikelStapelFOrm.ArtikelStapelOption
        Get
            Return m_ArtikelStapelOption
        End Get
        Set(ByVal value As ArtikelStapelOption)
            m_ArtikelStapelOption = value
        End Set
    End Property

    ''' <summary>
    ''' Turns the typed value into a SQL literal matched to the field type. Invalid numbers become 0
    ''' and invalid dates become 01.01.1900, each after a message box. Text has single quotes
    ''' doubled and gets LIKE wildcards from TextVergleichOption when IstVonFeld is True. Example:
    ''' O'Neil with Beinhaltet gives '%O''Neil%'.
    ''' </summary>
    Private Function GetFeldWertFürVergleich(strText As String, cmbFeldName As System.Windows.Forms.ComboBox,
                                             Optional ByVal IstVonFeld As Boolean = False,
                                             Optional ByVal TextVergleichOption As ArtikelEingrenzFilterVergleichOption = ArtikelEingrenzFilterVergleichOption.Gleich) As String

        Select Case True
            Case UtilArray.IsElementInArray(NumericFelder, cmbFeldName.Text)
                If Not IsNumeric(strText) Then
                    MsgBox("Es handelt sich hier nicht um einen Zahlenwert, bitte korrigieren Sie die Eingabe")
                    strText = "0"
                End If
                Return strText
            Case UtilArray.IsElementInArray(DateFelder, cmbFeldName.Text)
                If Not IsDate(strText) Then
                    MsgBox("Es handelt sich hier nicht um einen Datumswert, bitte korrigieren Sie die Eingabe")
                    strText = "01.01.1900"
                End If
                Return "'" & UtilDate.DateToSQLFormat(CDate(strText)) & "'"
            Case Else
                strText = Replace(strText, "'", "''")
                If IstVonFeld Then
                    Select Case TextVergleichOption
                        Case ArtikelEingrenzFilterVergleichOption.BeginntMit
                            Return "'" & strText & "%'"
                        Case ArtikelEingrenzFilterVergleichOption.EndetMit
                            Return "'%" & strText & "'"
                        Case ArtikelEingrenzFilterVergleichOption.Beinhaltet
                            Return "'%" & strText & "%'"
                        Case Else
                            Return "'" & strText & "'"
                    End Select
                Else
                    ' For text upper bounds (KleinerAls, KleinerOderGleich and the Bis value), a z
                    ' is added inside the quotes. Müller becomes 'Müllerz'.
                    Return "'" & strText & "z'"
                End If
        End Select

    End Function

    ''' <summary>
    ''' Builds one condition for the row that matches the field combo's trailing digit. It returns
    ''' an empty string when the field is missing, when no operator is chosen for a non-flag field,
    ''' or on any exception. Flag fields yield Field=1 or Field=0 from the checkbox.
    ''' </summary>
    Private Function GetVergleichString(cmbFeldName As System.Windows.Forms.ComboBox) As String

        Try

            ' Val of a non-digit last character gives 0, so the lookup falls back to row 1.
            Dim nCmbNummer As String = Val(UtilString.Right(cmbFeldName.Name, 1))
            If Val(nCmbNummer) = 0 Then nCmbNummer = 1
            Dim strReturn As String = UtilString.NZ(cmbFeldName.Text)

            If UtilString.IsStringLeer(strReturn) Then
                EvrovanMsgBox.Show("Bitte geben Sie ein gültiges Feld an")
                cmbFeldName.Focus()
                Return ""
            End If

            If UtilString.IsStringLeer(grpSelektion.Controls("cmbVergleich" & nCmbNummer).Text) AndAlso Not grpSelektion.Controls("chkMarkiert" & nCmbNummer).Visible Then
                EvrovanMsgBox.Show("Bitte geben Sie einen gültigen Vergleich an")
                grpSelektion.Controls("cmbVergleich" & nCmbNummer).Focus()
                Return ""
            End If

            Dim cmbVergleich As System.Windows.Forms.ComboBox = grpSelektion.Controls("cmbVergleich" & nCmbNummer)
            Dim chkMarkiert As System.Windows.Forms.CheckBox = grpSelektion.Controls("chkMarkiert" & nCmbNummer)
            Dim intMarkiert As String = "0"
            If chkMarkiert.Visible Then
                If chkMarkiert.Checked Then
                    intMarkiert = "1"
                End If
                strReturn = strReturn & "=" & intMarkiert
            Else
                'Standardvergleichswerte 
                Select Case cmbVergleich.SelectedValue
                    Case ArtikelEingrenzFilterVergleichOption.Gleich
                        strReturn = strReturn & "=" & GetFeldWertFürVergleich(grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Text, cmbFeldName, True, ArtikelEingrenzFilterVergleichOption.Gleich)
                    Case ArtikelEingrenzFilterVergleichOption.BeginntMit
                        strReturn = strReturn & " LIKE " & GetFeldWertFürVergleich(grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Text, cmbFeldName, True, ArtikelEingrenzFilterVergleichOption.BeginntMit)
                    Case ArtikelEingrenzFilterVergleichOption.EndetMit
                        strReturn = strReturn & " LIKE " & GetFeldWertFürVergleich(grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Text, cmbFeldName, True, ArtikelEingrenzFilterVergleichOption.EndetMit)
                    Case ArtikelEingrenzFilterVergleichOption.Beinhaltet
                        strReturn = strReturn & " LIKE " & GetFeldWertFürVergleich(grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Text, cmbFeldName, True, ArtikelEingrenzFilterVergleichOption.Beinhaltet)
                    Case ArtikelEingrenzFilterVergleichOption.GroeßerAls
                        strReturn = strReturn & ">" & GetFeldWertFürVergleich(grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Text, cmbFeldName, True, ArtikelEingrenzFilterVergleichOption.Gleich)
                    Case ArtikelEingrenzFilterVergleichOption.GroeßerOderGleich
                        strReturn = strReturn & ">=" & GetFeldWertFürVergleich(grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Text, cmbFeldName, True, ArtikelEingrenzFilterVergleichOption.Gleich)
                    Case ArtikelEingrenzFilterVergleichOption.KleinerAls
                        strReturn = strReturn & "<" & GetFeldWertFürVergleich(grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Text, cmbFeldName, False, ArtikelEingrenzFilterVergleichOption.Gleich)
                    Case ArtikelEingrenzFilterVergleichOption.KleinerOderGleich
                        strReturn = strReturn & "<=" & GetFeldWertFürVergleich(grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Text, cmbFeldName, False, ArtikelEingrenzFilterVergleichOption.Gleich)
                    Case ArtikelEingrenzFilterVergleichOption.Leer
                        ' For numeric fields, NULL and 0 both count as empty; for text, NULL and
                        ' '' both count as empty.
                        If UtilArray.IsElementInArray(NumericFelder, cmbFeldName.Text) Then
                            strReturn = " isnull(" & strReturn & ",0)=0"
                        Else
                            strReturn = " isnull(" & strReturn & ",'')=''"
                        End If
                    Case ArtikelEingrenzFilterVergleichOption.NichtLeer
                        If UtilArray.IsElementInArray(NumericFelder, cmbFeldName.Text) Then
                            strReturn = " isnull(" & strReturn & ",0)<>0"
                        Else
                            strReturn = " isnull(" & strReturn & ",'')<>''"
                        End If
                    ' With Nix, only the bare field name is returned.
                    Case ArtikelEingrenzFilterVergleichOption.Nix
                    Case ArtikelEingrenzFilterVergleichOption.Ungleich
                        strReturn = strReturn & "<>" & GetFeldWertFürVergleich(grpSelektion.Controls("txtVergleichMit" & nCmbNummer).Text, cmbFeldName, True, ArtikelEingrenzFilterVergleichOption.Gleich)
                    Case ArtikelEingrenzFilterVergleichOption.VonBis
                        strReturn = strReturn & ">=" & GetFeldWertFürVergleich(grpSelektion.Controls("txtVergleichVon" & nCmbNummer).Text, cmbFeldName, True, ArtikelEingrenzFilterVergleichOption.Gleich) &
                                    " AND " & cmbFeldName.Text & " <=" & GetFeldWertFürVergleich(grpSelektion.Controls("txtVergleichBis" & nCmbNummer).Text, cmbFeldName)
                End Select
            End If

            Return strReturn
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Joins the two row conditions into a suffix for "WHERE 1=1". An empty first condition yields
    ''' an empty string, so no filter is applied. Because 1=1 is always true, " AND a OR b"
    ''' evaluates as a OR b. A link value that matches no case returns row 1 alone.
    ''' </summary>
    Private Function FilterBasteln() As String
        Dim strReturn As String
        strReturn = GetVergleichString(cmbFeld1)
        If UtilString.IsStringLeer(strReturn) Then
            Return strReturn
        Else
            strReturn = " AND " & strReturn
            Select Case cmbVerknüpf2.SelectedValue
                Case ArtikelEingrenzFilterVerknüpfungOption.Nix
                    Return strReturn
                Case ArtikelEingrenzFilterVerknüpfungOption.Oder
                    Return strReturn & " OR " & GetVergleichString(cmbFeld2)
                Case ArtikelEingrenzFilterVerknüpfungOption.Und
                    Return strReturn & " AND " & GetVergleichString(cmbFeld2)
            End Select
        End If
        Return strReturn
    End Function

    ''' <summary>
    ''' Returns the Artikel columns whose syscolumns status is exactly 128, the value SQL Server's
    ''' legacy catalog uses to mark identity columns; a missing result yields an empty list.
    ''' </summary>
    Private Function GetAutowertColumns() As List(Of String)
        Dim lstReturn As New List(Of String)
        Dim dtView As DataTable = ArtikelConnect.SqlConnector.GetData("SELECT o.name AS TableName, c.name AS ColumName " &
                     "FROM syscolumns c " &
                     "JOIN sysobjects o  " &
                     "ON c.id = o.id " &
                     "WHERE  c.status = 128 " &
                     "AND o.name='Artikel'", False)
        If Not dtView Is Nothing Then
            For Each drw As DataRow In dtView.Rows
                lstReturn.Add(UtilString.NZ(drw("ColumName")))
            Next
        End If
        Return lstReturn
    End Function

    ''' <summary>
    ''' The filter is always rebuilt from the form controls, replacing the passed argument. DoEvents
    ''' lets the focus change and wait cursor appear before the query, which may run up to 600
    ''' seconds.
    ''' </summary>
    Private Sub ShowTabelle(Optional SqlFilter As String = "")
        Try
            SqlFilter = FilterBasteln()

            grdTabelle.Focus()
            Application.DoEvents()
            Cursor = Cursors.WaitCursor
            Application.DoEvents()
            Dim ocmd As SqlClient.SqlCommand = ArtikelConnect.SqlConnector.CreateSqlCommand
            ocmd.CommandTimeout = 600

            m_strFelder = BelleTra_Felder
            ' TOP caps the rows loaded into the grid at the configured limit.
            ocmd.CommandText = "SELECT TOP " & m_MaxAnzahlSätze & " " & m_strFelder & "  FROM Artikel WHERE 1=1 " & SqlFilter
            m_SqlReTabelle = ArtikelConnect.SqlConnector.GetDataEdit(ocmd)
            bsData.DataSource = m_SqlReTabelle.DataTable
            grdTabelle.EditMode = DataGridViewEditMode.EditOnEnter
            bNavData.BindingSource = bsData
            grdTabelle.DataSource = bsData
            ' Identity columns are hidden, made read-only and greyed. The Try skips any such
            ' column that is not in the selected list and so has no grid column.
            For Each strCol As String In GetAutowertColumns()
                Try
                    grdTabelle.Columns(strCol).Visible = False
                    grdTabelle.Columns(strCol).ReadOnly = True
                    grdTabelle.Columns(strCol).DefaultCellStyle.BackColor = Color.LightGray

                Catch ex As Exception
                    'Ignore
                End Try
            Next

            grdTabelle.Columns("ISBN").ReadOnly = True

            ' When the grid reached the limit, a separate COUNT(*) with the same filter shows the
            ' true total. Example: limit 10000 and 10000 rows shown gives "(23456 Sätze gesamt)"
            ' when 23456 rows match.
            If Not m_MaxAnzahlSätze > grdTabelle.RowCount Then
                LblGesamtCount.Text = "(" & ArtikelConnect.SqlConnector.GetOneValue("SELECT COUNT(*) FROM Artikel WHERE 1=1 " & SqlFilter, False) & " Sätze gesamt)"
                LblGesamtCount.Visible = True
                m_MaxAnzahlSätzeÜberschritten = True
            Else
                LblGesamtCount.Visible = False
                m_MaxAnzahlSätzeÜberschritten = False
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Becomes True as soon as a cell enters edit mode, even if no value changes; Speichern clears
    ''' it after a save.
    ''' </summary>
    Public Property Edited As Boolean = False

    Private Sub grdTabelle_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdTabelle.CellBeginEdit
        Debug.Print("grdTabelle_CellBeginEdit")
        Edited = True
    End Sub

    ''' <summary>
    ''' Returns EvrovanNo when nothing was loaded. It returns EvrovanYes without saving when nothing
    ''' was edited. With Meldung, any answer other than Yes is returned unchanged, and Edited stays
    ''' True.
    ''' </summary>
    Public Function Speichern(Meldung As Boolean) As EvrovanMsgBoxResult
        If m_SqlReTabelle Is Nothing Then Return EvrovanMsgBoxResult.EvrovanNo

        If Edited Then
            If Meldung Then
                Dim Antwort As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Änderungen an Tabelle Artikel speichern?", EvrovanMsgBoxStyle.ButtonYesNo, "Speichern", "Nicht speichern", "Frage")
                Select Case Antwort
                    Case EvrovanMsgBoxResult.EvrovanYes
                        'weiter mit Speicherung
                    Case Else
                        Return Antwort
                End Select
            End If
            ' The grid is closed first, then the binding source, so a cell still being edited
            ' reaches the DataTable before SaveChanges writes it.
            grdTabelle.EndEdit()
            bsData.EndEdit()
            m_SqlReTabelle.DataTable = bsData.DataSource
            m_SqlReTabelle.SaveChanges()
            Edited = False
        End If
        Return EvrovanMsgBoxResult.EvrovanYes
    End Function

    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        Speichern(True)
    End Sub

    Private Sub btnAnzeigen_Click(sender As Object, e As EventArgs) Handles btnAnzeigen.Click
        ShowTabelle()
    End Sub
End Class
