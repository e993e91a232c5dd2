' Base form that, on Load, applies registry-driven appearance and restores saved window placement,
' then walks the control tree once to wire optional behaviours: MouseDown forwarding, switching
' controls to read-only or disabled, moving focus with Enter, and a forwarded KeyDown event. Each
' behaviour is switched on by a public property, and Load reads that property only once, so it
' must be set before the form loads. The walks recurse through every nested Controls collection
' and pick control kinds by exact type name. Tag-based helpers set or read values, visibility and
' Enabled on matching controls at any time. Placement is saved on FormClosed, and each instance
' joins a shared list when it is constructed.
#Region "Imports"

Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry

#End Region ' Imports

''' <summary>
''' Every instance registers itself in the shared Forms list during construction. The Load handler
''' then applies its settings in a fixed order, because later steps read state that earlier steps
''' set.
''' </summary>
Public Class EvrovanFormCore
	Inherits Form

#Region "Ereignisse"

	''' <summary>
	''' Raised for KeyDown on each leaf control once EvrovanFormEvrovanKeyDownEnabled is set
	''' before Load. The sender is that control.
	''' </summary>
	Public Event EvrovanKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

#End Region ' Ereignisse

#Region "Felder"

	''' <summary>
	''' With SaveNone, Load skips restoring the window. FormClosed still passes this value to
	''' SaveWindow.
	''' </summary>
	Private m_EvrovanFormWindowSaveOption As UtilFormWindowSaveOption = UtilFormWindowSaveOption.SaveNone
	''' <summary>
	''' Passed to RestoreWindow on Load together with the form.
	''' </summary>
	Private m_EvrovanFormInAccessMDI As Boolean
	Private m_EvrovanFormModul As [EvrovanFormModul]
	' MDI Form Option
	' --- Location backup
	Private m_EvrovanFormBackupLeft As Integer
	Private m_EvrovanFormBackupTop As Integer
	' MouseDown Option
	Private m_EvrovanFormMouseDownEnabled As Boolean = False
	''' <summary>
	''' Holds the shared MouseDown handler, the per-kind trigger flags and the exclusion list. It
	''' can be replaced through its property, and a Nothing value disables the wiring.
	''' </summary>
	Private m_EvrovanFormMouseDownOption As New EvrovanFormMouseDownOption
	' ControlsEnabled Option
	Private m_EvrovanFormControlsEnabledSetzen As Boolean = False
	''' <summary>
	''' Created with a reference to this form and consulted by SetControlEnabledState for
	''' ControlsEnabled and for exclusions.
	''' </summary>
	Private m_EvrovanFormContorlsEnabledOption As New EvrovanFormControlsEnabledOption(Me)
	' TabWithEnter Option
	Private m_EvrovanFormTabWithEnterEnabled As Boolean = False
	''' <summary>
	''' On these controls Enter does not move focus, but Tab still does. The list is read on every
	''' key press.
	''' </summary>
	Private m_EvrovanFormTabWithEnterExcludeControls As New List(Of Control)
	' EvrovanFormAutoBackColor
	Private m_EvrovanFormAutoBackColorEnabled As Boolean = True
	' Window Status
	Private m_EvrovanFormLastWindowState As System.Windows.Forms.FormWindowState
	' EvrovanKeyDown Option
	Private m_EvrovanFormEvrovanKeyDownEnabled As Boolean = False
	' Tab With Enter Controls
	Private m_TabEnterControls As New ArrayList
	'Debugging
	Private m_Debug_PrintControls As Boolean = False 'Standard = False
	'FormularHintergrundfarbverlauf
	Private m_blnFormularHinergrundFarbverlauf As Boolean
	''' <summary>
	''' Gradient start and end colours, read from the registry on every Load.
	''' </summary>
	Private m_ColorFormularFarbeVon As Color
	Private m_ColorFormularFarbeBis As Color
	'Font
	Private m_FormFontEdited As Boolean = False
	Private VorgabeFont As Font

#End Region ' Felder

	''' <summary>
	''' Shared registry of constructed forms. InitForms can replace it, and the constructor checks
	''' for Nothing before adding.
	''' </summary>
	Shared s_Forms As New List(Of EvrovanFormCore)

#Region "Konstruktor"

	''' <summary>
	''' DoubleBuffer, AllPaintingInWmPaint and UserPaint make background and content paint into one
	''' buffer, so the gradient filled in OnPaintBackground does not flicker.
	''' </summary>
	Public Sub New()

		Me.SetStyle(ControlStyles.DoubleBuffer, True)
		Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
		Me.SetStyle(ControlStyles.UserPaint, True)
		Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)

		InitializeComponent()

		' The form is added to whichever list is current at construction time. Calling InitForms
		' later does not move forms already registered.
		If Forms IsNot Nothing Then Forms.Add(Me)

		' Softwarehaus 0 selects the Quatero icon and title; every other value selects
		' QuaveTix.
		If UtilFormCore.Softwarehaus = 0 Then
			Me.Icon = My.Resources.EvrovanIcon
			Me.Text = "Quatero"
		Else
			Me.Icon = My.Resources.QuavetixIcon
			Me.Text = "QuaveTix"
		End If

	End Sub

#End Region ' Konstruktor

#Region "Ereignishandler"

	''' <summary>Führt die grundlegenden Einstellungen der Form bzw. Steuerelementen beim Öffnen der Form durch</summary>
	Private Sub EvrovanForm_Load(ByVal sender As Object, ByVal e As EventArgs) _
		Handles MyBase.Load

		' Runs first. Once MdiParent is set, the form has a Parent, so SetFormDesign skips font
		' scaling for MDI children, and restoring placement happens after attachment.
		SetMdiParentOption()

		'Einstellungen für Hintergrundgestaltung und Farbverlauf des Form's aus Registry lesen
		m_blnFormularHinergrundFarbverlauf = RegistryBool.GetSetting(RegistrySection.Sonder, "FormularHinergrundFarbverlauf", False)
		' Registry integers are converted with ColorTranslator.FromWin32. These values must be
		' read before SetFormDesign and SetControlDesign, because both check the gradient flag.
		m_ColorFormularFarbeVon = System.Drawing.ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.Sonder, "FormularfarbeVon", 15329769))
		m_ColorFormularFarbeBis = System.Drawing.ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.Sonder, "FormularfarbeBis", 12632256))

		' Set Design
		SetFormDesign()

		' Placement is restored only when a save option is chosen. The window state is then
		' recorded as the last known state.
		If Not m_EvrovanFormWindowSaveOption = UtilFormWindowSaveOption.SaveNone Then
			UtilFormCore.RestoreWindow(Me, m_EvrovanFormInAccessMDI)
			Me.EvrovanFormLastWindowState = Me.WindowState
		End If

		' Makes eligible child controls transparent so the gradient shows through them. This
		' depends on the gradient flag read above.
		SetControlDesign(Me.Controls)

		' These four steps each do nothing unless their enabling property was set before Load.
		' None of them is repeated later.
		SetControlMouseDown()

		EvrovanForm_SetControlEnabled()

		AddEnterkeyHandler()

		AddEvrovanKeyDownHandler()

	End Sub

	''' <summary>Form wird geschlossen</summary>
	Private Sub EvrovanForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) _
		Handles MyBase.FormClosed

		' Called on every close with the current option. Whether SaveNone writes anything depends
		' on SaveWindow.
		UtilFormCore.SaveWindow(Me, m_EvrovanFormWindowSaveOption)

	End Sub

	''' <summary>Form wird durch den Benutzer verschoben</summary>
	Private Sub EvrovanForm_LocationChanged(ByVal sender As Object, ByVal e As EventArgs) _
		Handles Me.LocationChanged

		' Keeps the backed-up position current while the user drags the form.
		BackupLocation()

	End Sub

