' Settings form for article defaults, built on VorgabeForm. The constructor fills the sort and
' calculation-type combos. The Load handler then fills the three dealer combos from the Händler
' table, plus the font, size and colour lists for long text. The remaining handlers react to user
' input: they cap the tree article count at 500, check the warehouse-group calculation factor,
' rebuild the search-word data with a stored procedure, and put a chosen folder into the image
' path box. The font combo is owner-drawn, so each font name is painted in its own typeface.
Option Explicit On
Imports System.Data.SqlClient

Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Basis.Datentypen.UtilDouble
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets

Public Class Artikel_Vorgaben_Suchen
	Inherits VorgabeForm
    ''' <summary>
    ''' These display texts are shared with the rows built in
    ''' GetAdrVorgabeKalkulationGruppenDataTable.
    ''' </summary>
    Public Const AdrKalkulationsTyp_FaktorAufEK_Text As String = "Faktor auf EK"
    Public Const AdrKalkulationsTyp_FaktorAufVK_Text As String = "Faktor auf VK"
    ''' <summary>
    ''' The numeric values match the Art bytes 0, 1 and 2 in the calculation-type table, so a bound
    ''' SelectedValue can be compared with these members.
    ''' </summary>
    Public Enum AdrKalkulationsTyp
        Undefiniert = 0
        FaktorAufEK = 1
        FaktorAufVK = 2
    End Enum

    ''' <summary>
    ''' Art is typed Byte, so the combo's SelectedValue is a Byte, not an Integer. Row 0 has an
    ''' empty description, which gives a blank entry for Undefiniert.
    ''' </summary>
    Private Function GetAdrVorgabeKalkulationGruppenDataTable() As DataTable
        Dim dt As DataTable

        dt = New DataTable
        dt.Columns.Add("Art", GetType(Byte))
        dt.Columns.Add("Beschreibung", GetType(String))
        dt.Rows.Add(New Object() {CByte(0), ""})
        dt.Rows.Add(New Object() {CByte(1), AdrKalkulationsTyp_FaktorAufEK_Text & ""})
        dt.Rows.Add(New Object() {CByte(2), AdrKalkulationsTyp_FaktorAufVK_Text})
        Return dt
    End Function

    ''' <summary>
    ''' With ValueMember set to Art, the selected value is the stored type code while the user sees
    ''' only the description.
    ''' </summary>
    Private Sub cmbKalkulationsTypSetzen()
        cmbKalkulationsTyp.DataSource = GetAdrVorgabeKalkulationGruppenDataTable()
        cmbKalkulationsTyp.DisplayMember = "Beschreibung"
        cmbKalkulationsTyp.ValueMember = "Art"
    End Sub

