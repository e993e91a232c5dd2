Imports System.Text.RegularExpressions

''' <summary>
''' Binds the fields of an address detail panel to the main form's address row: each control whose
''' name, without its type prefix (txt, chk, cmb, ...) and a "_Binding" suffix, names a column of
''' the Adressen row, or the column that AndereSpalte gives for a control named otherwise.
''' </summary>
Friend Module AdrDetailsBindung

    ''' <summary>Controls whose column has another name: the account page's account number is the bank account number.</summary>
    Private ReadOnly AndereSpalte As New Dictionary(Of String, String) From {{"txtKontoNr", "BankKontoNummer"}}

    Friend Sub AdresseBinden(ByVal nContainer As Control, ByVal nBs As BindingSource)
        Dim dt = TryCast(nBs.DataSource, DataTable)
        If dt Is Nothing Then Return
        For Each ctl As Control In nContainer.Controls
            Dim Feld As String = If(AndereSpalte.ContainsKey(ctl.Name), AndereSpalte(ctl.Name), Regex.Replace(ctl.Name, "^(cmbmc|txt|chk|cmb|check|dtp|radio)_?|_Binding$", "", RegexOptions.IgnoreCase))
            If ctl.DataBindings.Count = 0 AndAlso Not TypeOf ctl Is Label AndAlso Feld <> "" AndAlso dt.Columns.Contains(Feld) Then
                Dim Cmb = TryCast(ctl, ComboBox)
                Dim Prop As String = If(TypeOf ctl Is CheckBox, "Checked", If(TypeOf ctl Is DateTimePicker, "Value",
                                     If(Cmb IsNot Nothing AndAlso Cmb.ValueMember <> "", "SelectedValue", "Text")))
                ' Written at every change, so no typed value waits for the focus to leave; an empty
                ' box stands for NULL.
                Dim b As New Binding(Prop, nBs, dt.Columns(Feld).ColumnName, True, DataSourceUpdateMode.OnPropertyChanged)
                ' A date box keeps the date it shows for NULL (Mono's binding can't put NULL into it).
                b.NullValue = If(Prop = "Checked", CObj(False), If(Prop = "Text", "", If(Prop = "Value", CObj(CType(ctl, DateTimePicker).Value), Nothing)))
                If Prop = "Text" Then AddHandler b.Parse, Sub(s, e) If String.IsNullOrEmpty(TryCast(e.Value, String)) Then e.Value = DBNull.Value
                ctl.DataBindings.Add(b)
            End If
            AdresseBinden(ctl, nBs)
        Next
    End Sub

    ''' <summary>Writes every editable bound field of the panel to the row, the one being edited included.</summary>
    Friend Sub BindungenSchreiben(ByVal nContainer As Control)
        For Each ctl As Control In nContainer.Controls
            If Not (TypeOf ctl Is TextBoxBase AndAlso CType(ctl, TextBoxBase).ReadOnly) Then
                For Each b As Binding In ctl.DataBindings
                    b.WriteValue()
                Next
            End If
            BindungenSchreiben(ctl)
        Next
    End Sub

End Module