#End Region ' Ereignishandler

#Region "Designer"

	''' <summary>Setzt das Design der Form bzw. deren Steuerelementen auf transparent (wegen des Formhintergrundfarbverlaufes
	''' Der Formhintergrundfarbverlauf wird in der Funktion "OnPaintBackground" geregelt.</summary>
	Private Sub SetControlDesign(ByVal Ctls As System.Windows.Forms.Control.ControlCollection)

		Dim ctl As Control

		' Recurses into every child whatever its type, so labels nested in panels or group boxes
		' are reached too.
		For Each ctl In Ctls

			'Achtung! Wenn sich eine Form IMMER im Designer öffnet, wird das Design der Form verändert!
			'Daher bei Aktiviertem "m_blnFormularHinergrundFarbverlauf" (Siehe "Me.Load"):
			If Not Me.DesignMode = True Then
				If m_blnFormularHinergrundFarbverlauf = True Then
					' TypeOf also matches subclasses of GroupBox, Label, CheckBox and
					' SplitContainer. The TypeName tests match only those exact class names.
					If TypeOf ctl Is System.Windows.Forms.GroupBox OrElse TypeName(ctl) = "EvrovanGroupBox" OrElse TypeOf ctl Is System.Windows.Forms.Label OrElse TypeName(ctl) = "evrovanLabel" OrElse TypeOf ctl Is System.Windows.Forms.CheckBox OrElse TypeOf ctl Is System.Windows.Forms.SplitContainer OrElse TypeName(ctl) = "EvrovanSplitContainer" Then
						' Only controls still using the default back colour are changed, so
						' colours set explicitly in the designer stay as they are.
						If ctl.BackColor = Control.DefaultBackColor Then
							Try
								' WinForms throws when a control does not support a transparent
								' back colour. The failure is reported only in debug builds, and
								' the loop continues.
								ctl.BackColor = Color.Transparent
							Catch ex As Exception
								If FormsCoreApp.IsDebug() Then
									MsgBox("EvrovanForm.SetControlDesign Steuerelement kann nicht transparent gesetzt werden!" & ctl.Name)
								End If
							End Try
						End If
					End If
				End If
			End If

			SetControlDesign(ctl.Controls)

		Next ctl

	End Sub

	''' <summary>Setzt die Hinergrundfarbe der Form(Ohne Control's, siehe SetControlDesign)</summary>
	Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)

		' The base call fills with BackColor first. The gradient then paints over it when enabled.
		MyBase.OnPaintBackground(e)

		If Not Me.DesignMode Then
			If m_EvrovanFormAutoBackColorEnabled Then
				If m_blnFormularHinergrundFarbverlauf Then
					' LinearGradientBrush throws for an empty rectangle, so a zero-sized client
					' area, such as a minimized form, is left unpainted.
					If Me.ClientRectangle.Width > 0 AndAlso Me.ClientRectangle.Height > 0 Then
						Dim rect As New Rectangle(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)
						' Vertical mode runs the gradient from the start colour at the top edge to
						' the end colour at the bottom.
						Dim brush As New LinearGradientBrush(rect, m_ColorFormularFarbeVon, m_ColorFormularFarbeBis, LinearGradientMode.Vertical)
						e.Graphics.FillRectangle(brush, rect)
					End If
				End If
			End If
		End If

	End Sub

	''' <summary>Wird bei Größenveränderung des Formbildschirmes ausgeführt.</summary>
	Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

		MyBase.OnResize(e)

		If Not Me.DesignMode Then
			If m_EvrovanFormAutoBackColorEnabled Then
				If m_blnFormularHinergrundFarbverlauf Then
					' A full Refresh recomputes the gradient for the new height. Otherwise only
					' the newly exposed strip would repaint, stretched differently from the rest.
					Me.Refresh()
				End If
			End If
		End If

	End Sub

	''' <summary>Setzt das Design der Form auf Standard laut Registry.</summary>
	Protected Sub SetFormDesign()

		' FORM
		' --- Back Color
		If Not Me.DesignMode Then
			If m_EvrovanFormAutoBackColorEnabled Then
				If Not m_blnFormularHinergrundFarbverlauf Then
					' A solid registry colour is applied only when the gradient is off. With the
					' gradient on, BackColor keeps its designer value and OnPaintBackground covers
					' it.
					Me.BackColor = System.Drawing.ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.Sonder, "Formularfarbe", 15329769))
				End If
			End If
		End If



		' --- Font
		If Not Me.DesignMode Then
			If Not Me.EvrovanFormAutoFontEnabled Then Exit Sub
			If m_FormFontEdited Then Exit Sub
			' Skips forms hosted in a parent, such as MDI children or embedded sub-forms, so their
			' font is not scaled a second time.
			If Me.Parent IsNot Nothing Then Exit Sub
			m_FormFontEdited = True
			Dim Schriftart As FontStyle 'Standart
			Dim FormFontKorr As Boolean
			' A style value of 0 keeps the current style. Any other value forces Bold.
			If RegistryInt.GetSetting(RegistrySection.Sonder, "Formular_SchriftStyle", 0) = 0 Then
				Schriftart = Me.Font.Style
				FormFontKorr = True
			Else
				Schriftart = FontStyle.Bold
				FormFontKorr = False
			End If
			'---Schriftgröße---
			Dim FormFontgröße As Integer = RegistryInt.GetSetting(RegistrySection.Sonder, "Formular_Schriftgroeße", 0) '0 = Standart , 1 = Mittel , 2 = Groß
			'--größer--
			If FormFontgröße = 1 Then
				Dim SchriftKorrMittel As Single = 0.5F
				' The registry value is added to the point size, not multiplied. For example, a 9
				' pt font becomes 9.5 pt with the default medium value.
				Dim SchriftKorrMittelWert As Single = RegistryDouble.GetSetting(RegistrySection.Sonder, "Formular_SchriftgroeßeMittelKorrFaktor", SchriftKorrMittel)
				' When the read value equals the default, the default is written back, so the key
				' becomes visible in the registry for later editing.
				If SchriftKorrMittelWert = SchriftKorrMittel Then
					RegistryDouble.SaveSetting(RegistrySection.Sonder, "Formular_SchriftgroeßeMittelKorrFaktor", SchriftKorrMittel, SchriftKorrMittel)
				End If
				Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size + SchriftKorrMittelWert, Schriftart, Me.Font.Unit, Me.Font.GdiCharSet, Me.Font.GdiVerticalFont)
				'--größer--
			ElseIf FormFontgröße = 2 Then
				Dim SchriftKorrGroß As Single = 1.25F
				Dim SchriftKorrGroßWert As Single = RegistryDouble.GetSetting(RegistrySection.Sonder, "Formular_SchriftgroeßeGroßKorrFaktor", SchriftKorrGroß)
				If SchriftKorrGroßWert = SchriftKorrGroß Then
					RegistryDouble.SaveSetting(RegistrySection.Sonder, "Formular_SchriftgroeßeGroßKorrFaktor", SchriftKorrGroß, SchriftKorrGroß)
				End If
				' With the large default, a 9 pt font becomes 10.25 pt.
				Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size + SchriftKorrGroßWert, Schriftart, Me.Font.Unit, Me.Font.GdiCharSet, Me.Font.GdiVerticalFont)
			Else
				' At standard size a new font is built only when Bold was forced. A style value of
				' 0 leaves the font untouched.
				If Not FormFontKorr Then
					Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size, Schriftart, Me.Font.Unit, Me.Font.GdiCharSet, Me.Font.GdiVerticalFont)

				End If
			End If
		End If

	End Sub

#End Region ' Designer

#Region "Location"

	''' <summary>Backup der aktuellen Fenster Location beim verschieben der Form durch den Benutzer</summary>
	Private Sub BackupLocation()

		' Positions seen while minimized or maximized are ignored, so the backup keeps the
		' normal-window location.
		If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
			m_EvrovanFormBackupLeft = Me.Left
			m_EvrovanFormBackupTop = Me.Top
		End If

	End Sub

