''' <summary>
''' Header panel of the address window: number, search name and group of the shown address, bound
''' to the main form's address row, with name and place as info text.
''' </summary>
Partial Public Class AdrDetailsKopf

    Private m_Adresse As Adresse
    Private m_MainForm As AdrMain

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        MyBase.New()
        InitializeComponent()
        MyBase.EvrovanFormControlsEnabledSetzen = True
        MyBase.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtNummer)
        m_MainForm = nMainForm
        cmbUnterGruppe.DisplayMember = "Key"
        cmbUnterGruppe.ValueMember = "Value"
        ' Values of the column's type (tinyint, Byte): the combo finds the row's group only by an equal value.
        cmbUnterGruppe.DataSource = [Enum].GetValues(GetType(AdrGruppe)).Cast(Of AdrGruppe).Where(Function(g) g >= 0).Select(Function(g) New KeyValuePair(Of String, Byte)(g.ToString, CByte(g))).ToList
        txtNummer.DataBindings.Add("Text", m_MainForm.bsAdr, "Nummer", True)
        txtSuchName.DataBindings.Add("Text", m_MainForm.bsAdr, "SuchName", True)
        cmbUnterGruppe.DataBindings.Add("SelectedValue", m_MainForm.bsAdr, "Gruppe", True)
        ShowAdresse(nAdresse)
    End Sub

    ''' <summary>The bindings follow the main form's row; only the info text is set here.</summary>
    Public Sub ShowAdresse(ByVal nAdresse As Adresse)
        m_Adresse = nAdresse
        If m_Adresse Is Nothing Then Return
        lblInfo.Text = String.Join(vbCrLf, {m_Adresse.Name1, m_Adresse.Strasse, (m_Adresse.PLZ & " " & m_Adresse.Ort).Trim}.Where(Function(s) Not String.IsNullOrEmpty(s)))
    End Sub

    ''' <summary>Control of the detail panel that Enter in the search name moves to.</summary>
    Public Property NextFocusControl As Control

    Private Sub txtSuchName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSuchName.KeyDown
        If e.KeyCode = Keys.Enter AndAlso NextFocusControl IsNot Nothing Then
            e.SuppressKeyPress = True
            NextFocusControl.Focus()
        End If
    End Sub
End Class