#Region "Load"
    ''' <summary>
    ''' The sort and calculation combos are already filled in the constructor; Load adds the
    ''' database-backed dealer combos and the text formatting lists.
    ''' </summary>
    Private Sub Artikel_Vorgaben_Suchen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HändlerComboSetzen(StandardHKZ)
        HändlerComboSetzen(EigenerHaendler)
        HändlerComboSetzen(MareonHändler)
        LangtextSchriftComboSetzen()

    End Sub
    Private Sub LangtextSchriftComboSetzen()
        Dim argbcolor As Color
        Dim ff As FontFamily

        ' Font names come from the installed families. Setting OwnerDrawFixed afterwards routes
        ' painting through ComboBoxFont_DrawItem.
        For Each ff In FontFamily.Families
            ComboBoxFont.Items.Add(ff.Name)
        Next
        ComboBoxFont.DrawMode = DrawMode.OwnerDrawFixed
        ' Sizes are stored as strings, so the selected size is read back as text.
        ComboBoxSize.Items.Add("4")
        ComboBoxSize.Items.Add("5")
        ComboBoxSize.Items.Add("6")
        ComboBoxSize.Items.Add("7")
        ComboBoxSize.Items.Add("8")
        ComboBoxSize.Items.Add("9")
        ComboBoxSize.Items.Add("10")
        ComboBoxSize.Items.Add("11")
        ComboBoxSize.Items.Add("12")
        ComboBoxSize.Items.Add("14")
        ComboBoxSize.Items.Add("16")
        ComboBoxSize.Items.Add("18")
        ComboBoxSize.Items.Add("20")
        ComboBoxSize.Items.Add("22")
        ComboBoxSize.Items.Add("24")
        ComboBoxSize.Items.Add("26")
        ComboBoxSize.Items.Add("28")
        ComboBoxSize.Items.Add("30")
        ComboBoxSize.Items.Add("32")
        ComboBoxSize.Items.Add("36")
        ComboBoxSize.Items.Add("48")
        ComboBoxSize.Items.Add("72")

        ' KnownColor also contains system UI colours; the IsSystemColor check keeps only named
        ' colours. The items are Color values, not names.
        For Each colorname As String In [Enum].GetNames(GetType(KnownColor))
            argbcolor = Drawing.Color.FromName(colorname)
            If argbcolor.IsSystemColor = False Then ComboBoxColor.Items.Add(argbcolor)
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Runs once for each item being painted, with e.Index pointing into ComboBoxFont.Items. Every
    ''' item uses ComboBoxFont's own size, so rows stay a fixed height. The style is the first one
    ''' the family supports, in the order Regular, Italic, Bold, Underline, then Strikeout. Without
    ''' this check, a family lacking Regular would fail when its Font is created.
    ''' </summary>
    Private Sub ComboBoxFont_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ComboBoxFont.DrawItem
        Dim font As String = "Arial"
        Dim myfont As System.Drawing.Font
        Dim myBrush As Brush
        Dim fontsize As Int32

        font = CType(ComboBoxFont.Items.Item(e.Index), String)

        fontsize = CType(ComboBoxSize.Text, Int32)

        Dim ff As New FontFamily(font)


        If ff.IsStyleAvailable(FontStyle.Regular) = True Then
            myfont = New System.Drawing.Font(font, ComboBoxFont.Font.Size, FontStyle.Regular)
        ElseIf ff.IsStyleAvailable(FontStyle.Italic) = True Then
            myfont = New System.Drawing.Font(font, ComboBoxFont.Font.Size, FontStyle.Italic)
        ElseIf ff.IsStyleAvailable(FontStyle.Bold) = True Then
            myfont = New System.Drawing.Font(font, ComboBoxFont.Font.Size, FontStyle.Bold)
        ElseIf ff.IsStyleAvailable(FontStyle.Underline) = True Then
            myfont = New System.Drawing.Font(font, ComboBoxFont.Font.Size, FontStyle.Underline)
        Else
            myfont = New System.Drawing.Font(font, ComboBoxFont.Font.Size, FontStyle.Strikeout)
        End If

        ' The brush uses e.ForeColor so the text follows the selection highlight colour that
        ' DrawBackground paints.
        myBrush = New SolidBrush(e.ForeColor)
        e.DrawBackground()
        e.Graphics.DrawString(font, myfont, myBrush, e.Bounds.X, e.Bounds.Y)
        myBrush.Dispose()
    End Sub

    ''' <summary>
    ''' When the current HKZ option is checked, the standard HKZ combo and its label are hidden.
    ''' </summary>
    Private Sub AktuelleHKZ_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        StandardHKZ.Visible = Not AktuelleHKZ.Checked
        StandardHKZ_label.Visible = Not AktuelleHKZ.Checked
    End Sub

	''' <summary>
	''' The list is alternating number;text pairs separated by semicolons, giving 13 sort options.
	''' The combo binds the Display and Value columns of the returned table.
	''' </summary>
	Private Sub SortierungComboSetzen()
        cmbSortierung.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("1;Hkz" _
                            & ";2;Bestellnummer" _
                            & ";3;Artikelnummer" _
                            & ";4;Matchcode" _
                            & ";5;EAN" _
                            & ";6;Alternative Artikelnummer" _
                            & ";7;Herstellnummer" _
                            & ";8;Text1" _
                            & ";9;Bruttopreis" _
							& ";10;Nettopreis" _
							& ";11;Werkspreis" _
                            & ";12;EK" _
                            & ";13;Listenpreis")
        cmbSortierung.DisplayMember = "Display"
        cmbSortierung.ValueMember = "Value"
    End Sub

    'Hier alle HKZ anbinden und Einstellungen tätigen bei mehrspaltigen ComboBox
    Private Sub HändlerComboSetzen(ByRef cbo As Quatero.Controls.EvrovanMCComboBox)
        ' The column count 2 matches both the two names in vn and the two columns in the SELECT.
        ' Rows come in the order of the Sortierung column.
        Dim vn() As String = {"Nummer", "Name"}
        cbo.MehrspaltigeComboBoxSetzen("SELECT Nummer, Name  FROM Händler Order BY Sortierung", 2, vn, "75;200", False)
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first because it creates the combos that the two setup calls
    ''' fill.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SortierungComboSetzen()
        cmbKalkulationsTypSetzen()
    End Sub


    ''' <summary>
    ''' The message reflects the state after the click: unchecked means the new article management
    ''' is active.
    ''' </summary>
    Private Sub ArtikelAlt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArtikelAlt.Click
        If Not ArtikelAlt.Checked Then
            EvrovanMsgBox.Show("Neue Artikelverwaltung aktiv. Sie können jederzeit wieder auf die alte Maske umschalten", EvrovanMsgBoxStyle.ButtonOKOnly)
        Else
            EvrovanMsgBox.Show("Alte Artikelverwaltung aktiv. Sie können jederzeit wieder auf die neue Maske umschalten", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub

    ''' <summary>
    ''' Non-numeric text counts as 0 and passes. Entering 750 shows the message and resets the text
    ''' to 500. The reset raises this event again, but 500 is not greater than 500, so it stops
    ''' there.
    ''' </summary>
    Private Sub MaxArtikelInBaum_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaxArtikelInBaum.TextWurdeGeaendert
        If Datentypen.UtilInt.NZ(MaxArtikelInBaum.Text, 0) > 500 Then
            EvrovanMsgBox.Show("Maximal 500 möglich", EvrovanMsgBoxStyle.ButtonOKOnly)
            MaxArtikelInBaum.Text = 500
        End If
    End Sub

    Private Sub btnSuchWortNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSuchWortNeu.Click

        If EvrovanMsgBox.Show( _
                 "Der Aufbau der Suchwortdatei kann bis zu 5 Minuten dauern", _
                 EvrovanMsgBoxStyle.ButtonYesNoCustum, _
                 "Neu aufbauen", "Abbrechen") _
         = EvrovanMsgBoxResult.EvrovanYes Then

            'Aufbau ausführen
            Me.Cursor = Cursors.WaitCursor
            ' A CommandTimeout of 18000 seconds allows five hours, far beyond the five minutes
            ' announced. The wait cursor is reset after the Try block, so it is restored on
            ' success and on error.
            Dim sqlcmd As New SqlCommand
            Try
                Dim con As New SqlConnector
                sqlcmd.Connection = con.GetSqlCon
                sqlcmd.CommandType = CommandType.StoredProcedure
                sqlcmd.CommandTimeout = 18000
                sqlcmd.CommandText = "Artikel_TextSuche_Aufbauen"
                sqlcmd.ExecuteNonQuery()
                sqlcmd.Dispose()
                sqlcmd = Nothing

                EvrovanMsgBox.Show("Aufbau abgeschlossen", EvrovanMsgBoxStyle.ButtonOKOnly)
            Catch ex As Exception
                MsgBox("Fehler bei der Artikel_TextSuche_Aufbauen" & ex.ToString, MsgBoxStyle.Critical)
            End Try
            Me.Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Empty text is skipped entirely, so clearing the factor shows no message. Otherwise the text
    ''' is normalised by ReplaceKomma before the check. On an invalid value, focus returns to the
    ''' box and the handler exits; a valid value shows the activation notice on every leave.
    ''' </summary>
    Private Sub tbxKalkFaktorWarengrp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxKalkFaktorWarengrp.Leave
        If IsStringLeer(tbxKalkFaktorWarengrp.Text) = False Then
            tbxKalkFaktorWarengrp.Text = ReplaceKomma(tbxKalkFaktorWarengrp.Text)
            If Datentypen.UtilDouble.NumLeer(tbxKalkFaktorWarengrp.Text) Then
                EvrovanMsgBox.Show("Bitte geben Sie einen gültigen Faltor ein z.B. 1.5", EvrovanMsgBoxStyle.ButtonOKOnly)
                tbxKalkFaktorWarengrp.Focus()
                Exit Sub
            Else
                EvrovanMsgBox.Show("Durch die Eingabe dieses Faktors haben Sie die spezielle Kalkulation des Verkaufspreises über Warengruppen aktiviert. Alle anderen Berechnungsmethoden wurden außer Kraft gesetzt", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns an empty string when the dialog is cancelled.
    ''' </summary>
    Private Function OrdnerWählen() As String
        Dim strOrdner As String = ""
        Dim AktueAuswahl As String = ""
        Dim strPath As String = ""
        Dim strDatei As String = ""
        Dim WindowDialogResult As DialogResult

        WindowDialogResult = OrdnerSuchen.ShowDialog() 'Öffnet den Windowstypischen Dateibrowser
        If WindowDialogResult = WindowDialogResult.OK Then
            strOrdner = OrdnerSuchen.SelectedPath
        End If

        Return strOrdner
    End Function

    Private Sub Festplatte_Pfad_Suchen_Click(sender As Object, e As EventArgs) Handles Festplatte_Pfad_Suchen.Click
        ' The result is written without a check, so cancelling the dialog clears PfadFuerBilder.
        Dim strpath As String = OrdnerWählen()
        PfadFuerBilder.Text = strpath

    End Sub
End Class