#End Region ' Location

#Region "ControlMouseDown"

	''' <summary>Führt die MouseDown Ereignishandler für die Steuerelemente und die Form durch</summary>
	Private Sub SetControlMouseDown()

		If m_EvrovanFormMouseDownEnabled And Not m_EvrovanFormMouseDownOption Is Nothing Then

			If m_EvrovanFormMouseDownOption.TriggerForm Then
				' The form itself receives the handler only when TriggerForm is set, independently
				' of its child controls.
				AddHandler Me.MouseDown, m_EvrovanFormMouseDownOption.MouseDownEvent
			End If

			Dim ctl As Control
			For Each ctl In Me.Controls
				SetControlMouseDownEvents(ctl)
			Next ctl

		End If

	End Sub

	''' <summary>Führt die MouseDown Ereignishadler für die jeweiligen Steuerelemente Durch</summary>
	Private Sub SetControlMouseDownEvents(ByVal ctl As Control)

		' Records whether the type name matched a listed kind. Unmatched controls are then tested
		' as embedded sub-forms.
		Dim isSet As Boolean = True

		' Matching is by exact class name, so a subclass with any other name is not matched unless
		' it is listed here.
		Select Case TypeName(ctl)

			Case "DataGridView", "EvrovanDataGridView"
				If m_EvrovanFormMouseDownOption.TriggerDataGridView Then
					' Controls on the option's exclusion list are skipped, but their children are
					' still visited below.
					If Not m_EvrovanFormMouseDownOption.ControlInDoNotTrgger(ctl) Then
						Dim dtg As DataGridView = ctl
						AddHandler dtg.MouseDown, m_EvrovanFormMouseDownOption.MouseDownEvent
					End If
				End If

			Case "Label", "evrovanLabel"
				If m_EvrovanFormMouseDownOption.TriggerLabel Then
					If Not m_EvrovanFormMouseDownOption.ControlInDoNotTrgger(ctl) Then
						Dim lbl As Label = ctl
						AddHandler lbl.MouseDown, m_EvrovanFormMouseDownOption.MouseDownEvent
					End If
				End If

			Case "Panel", "SubFormHolder"
				If m_EvrovanFormMouseDownOption.TriggerPanel Then
					If Not m_EvrovanFormMouseDownOption.ControlInDoNotTrgger(ctl) Then
						Dim pnl As Panel = ctl
						AddHandler pnl.MouseDown, m_EvrovanFormMouseDownOption.MouseDownEvent
					End If
				End If

			Case "SplitterPanel"
				If m_EvrovanFormMouseDownOption.TriggerSplitterPanel Then
					If Not m_EvrovanFormMouseDownOption.ControlInDoNotTrgger(ctl) Then
						Dim spl As SplitterPanel = ctl
						AddHandler spl.MouseDown, m_EvrovanFormMouseDownOption.MouseDownEvent
					End If
				End If

			Case "TabPage"
				If m_EvrovanFormMouseDownOption.TriggerTabPage Then
					If Not m_EvrovanFormMouseDownOption.ControlInDoNotTrgger(ctl) Then
						Dim tpg As TabPage = ctl
						AddHandler tpg.MouseDown, m_EvrovanFormMouseDownOption.MouseDownEvent
					End If
				End If

			Case "GroupBox", "EvrovanGroupBox"
				If m_EvrovanFormMouseDownOption.TriggerGroupBox Then
					If Not m_EvrovanFormMouseDownOption.ControlInDoNotTrgger(ctl) Then
						Dim grp As GroupBox = ctl
						AddHandler grp.MouseDown, m_EvrovanFormMouseDownOption.MouseDownEvent
					End If
				End If

			Case "TreeView", "EvrovanTreeView"
				If m_EvrovanFormMouseDownOption.TriggerTreeView Then
					If Not m_EvrovanFormMouseDownOption.ControlInDoNotTrgger(ctl) Then
						Dim tv As TreeView = ctl
						AddHandler tv.MouseDown, m_EvrovanFormMouseDownOption.MouseDownEvent
					End If
				End If

			Case Else
				isSet = False

		End Select

		If Not isSet Then
			' Any other control whose direct base type is named Form or EvrovanForm counts as
			' an embedded sub-form.
			Select Case ctl.GetType.BaseType.Name
				Case "Form", "EvrovanForm"
					If m_EvrovanFormMouseDownOption.TriggerSubForm Then
						If Not m_EvrovanFormMouseDownOption.ControlInDoNotTrgger(ctl) Then

							Dim fmr As Form = ctl
							AddHandler fmr.MouseDown, m_EvrovanFormMouseDownOption.MouseDownEvent

						End If
					End If

				Case Else
			End Select
		End If

		Dim ctlSub As Control
		' Runs for every control, matched or not, so handlers reach controls nested at any depth.
		For Each ctlSub In ctl.Controls
			SetControlMouseDownEvents(ctlSub)
		Next ctlSub

	End Sub

