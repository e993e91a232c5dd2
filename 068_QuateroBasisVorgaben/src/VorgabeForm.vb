' Base form for editing settings. On Load it applies fixed display defaults and walks the whole
' control tree, filling each recognised settings control from either the global Vorgabe store or
' the registry. On close it walks the tree again and writes the current values back the same way.
' For each control, the runtime type name picks the branch, a non-empty VorgabeKey decides whether
' the control takes part, and VorgabeTyp chooses between the global store and a registry section.
' While loading, hover and leave handlers are attached so the owning VorgabeMainForm can show each
' control's info text.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.FormsCore

Public Class VorgabeForm
    Inherits EvrovanForm

    ''' <summary>
    ''' Checked in FormClosed. It is True by default, so closing writes every value back unless a
    ''' caller sets VorgabeFormSaveValues to False first.
    ''' </summary>
    Private m_VorgabeFormSaveValues As Boolean = True
    ''' <summary>
    ''' Receives the hover text; while it is Nothing, both mouse handlers return without doing
    ''' anything.
    ''' </summary>
    Private m_VorgabeMainForm As VorgabeMainForm
    Private m_VorgabeNodeText As String

    Private Sub VorgabeForm_Load(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles Me.Load

        ' das sind die Defaulteigenschaften hier für Vorgabeveränderungsformulare...
        EvrovanFormInAccessMDI = False
        ' The form opts out of window position saving and automatic back colour and is drawn
        ' transparent before any values are loaded.
        EvrovanFormModul = EvrovanFormModul.Allgemein
        EvrovanFormWindowSaveOption = FormsCore.UtilFormWindowSaveOption.SaveNone
        EvrovanFormAutoBackColorEnabled = False
        Me.BackColor = Color.Transparent
        ' Values are read once per form load, which also means the mouse handlers are attached
        ' once.
        LoadVorgabewerte()
    End Sub

#Region " Darstellungsklasse "

    Private Sub VorgabeForm_FormClosed(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Every control with a key is saved here, whether or not its value was edited.
        If m_VorgabeFormSaveValues Then SaveVorgabewerte()
    End Sub

#End Region

#Region " laden "

    Private Sub LoadVorgabewerte()
        Dim ctl As Control

        ' Only top-level controls are visited here; LoadControl descends into containers itself.
        For Each ctl In Controls
            LoadControl(ctl)
        Next
    End Sub

    Private Sub LoadControl(ByVal ctl As Control)
        Dim vorgabewert As String

        ' TypeName returns the exact runtime class name, so a control derived from one of these
        ' classes matches no case and is not loaded, though its child controls are still visited
        ' below.
        Select Case TypeName(ctl)
            Case "VorgabeTextBox"
                Dim txt As VorgabeTextBox = CType(ctl, VorgabeTextBox)
                ' An empty key means the control is not bound to a setting; it keeps its designed
                ' value but still gets the hover handlers.
                If Not UtilString.IsStringLeer(txt.VorgabeKey) Then
                    ' GlobalValue reads from the shared Vorgabe store; any other VorgabeTyp reads
                    ' from the registry under the control's own section. Both fall back to
                    ' VorgabeDefaultValue.
                    If txt.VorgabeTyp = VorgabeType.GlobalValue Then
                        txt.Text = Vorgabe.GetVorgabewert(txt.VorgabeKey, txt.VorgabeDefaultValue)
                    Else
                        txt.Text = RegistryStr.GetSetting(txt.VorgabeRegistrySection, _
                                                                txt.VorgabeKey, _
                                                                txt.VorgabeDefaultValue)
                    End If
                End If
                AddHandler txt.MouseHover, AddressOf VorgabeControls_MouseHover
                AddHandler txt.MouseLeave, AddressOf VorgabeControls_MouseLeave
            Case "VorgabeStandardTextBox"
                Dim txt As VorgabeStandardTextBox = CType(ctl, VorgabeStandardTextBox)
                If Not UtilString.IsStringLeer(txt.VorgabeKey) Then
                    If txt.VorgabeTyp = VorgabeType.GlobalValue Then
                        txt.Text = Vorgabe.GetVorgabewert(txt.VorgabeKey, txt.VorgabeDefaultValue)
                    Else
                        txt.Text = RegistryStr.GetSetting(txt.VorgabeRegistrySection, _
                                                          txt.VorgabeKey, _
                                                          txt.VorgabeDefaultValue)
                    End If
                End If
                AddHandler txt.MouseHover, AddressOf VorgabeControls_MouseHover
                AddHandler txt.MouseLeave, AddressOf VorgabeControls_MouseLeave
            Case "VorgabeComboBox"
                Dim cmb As VorgabeComboBox = CType(ctl, VorgabeComboBox)
                If Not UtilString.IsStringLeer(cmb.VorgabeKey) Then
                    If cmb.VorgabeTyp = VorgabeType.GlobalValue Then
                        vorgabewert = Vorgabe.GetVorgabewert(cmb.VorgabeKey, cmb.VorgabeDefaultValue)
                    Else
                        vorgabewert = RegistryStr.GetSetting(cmb.VorgabeRegistrySection, _
                                                              cmb.VorgabeKey, _
                                                              cmb.VorgabeDefaultValue)
                    End If
                    ' VorgabeInText puts the stored text into the edit part; otherwise the text is
                    ' assigned as SelectedValue and matched against the bound list.
                    If cmb.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText Then
                        cmb.Text = vorgabewert
                    Else
                        Try
                            ' If the stored value no longer fits the list's data, the
                            ' FormatException is swallowed and the combo keeps its current
                            ' selection.
                            cmb.SelectedValue = vorgabewert
                        Catch ex As System.FormatException
                            ' Objekt liegt im Datenfehlerbereich aufgrund einer Datenänderung
                        End Try
                    End If
                End If
                AddHandler cmb.MouseHover, AddressOf VorgabeControls_MouseHover
                AddHandler cmb.MouseLeave, AddressOf VorgabeControls_MouseLeave
            Case "VorgabeMCComboBox"
                Dim cmb As VorgabeMCComboBox = CType(ctl, VorgabeMCComboBox)
                If Not UtilString.IsStringLeer(cmb.VorgabeKey) Then
                    If cmb.VorgabeTyp = VorgabeType.GlobalValue Then
                        vorgabewert = Vorgabe.GetVorgabewert(cmb.VorgabeKey, cmb.VorgabeDefaultValue)
                    Else
                        vorgabewert = RegistryStr.GetSetting(cmb.VorgabeRegistrySection, _
                                                              cmb.VorgabeKey, _
                                                              cmb.VorgabeDefaultValue)
                    End If
                    If cmb.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText Then
                        cmb.Text = vorgabewert
                    Else
                        Try
                            cmb.SelectedValue = vorgabewert
                        Catch ex As System.FormatException
                            ' Objekt liegt im Datenfehlerbereich aufgrund einer Datenänderung
                        End Try
                    End If
                End If
                AddHandler cmb.MouseHover, AddressOf VorgabeControls_MouseHover
                AddHandler cmb.MouseLeave, AddressOf VorgabeControls_MouseLeave
            Case "VorgabeCheckBox"
                Dim chk As VorgabeCheckBox = CType(ctl, VorgabeCheckBox)
                If Not UtilString.IsStringLeer(chk.VorgabeKey) Then
                    If chk.VorgabeTyp = VorgabeType.GlobalValue Then
                        ' Read as a Boolean, whereas SaveControl writes the flag as the text "-1"
                        ' or "0".
                        chk.Checked = VorgabeBool.GetVorgabewert(chk.VorgabeKey, chk.VorgabeDefaultValue)
                    Else
                        chk.Checked = RegistryBool.GetSetting(chk.VorgabeRegistrySection, _
                                                               chk.VorgabeKey, _
                                                               chk.VorgabeDefaultValue)
                    End If
                    ' For check boxes the hover handlers are attached only when a key is set,
                    ' unlike the other cases.
                    AddHandler chk.MouseHover, AddressOf VorgabeControls_MouseHover
                    AddHandler chk.MouseLeave, AddressOf VorgabeControls_MouseLeave
                End If
            Case "VorgabeRadGroup"
                Dim rad As VorgabeRadGroup = CType(ctl, VorgabeRadGroup)
                If Not UtilString.IsStringLeer(rad.VorgabeKey) Then
                    If rad.VorgabeTyp = VorgabeType.GlobalValue Then
                        ' Radio groups keep their selection as an integer, read through VorgabeInt
                        ' or RegistryInt.
                        rad.VorgabeSelectedValue = VorgabeInt.GetVorgabewert(rad.VorgabeKey, rad.VorgabeDefaultValue)
                    Else
                        rad.VorgabeSelectedValue = RegistryInt.GetSetting(rad.VorgabeRegistrySection, _
                                                                          rad.VorgabeKey, _
                                                                          rad.VorgabeDefaultValue)
                    End If
                End If
                AddHandler rad.MouseHover, AddressOf VorgabeControls_MouseHover
                AddHandler rad.MouseLeave, AddressOf VorgabeControls_MouseLeave
        End Select

        Dim ctlchild As Control
        ' The recursion reaches controls nested in containers such as panels or tab pages, and it
        ' also visits the children of the Vorgabe controls themselves.
        For Each ctlchild In ctl.Controls
            LoadControl(ctlchild)
        Next
    End Sub

#End Region

#Region " speichern "

    ''' <summary>
    ''' Public, so it can also be called while the form stays open; like LoadVorgabewerte, it starts
    ''' from the top-level controls and lets SaveControl recurse.
    ''' </summary>
    Public Sub SaveVorgabewerte()
        Dim ctl As Control

        For Each ctl In Controls
            SaveControl(ctl)
        Next
    End Sub

    Private Sub SaveControl(ByVal ctl As Control)
        Dim vorgabewert As String

        ' Uses the same branching as LoadControl (exact type name, non-empty key, then global
        ' store or registry), and the default is passed along with every write.
        Select Case TypeName(ctl)
            Case "VorgabeTextBox"
                Dim txt As VorgabeTextBox = CType(ctl, VorgabeTextBox)
                If Not UtilString.IsStringLeer(txt.VorgabeKey) Then
                    If txt.VorgabeTyp = VorgabeType.GlobalValue Then
                        Vorgabe.SaveVorgabewert(txt.VorgabeKey, txt.Text, txt.VorgabeDefaultValue)
                    Else
                        RegistryStr.SaveSetting(txt.VorgabeRegistrySection, _
                                                 txt.VorgabeKey, _
                                                 txt.Text, _
                                                 txt.VorgabeDefaultValue)
                    End If
                End If
            Case "VorgabeStandardTextBox"
                Dim txt As VorgabeStandardTextBox = CType(ctl, VorgabeStandardTextBox)
                If Not UtilString.IsStringLeer(txt.VorgabeKey) Then
                    If txt.VorgabeTyp = VorgabeType.GlobalValue Then
                        Vorgabe.SaveVorgabewert(txt.VorgabeKey, txt.Text, txt.VorgabeDefaultValue)
                    Else
                        RegistryStr.SaveSetting(txt.VorgabeRegistrySection, _
                                                 txt.VorgabeKey, _
                                                 txt.Text, _
                                                 txt.VorgabeDefaultValue)
                    End If
                End If
            Case "VorgabeComboBox"
                Dim cmb As VorgabeComboBox = CType(ctl, VorgabeComboBox)
                If Not UtilString.IsStringLeer(cmb.VorgabeKey) Then
                    ' The mode that decided how the value was loaded also decides what is saved:
                    ' the edit text for VorgabeInText, otherwise the bound SelectedValue.
                    If cmb.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText Then
                        vorgabewert = cmb.Text
                    Else
                        vorgabewert = CStr(cmb.SelectedValue)
                    End If
                    If cmb.VorgabeTyp = VorgabeType.GlobalValue Then
                        Vorgabe.SaveVorgabewert(cmb.VorgabeKey, vorgabewert, cmb.VorgabeDefaultValue)
                    Else
                        RegistryStr.SaveSetting(cmb.VorgabeRegistrySection, _
                                                 cmb.VorgabeKey, _
                                                 vorgabewert, _
                                                 cmb.VorgabeDefaultValue)
                    End If
                End If
            Case "VorgabeMCComboBox"
                Dim cmc As VorgabeMCComboBox = CType(ctl, VorgabeMCComboBox)
                If Not UtilString.IsStringLeer(cmc.VorgabeKey) Then
                    If cmc.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText Then
                        vorgabewert = cmc.Text
                    Else
                        vorgabewert = cmc.SelectedValue
                    End If
                    If cmc.VorgabeTyp = VorgabeType.GlobalValue Then
                        Vorgabe.SaveVorgabewert(cmc.VorgabeKey, vorgabewert, cmc.VorgabeDefaultValue)
                    Else
                        RegistryStr.SaveSetting(cmc.VorgabeRegistrySection, _
                                                 cmc.VorgabeKey, _
                                                 vorgabewert, _
                                                 cmc.VorgabeDefaultValue)
                    End If
                End If
            Case "VorgabeCheckBox"
                Dim chk As VorgabeCheckBox = CType(ctl, VorgabeCheckBox)
                If Not UtilString.IsStringLeer(chk.VorgabeKey) Then
                    Dim defaultvorgabewert As String
                    ' Both value and default are written as text, True as "-1" and False as "0".
                    ' For example, a checked box whose default NZ treats as False gives the value
                    ' "-1" with the default "0".
                    defaultvorgabewert = CStr(IIf(UtilBool.NZ(chk.VorgabeDefaultValue), -1, 0))
                    vorgabewert = CStr(IIf(chk.Checked, -1, 0))
                    If chk.VorgabeTyp = VorgabeType.GlobalValue Then
                        Vorgabe.SaveVorgabewert(chk.VorgabeKey, vorgabewert, defaultvorgabewert)
                    Else
                        RegistryStr.SaveSetting(chk.VorgabeRegistrySection, _
                                                 chk.VorgabeKey, _
                                                 vorgabewert, _
                                                 defaultvorgabewert)
                    End If
                End If
            Case "VorgabeRadGroup"
                Dim rdo As VorgabeRadGroup = CType(ctl, VorgabeRadGroup)
                If Not UtilString.IsStringLeer(rdo.VorgabeKey) Then
                    If rdo.VorgabeTyp = VorgabeType.GlobalValue Then
                        ' The selected integer is written together with its default; on the
                        ' registry path the default is converted with CInt first.
                        VorgabeInt.SaveVorgabewert(rdo.VorgabeKey, rdo.VorgabeSelectedValue, rdo.VorgabeDefaultValue)
                    Else
                        RegistryInt.SaveSetting(rdo.VorgabeRegistrySection, _
                                                 rdo.VorgabeKey, _
                                                 rdo.VorgabeSelectedValue, _
                                                 CInt(rdo.VorgabeDefaultValue))
                    End If
                End If
        End Select

        Dim ctlchild As Control
        For Each ctlchild In ctl.Controls
            SaveControl(ctlchild)
        Next
    End Sub

#End Region

#Region " Mouse "

    Private Sub VorgabeControls_MouseHover(ByVal sender As Object, _
                                           ByVal e As System.EventArgs)

        Dim vc As IVorgabe
        vc = TryCast(sender, IVorgabe)
        If vc Is Nothing Then Exit Sub
        If m_VorgabeMainForm Is Nothing Then Exit Sub
        ' Holding Shift switches the info text to a diagnostic line of key, store type and
        ' registry section joined by "|", for example "SomeKey|GlobalValue|" followed by the
        ' section's enum name.
        If UtilDienst.IsShiftPressed Then
            m_VorgabeMainForm.SetInfoText(vc.VorgabeKey & "|" & _
                                          [Enum].GetName(GetType(VorgabeType), vc.VorgabeTyp) & "|" & _
                                          [Enum].GetName(GetType(RegistrySection), vc.VorgabeRegistrySection))
        Else
            ' Without Shift, the control's own descriptive text is shown.
            m_VorgabeMainForm.SetInfoText(vc.VorgabeInfoText)
        End If
    End Sub

    Private Sub VorgabeControls_MouseLeave(ByVal sender As Object, _
                                           ByVal e As System.EventArgs)

        Dim vc As IVorgabe
        vc = TryCast(sender, IVorgabe)
        If vc Is Nothing Then Exit Sub
        If m_VorgabeMainForm Is Nothing Then Exit Sub
        ' Clears the text so it does not stay visible after the pointer leaves the control.
        m_VorgabeMainForm.SetInfoText("")
    End Sub

#End Region

#Region " Properties "

    Public Property VorgabeFormSaveValues() As Boolean
        Get
            Return m_VorgabeFormSaveValues
        End Get
        Set(ByVal Value As Boolean)
            m_VorgabeFormSaveValues = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set by the owner for hover texts to appear; nothing in this form assigns it.
    ''' </summary>
    Public Property VorgabeMainForm() As VorgabeMainForm
        Get
            Return m_VorgabeMainForm
        End Get
        Set(ByVal Value As VorgabeMainForm)
            m_VorgabeMainForm = Value
        End Set
    End Property

    Public Property VorgabeNodeText() As String
        Get
            Return m_VorgabeNodeText
        End Get
        Set(ByVal Value As String)
            m_VorgabeNodeText = Value
        End Set
    End Property

#End Region

End Class