#End Region ' ControlMouseDown

#Region "ControlEnabled"

	''' <summary>Setzt die Eigenschaften der Steuerelemente auf Enabled oder ReadOnly</summary>
	Public Sub EvrovanForm_SetControlEnabled()

		' Public, so callers can run it again after changing ControlsEnabled on the option object.
		' On Load it runs only when the flag is set.
		If m_EvrovanFormControlsEnabledSetzen Then
			Dim ctl As Control
			For Each ctl In Me.Controls
				SetControlEnabledState(ctl)
			Next ctl
		End If

	End Sub

	''' <summary>Setzt jedes Steuerelement auf Enabled oder ReadOnly</summary>
	Private Sub SetControlEnabledState(ByVal ctl As Control)

		' The exit happens before the recursion, so an excluded container also shields its whole
		' subtree.
		If m_EvrovanFormContorlsEnabledOption.ControlInDoNotEnabledSetzen(ctl) Then Exit Sub

		' Text-style controls and grids become read-only, so their content stays selectable. Combo
		' boxes, check boxes, buttons and date pickers are disabled instead.
		Select Case TypeName(ctl)

			Case "TextBox", "EvrovanTextBox", "ctlDatumEingabe"
				Dim tb As TextBox = ctl
				' ReadOnly is the inverse of ControlsEnabled. For example, ControlsEnabled = False
				' gives ReadOnly = True.
				tb.ReadOnly = IIf(m_EvrovanFormContorlsEnabledOption.ControlsEnabled, False, True)

			Case "RichTextBox", "Evrovan_RichTextBox"
				Dim rtb As RichTextBox = ctl
				rtb.ReadOnly = IIf(m_EvrovanFormContorlsEnabledOption.ControlsEnabled, False, True)

			Case "MaskedTextBox", "EvrovanMaskedTextBox"
				Dim mtb As MaskedTextBox = ctl
				mtb.ReadOnly = IIf(m_EvrovanFormContorlsEnabledOption.ControlsEnabled, False, True)

			Case "ComboBox", "EvrovanMCComboBox", "EvrovanComboBox"
				Dim cbo As ComboBox = ctl
				cbo.Enabled = m_EvrovanFormContorlsEnabledOption.ControlsEnabled

			Case "CheckBox"
				Dim cbx As CheckBox = ctl
				cbx.Enabled = m_EvrovanFormContorlsEnabledOption.ControlsEnabled

			Case "DataGridView", "EvrovanDataGridView"
				Dim dtg As DataGridView = ctl
				dtg.ReadOnly = IIf(m_EvrovanFormContorlsEnabledOption.ControlsEnabled, False, True)

			Case "Button", "EvrovanButton"
				Dim btn As Button = ctl
				btn.Enabled = m_EvrovanFormContorlsEnabledOption.ControlsEnabled

			Case "DateTimePicker", "EvrovanDateTimePicker"
				Dim dtp As System.Windows.Forms.DateTimePicker = ctl
				dtp.Enabled = m_EvrovanFormContorlsEnabledOption.ControlsEnabled

			Case Else
				' do nothing

		End Select

		Dim ctlSub As Control
		For Each ctlSub In ctl.Controls
			SetControlEnabledState(ctlSub)
		Next ctlSub

	End Sub

	''' <summary>Durchsucht die Form nach allen Steuerelementen, die bestimmte Tag-Eigenschaft erfüllen und setzt die Visible-Eigenschaft</summary>
	Public Sub FelderEinAusBlenden(ByVal Tag As String, ByVal Visible As Boolean)

		' Every control whose Tag matches is changed, at any depth, not just the first one found.
		Dim ctl As Control
		For Each ctl In Me.Controls
			SetControlVisibleStateByTag(ctl, Tag, Visible)
		Next ctl

	End Sub

	''' <summary>Durchsucht die Form nach allen Steuerelementen, die bestimmte Tag-Eigenschaft erfüllen und setzt die Enabled-Eigenschaft</summary>
	Public Sub FelderEnabledSetzen(ByVal Tag As String, ByVal Enabled As Boolean)

		Dim ctl As Control
		For Each ctl In Me.Controls
			SetControlEnabledStateByTag(ctl, Tag, Enabled)
		Next ctl

	End Sub

	Private Sub SetControlVisibleStateByTag(ByVal ctl As Control, ByVal Tag As String, _
	 ByVal Visible As Boolean)

		' A matching container still recurses, so nested controls with the same tag are set as
		' well.
		If ctl.Tag = Tag Then
			ctl.Visible = Visible
		End If

		Dim ctlSub As Control
		For Each ctlSub In ctl.Controls
			SetControlVisibleStateByTag(ctlSub, Tag, Visible)
		Next ctlSub

	End Sub

	Private Sub SetControlEnabledStateByTag(ByVal ctl As Control, ByVal Tag As String, _
	 ByVal Enabled As Boolean)

		If ctl.Tag = Tag Then
			ctl.Enabled = Enabled
		End If

		Dim ctlSub As Control
		For Each ctlSub In ctl.Controls
			SetControlEnabledStateByTag(ctlSub, Tag, Enabled)
		Next ctlSub

	End Sub

#End Region ' ControlEnabled

#Region "ControlWert"

	Public Sub FeldWertSetzen(ByVal Tag As String, ByVal Value As Object)

		Dim ctl As Control
		For Each ctl In Me.Controls
			SetControlValueByTag(ctl, Tag, Value)
		Next ctl

	End Sub

	Private Sub SetControlValueByTag(ByVal ctl As Control, ByVal Tag As String, ByVal Value As Object)

		' Only the listed control kinds receive the value. Other matching controls are passed
		' over, but their children are still searched.
		If ctl.Tag = Tag Then

			Select Case TypeName(ctl)

				Case "TextBox", "EvrovanTextBox", "VorgabeTextBox"
					Dim tb As TextBox = ctl
					' Value is converted implicitly to the property's type: text here, Boolean for
					' CheckBox.Checked below.
					tb.Text = Value

				Case "RichTextBox", "Evrovan_RichTextBox"
					Dim rtb As RichTextBox = ctl
					rtb.Text = Value

				Case "MaskedTextBox", "EvrovanMaskedTextBox"
					Dim mtb As MaskedTextBox = ctl
					mtb.Text = Value

				Case "ComboBox", "EvrovanMCComboBox", "VorgabeComboBox"
					Dim cbo As ComboBox = ctl
					cbo.Text = Value

				Case "CheckBox", "VorgabeCheckBox"
					Dim cbo As CheckBox = ctl
					cbo.Checked = Value

				Case Else
					' do nothing

			End Select

		End If

		Dim ctlSub As Control
		For Each ctlSub In ctl.Controls
			SetControlValueByTag(ctlSub, Tag, Value)
		Next ctlSub

	End Sub

	''' <summary>
	''' Returns the first match found in depth-first order over Controls, or Nothing when no
	''' supported control carries the tag.
	''' </summary>
	Public Function FeldWertAuslesen(ByVal Tag As String) As Object

		Dim wert As Object

		Dim ctl As Control
		For Each ctl In Me.Controls
			wert = GetControlValueByTag(ctl, Tag)
			If Not wert Is Nothing Then Return wert
		Next ctl

		Return Nothing

	End Function

	Private Function GetControlValueByTag(ByVal ctl As Control, _
	 ByVal Tag As String) As Object

		' A matched control of an unlisted kind returns nothing here, so the search continues into
		' its children and then its siblings.
		If ctl.Tag = Tag Then
			Select Case TypeName(ctl)

				Case "TextBox", "EvrovanTextBox", "ctlDatumEingabe", "VorgabeTextBox"
					Dim tb As TextBox = ctl
					Return tb.Text

				Case "RichTextBox", "Evrovan_RichTextBox"
					Dim rtb As RichTextBox = ctl
					Return rtb.Text

				Case "MaskedTextBox", "EvrovanMaskedTextBox"
					Dim mtb As MaskedTextBox = ctl
					Return mtb.Text

				Case "ComboBox", "EvrovanMCComboBox", "VorgabeComboBox"
					Dim cbo As ComboBox = ctl
					Return cbo.Text

				Case "CheckBox", "VorgabeCheckBox"
					Dim cbo As CheckBox = ctl
					' Returns the Boolean, so an unchecked box yields False rather than Nothing
					' and ends the search.
					Return cbo.Checked

				Case Else
					' do nothing

			End Select
		End If

		Dim ctlSub As Control
		Dim wert As Object
		For Each ctlSub In ctl.Controls
			wert = GetControlValueByTag(ctlSub, Tag)
			If Not wert Is Nothing Then Return wert
		Next ctlSub

		Return Nothing

	End Function

#End Region ' ControlWert

#Region "Form Hashtable"

	''' <summary>
	''' Replaces the shared list for all later constructions. Forms created earlier stay in the old
	''' list.
	''' </summary>
	Public Shared Sub InitForms(ByVal evrovanForms As List(Of EvrovanFormCore))
		s_Forms = evrovanForms
	End Sub

	Public Shared ReadOnly Property Forms() As List(Of EvrovanFormCore)
		Get
			Return s_Forms
		End Get
	End Property

#End Region ' Form Hashtable

#Region "TabWithEnter"

	''' <summary>Hängt an alle Steuerelemente den Enter-Ereignishandler an und sammelt die Tabstop-Steuerelemente</summary>
	Private Sub AddEnterkeyHandler()

		' Any runtime error in this method is skipped, and execution continues with the next
		' statement.
		On Error Resume Next

		If m_EvrovanFormTabWithEnterEnabled Then
			Dim ctl As Control
			For Each ctl In Me.Controls
				' Containers receive no handler themselves. Only leaf controls are wired and, when
				' they have TabStop, collected.
				If ctl.Controls.Count > 0 Then
					AddEnterkeyHandlerToControl(ctl)
				Else
					AddHandler ctl.KeyDown, AddressOf Enter_KeyDown
					If ctl.TabStop Then
						m_TabEnterControls.Add(ctl)
					End If
				End If
			Next ctl
		End If

		' The sort compares only TabIndex values, which are numbered within each container.
		' Controls in different containers with equal TabIndex therefore have no defined relative
		' order.
		m_TabEnterControls.Sort(New TabEnterControlComparer)

		If m_Debug_PrintControls Then
			' Debug aid that lists the sorted navigation order.
			PrintControls()
		End If

	End Sub

	Private Sub PrintControls()

		Debug.Print("Controls im Form: " & Me.Name)

		Dim ctl As Control
		For Each ctl In m_TabEnterControls
			Debug.Print(ctl.Name & " " & ctl.TabIndex)
		Next ctl

	End Sub

	Private Sub AddEnterkeyHandlerToControl(ByVal ctl As Control)

		If ctl.Controls.Count > 0 Then
			Dim ctlSub As Control
			For Each ctlSub In ctl.Controls
				AddEnterkeyHandlerToControl(ctlSub)
			Next ctlSub
		Else
			AddHandler ctl.KeyDown, AddressOf Enter_KeyDown
			If ctl.TabStop Then m_TabEnterControls.Add(ctl)
		End If

	End Sub

	Private Function IsTabWithEnterExcludeControl(ByVal ctl As Control) As Boolean

		' Compares by Equals, so the exclusion list must hold the very control instances on this
		' form.
		For Each excludeCtl As Control In m_EvrovanFormTabWithEnterExcludeControls
			If excludeCtl.Equals(ctl) Then Return True
		Next

		Return False

	End Function

	Private Sub Enter_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

		' Only Return and Tab are handled. Any other key passes through untouched.
		If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then

			Dim tb As TextBox = TryCast(sender, TextBox)
			If tb IsNot Nothing Then
				' Single-line text boxes suppress the key press. Multiline boxes and other control
				' types still receive the key.
				If Not tb.Multiline Then e.SuppressKeyPress = True
			End If

			' Tab always advances. Enter advances only from controls not on the exclusion list.
			If e.KeyCode = Keys.Tab OrElse Not IsTabWithEnterExcludeControl(CType(sender, Control)) Then
				Dim nextCtl As Control = GetNextTabEnterControl(CType(sender, Control))
				If nextCtl IsNot Nothing Then nextCtl.Focus()
			End If

		End If

	End Sub

	''' <summary>
	''' Finds the current control by linear search and returns the next one in the list, wrapping to
	''' the first. For a list of 3 with the current control at index 2, Count 3 is not greater than
	''' 3, so index 0 is returned. A control not in the list yields Nothing, and focus stays where
	''' it is.
	''' </summary>
	Private Function GetNextTabEnterControl(ByVal currentControls As Control) As Control

		Dim index As Integer

		For Each ctl As Control In m_TabEnterControls
			If ctl IsNot Nothing AndAlso ctl.Equals(currentControls) Then
				If m_TabEnterControls.Count > index + 1 Then Return CType(m_TabEnterControls(index + 1), Control)
				If m_TabEnterControls.Count > 0 Then Return CType(m_TabEnterControls(0), Control)
			End If
			index += 1
		Next

		Return Nothing

	End Function

#End Region ' TabWithEnter

#Region "EvrovanKeyDownHandler"

	Private Sub AddEvrovanKeyDownHandler()

		' Starts at the form itself. The recursion attaches the handler only to leaf controls.
		If m_EvrovanFormEvrovanKeyDownEnabled Then AddEvrovanKeyHandlerToControl(Me)

	End Sub

	Private Sub AddEvrovanKeyHandlerToControl(ByVal ctl As Control)

		If ctl.Controls.Count > 0 Then
			Dim ctlSub As Control
			For Each ctlSub In ctl.Controls
				AddEvrovanKeyHandlerToControl(ctlSub)
			Next ctlSub
		Else
			' Containers with children get no handler, so their own KeyDown is not forwarded.
			AddHandler ctl.KeyDown, AddressOf Evrovan_KeyDown
		End If

	End Sub

	Private Sub Evrovan_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

		RaiseEvent EvrovanKeyDown(sender, e)

	End Sub

#End Region ' EvrovanKeyDownHandler

#Region "Hilfe und MDI"

	Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

		' keyData includes modifier bits, so only plain F1 matches. Returning True marks the key
		' as handled.
		If EvrovanFormHilfeAktiviert And keyData = Keys.F1 Then
			OpenHelp()
			Return True
		Else
			Return MyBase.ProcessCmdKey(msg, keyData)
		End If

	End Function

	Private Sub OpenHelp()

		' The enum is converted to its integer value and then to text, which is passed as the
		' topic id.
		Dim kontext As String = CStr(CInt(EvrovanFormHilfeKontext))
		' The backslash helper ensures a separator between the application path and the help file
		' name.
		Help.ShowHelp(Me, UtilString.BackslashAnhängen(FormsCoreApp.ProgPfad.AnwendungsPfad) & "Quatero.chm", HelpNavigator.TopicId, kontext)

	End Sub

	Private Sub SetMdiParentOption()

		' Applies only when the flag was set before Load.
		If EvrovanFormInMDIParentEnabled Then Me.MdiParent = FormsCoreApp.MdiParent

	End Sub

#End Region ' Hilfe und MDI

#Region "TabIndexComparer"

	''' <summary>
	''' Orders the navigation list by ascending TabIndex. Entries that are not controls compare as
	''' equal.
	''' </summary>
	Private Class TabEnterControlComparer
		Implements IComparer

		Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
		 Implements System.Collections.IComparer.Compare

			Dim ctlX As Control = TryCast(x, Control)
			Dim ctlY As Control = TryCast(y, Control)

			If ctlX IsNot Nothing And ctlY IsNot Nothing Then
				Return CInt(ctlX.TabIndex).CompareTo(CInt(ctlY.TabIndex))
			Else
				Return 0
			End If

		End Function

	End Class

#End Region ' TabIndexComparer

#Region "DebugSection"

	''' <summary>
	''' Browsable(False) hides the property from the designer property grid. Set it before Load to
	''' print the navigation order.
	''' </summary>
	<Browsable(False)> _
	Public Property Debug_PrintControls() As Boolean
		Get
			Return m_Debug_PrintControls
		End Get
		Set(ByVal value As Boolean)
			m_Debug_PrintControls = value
		End Set
	End Property

#End Region ' DebugSection

#Region "Datenbanksection"

	''' <summary>
	''' Read on Load to decide whether to restore placement, and passed to SaveWindow on close.
	''' </summary>
	Public Property EvrovanFormWindowSaveOption() As UtilFormWindowSaveOption
		Get
			Return m_EvrovanFormWindowSaveOption
		End Get
		Set(ByVal Value As UtilFormWindowSaveOption)
			m_EvrovanFormWindowSaveOption = Value
		End Set
	End Property
	Public Property EvrovanFormInAccessMDI() As Boolean
		Get
			Return m_EvrovanFormInAccessMDI
		End Get
		Set(ByVal Value As Boolean)
			m_EvrovanFormInAccessMDI = Value
		End Set
	End Property

#End Region ' Datenbanksection

#Region "Specials"

	''' <summary>Setzt das zugehörige Modul für die Dokumentationsverwaltung.</summary>
	Public Property EvrovanFormModul() As EvrovanFormModul
		Get
			Return m_EvrovanFormModul
		End Get
		Set(ByVal Value As EvrovanFormModul)
			m_EvrovanFormModul = Value
		End Set
	End Property

#End Region ' Specials

#Region "Mouse"

	<Browsable(False)> _
	Public Property EvrovanFormBackupLeft() As Integer
		Get
			Return m_EvrovanFormBackupLeft
		End Get
		Set(ByVal Value As Integer)
			m_EvrovanFormBackupLeft = Value
		End Set
	End Property
	''' <summary>
	''' Holds the top coordinate recorded by BackupLocation.
	''' </summary>
	<Browsable(False)> _
	Public Property EvrovanFormBackupTop() As Integer
		Get
			Return m_EvrovanFormBackupTop
		End Get
		Set(ByVal Value As Integer)
			m_EvrovanFormBackupTop = Value
		End Set
	End Property
	''' <summary>
	''' Must be true before Load, or SetControlMouseDown wires nothing.
	''' </summary>
	Public Property EvrovanFormMouseDownEnabled() As Boolean
		Get
			Return m_EvrovanFormMouseDownEnabled
		End Get
		Set(ByVal Value As Boolean)
			m_EvrovanFormMouseDownEnabled = Value
		End Set
	End Property

	' MouseDownOption
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
	Public Property EvrovanFormMouseDownOption() As [EvrovanFormMouseDownOption]
		Get
			Return m_EvrovanFormMouseDownOption
		End Get
		Set(ByVal Value As [EvrovanFormMouseDownOption])
			m_EvrovanFormMouseDownOption = Value
		End Set
	End Property

#End Region ' Mouse

#Region "ControlsEnabled"

	''' <summary>
	''' Controls whether Load applies the enabled or read-only state. The state itself comes from
	''' the option below.
	''' </summary>
	Public Property EvrovanFormControlsEnabledSetzen() As Boolean
		Get
			Return m_EvrovanFormControlsEnabledSetzen
		End Get
		Set(ByVal Value As Boolean)
			m_EvrovanFormControlsEnabledSetzen = Value
		End Set
	End Property
	''' <summary>
	''' Content serialization lets designer-set ControlsEnabled values and exclusions persist with
	''' the form.
	''' </summary>
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
	Public Property EvrovanFormContorlsEnabledOption() As [EvrovanFormControlsEnabledOption]
		Get
			Return m_EvrovanFormContorlsEnabledOption
		End Get
		Set(ByVal Value As [EvrovanFormControlsEnabledOption])
			m_EvrovanFormContorlsEnabledOption = Value
		End Set
	End Property

#End Region ' ControlsEnabled

#Region "TabIndex"

	''' <summary>
	''' Must be true before Load. After Load, changing it neither adds nor removes handlers.
	''' </summary>
	Public Property EvrovanFormTabWithEnterEnabled() As Boolean
		Get
			Return m_EvrovanFormTabWithEnterEnabled
		End Get
		Set(ByVal Value As Boolean)
			m_EvrovanFormTabWithEnterEnabled = Value
		End Set
	End Property
	''' <summary>
	''' Replacing or editing this list takes effect on the next key press, because it is read on
	''' each Enter.
	''' </summary>
	Public Property EvrovanFormTabWithEnterExcludeControls() As List(Of Control)
		Get
			Return m_EvrovanFormTabWithEnterExcludeControls
		End Get
		Set(ByVal value As List(Of Control))
			m_EvrovanFormTabWithEnterExcludeControls = value
		End Set
	End Property

#End Region ' TabIndex

#Region "BackColor"

	''' <summary>
	''' When false, the registry back colour, the gradient painting and the resize refresh are all
	''' skipped, and designer colours stay.
	''' </summary>
	Public Property EvrovanFormAutoBackColorEnabled() As Boolean
		Get
			Return m_EvrovanFormAutoBackColorEnabled
		End Get
		Set(ByVal Value As Boolean)
			m_EvrovanFormAutoBackColorEnabled = Value
		End Set
	End Property

#End Region ' BackColor

#Region "Language"

	''' <summary>
	''' Set after placement is restored on Load.
	''' </summary>
	<Browsable(False)> _
	Public Property EvrovanFormLastWindowState() As System.Windows.Forms.FormWindowState
		Get
			Return m_EvrovanFormLastWindowState
		End Get
		Set(ByVal Value As System.Windows.Forms.FormWindowState)
			m_EvrovanFormLastWindowState = Value
		End Set
	End Property

#End Region ' Language

#Region "EvrovanKeyDown"

	''' <summary>
	''' Must be true before Load for the EvrovanKeyDown event to be raised.
	''' </summary>
	Public Property EvrovanFormEvrovanKeyDownEnabled() As Boolean
		Get
			Return m_EvrovanFormEvrovanKeyDownEnabled
		End Get
		Set(ByVal Value As Boolean)
			m_EvrovanFormEvrovanKeyDownEnabled = Value
		End Set
	End Property

#End Region 'EvrovanKeyDown

#Region "MDI Parent Child"

#Region "MdiParent"

	''' <summary>
	''' Read once on Load. When true, the form is attached to the application's MDI parent.
	''' </summary>
	Public Property EvrovanFormInMDIParentEnabled() As Boolean

#End Region ' MdiParent

#End Region ' MDI Parent Child

#Region "AutoFont"

	''' <summary>
	''' When false, SetFormDesign leaves the form's font unchanged.
	''' </summary>
	Public Property EvrovanFormAutoFontEnabled() As Boolean = True

#End Region ' AutoFont

#Region "Help"

	''' <summary>
	''' When true, F1 opens the help file at the context below.
	''' </summary>
	Public Property EvrovanFormHilfeAktiviert() As Boolean = False

	''' <summary>
	''' Converted to its integer value to form the help topic id.
	''' </summary>
	Public Property EvrovanFormHilfeKontext() As EvrovanHilfeKontextIDs = EvrovanHilfeKontextIDs.Start

#End Region ' Help

End Class
