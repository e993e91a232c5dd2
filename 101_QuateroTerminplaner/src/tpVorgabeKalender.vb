' Calendar defaults page: a start and an end hour form a scale, and the span between them decides
' which hours-per-column values cmbStundenProSpalte offers and which one is preselected. Load
' fills that list from the current span and restores the stored value from the registry (default
' 4). Only after that does it clear Init, so that later span changes may replace the selection.
' Opening a scale dropdown saves its value so that an invalid new choice can be reverted.
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Registry.RegistryInt
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Controls


Public Class tpVorgabeKalender

  Private m_SkalaVon As Integer,
          m_SkalaBis As Integer

  'Abhängig von der gültigen Beziehung
  Private m_ColsPD4 As Object() = {1},
          m_ColsPD6 As Object() = {1, 2},
          m_ColsPD8 As Object() = {1, 2},
          m_ColsPD10 As Object() = {1, 2},
          m_ColsPD12 As Object() = {1, 2, 3},
          m_ColsPD14 As Object() = {1, 2},
          m_ColsPD16 As Object() = {1, 2, 4},
          m_ColsPD18 As Object() = {1, 2, 3},
          m_ColsPD20 As Object() = {1, 2, 4, 5},
          m_ColsPD22 As Object() = {1, 2, 11},
          m_ColsPD24 As Object() = {1, 2, 4, 6}


  '******************************************************************************************************


  Dim Init As Boolean = True

  Public Sub New()

    ' Dieser Aufruf ist erforderlich.
    InitializeComponent()

    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.


    'Wochentage
    cmbWochentage.DataSource = ComboBoxWert.GetComboBoxWerte("5;Montag bis Freitag;6;Montag bis Samstag;7;Montag bis Sonntag;")
    cmbWochentage.DisplayMember = "Display"
    cmbWochentage.ValueMember = "Value"


  End Sub

  Private Sub tpVorgabeKalender_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    ' The list is rebuilt from the span before the stored registry value is written into Text.
    AddRangeSpaltenProTag() 'Init Spalten Array
    cmbStundenProSpalte.Text = GetSetting(RegistrySection.Grundeinstellungen, "TerminStundenProSpalte", 4)

    FelderEinAusBlenden("KalenderAktInterv", chkKalenderAkt.Checked)

    ' From here on, span changes reach SetSpaltenProTag and may overwrite the restored value.
    Init = False
  End Sub

  Private Sub cmbSkalaVon_DropDown(sender As Object, e As EventArgs) Handles cmbSkalaVon.DropDown
    ' Saved when the list opens, so SelectedValueChanged can restore this value if the new pair
    ' fails SkalaVonBisOk.
    m_SkalaVon = CInt(cmbSkalaVon.Text)
  End Sub

  Private Sub cmbSkalaBis_DropDown(sender As Object, e As EventArgs) Handles cmbSkalaBis.DropDown
    m_SkalaBis = CInt(cmbSkalaBis.Text)
  End Sub

  Private Sub cmbSkalaVon_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbSkalaVon.SelectedValueChanged

    ' An invalid pair restores the old start. A valid pair rebuilds the hours-per-column list for
    ' the new span.
    If SkalaVonBisOk() = False Then
      cmbSkalaVon.Text = CStr(m_SkalaVon)
    Else
      SetSpaltenProTag()
    End If

  End Sub

  Private Sub cmbSkalaBis_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbSkalaBis.SelectedValueChanged

    If SkalaVonBisOk() = False Then
      cmbSkalaBis.Text = CStr(m_SkalaBis)
    Else
      SetSpaltenProTag()
    End If

  End Sub

  Function SkalaVonBisOk() As Boolean


    ' The start must be strictly below the end. For example, 8 and 8 fail, while 6 and 18 pass.
    If CInt(NZ(cmbSkalaVon.Text, 0)) < CInt(NZ(cmbSkalaBis.Text, 0)) Then

      'Eingabe Ok
      SkalaVonBisOk = True

    Else
      SkalaVonBisOk = False

    End If

  End Function

  'aktueller Bereich
  Public Function GetStundenSkala() As Integer
    ' The span in hours, for example 18 - 6 = 12. It can be zero or negative when the pair is
    ' invalid.
    GetStundenSkala = CInt(NZ(cmbSkalaBis.Text, 0)) - CInt(NZ(cmbSkalaVon.Text, 0))

  End Function

  'Maximale Monteursspalten nach Uhrzeitspalten
  Public Sub SetSpaltenProTag()

    ' Skipped during construction and Load, so the registry value is not replaced by a span
    ' default.
    If Init = True Then Exit Sub

    Dim SpaltenProTag As Integer = CInt(NZ(cmbStundenProSpalte.Text, 0))

    'Ranges setzen
    AddRangeSpaltenProTag()

    ' Preselects a default for the span. For example, span 12 offers {1, 2, 3} and picks 3. Odd
    ' spans or spans outside 2 to 24 match no case and keep the value restored by
    ' AddRangeSpaltenProTag.
    Select Case GetStundenSkala()

      Case 2
        cmbStundenProSpalte.Text = CStr(1)
      Case 4
        cmbStundenProSpalte.Text = CStr(1)
      Case 6
        cmbStundenProSpalte.Text = CStr(2)
      Case 8
        cmbStundenProSpalte.Text = CStr(2)
      Case 10
        cmbStundenProSpalte.Text = CStr(2)
      Case 12
        cmbStundenProSpalte.Text = CStr(3)
      Case 14
        cmbStundenProSpalte.Text = CStr(2)
      Case 16
        cmbStundenProSpalte.Text = CStr(4)
      Case 18
        cmbStundenProSpalte.Text = CStr(3)
      Case 20
        cmbStundenProSpalte.Text = CStr(5)
      Case 22
        cmbStundenProSpalte.Text = CStr(11)
      Case 24
        cmbStundenProSpalte.Text = CStr(6)
    End Select

  End Sub

  Public Sub AddRangeSpaltenProTag()
    'Default
    Dim SpaltenProTag As Integer = CInt(NZ(cmbStundenProSpalte.Text, 0))

    ' Clearing the items changes Text, which is why the value read above is written back at the
    ' end.
    cmbStundenProSpalte.Items.Clear()

    ' A span with no matching case leaves the list empty, but the previous text is still restored.
    Select Case GetStundenSkala()

      Case 2
        cmbStundenProSpalte.Items.AddRange(m_ColsPD4)
      Case 4
        cmbStundenProSpalte.Items.AddRange(m_ColsPD4)
      Case 6
        cmbStundenProSpalte.Items.AddRange(m_ColsPD6)
      Case 8
        cmbStundenProSpalte.Items.AddRange(m_ColsPD8)
      Case 10
        cmbStundenProSpalte.Items.AddRange(m_ColsPD10)
      Case 12
        cmbStundenProSpalte.Items.AddRange(m_ColsPD12)
      Case 14
        cmbStundenProSpalte.Items.AddRange(m_ColsPD14)
      Case 16
        cmbStundenProSpalte.Items.AddRange(m_ColsPD16)
      Case 18
        cmbStundenProSpalte.Items.AddRange(m_ColsPD18)
      Case 20
        cmbStundenProSpalte.Items.AddRange(m_ColsPD20)
      Case 22
        cmbStundenProSpalte.Items.AddRange(m_ColsPD22)
      Case 24
        cmbStundenProSpalte.Items.AddRange(m_ColsPD24)
    End Select

    'Ursprünglichen Wert wieder setzen, hat sich durch Add Range verändert
    cmbStundenProSpalte.Text = CStr(SpaltenProTag)

  End Sub


  Private Sub chkKalenderAkt_CheckedChanged(sender As Object, e As EventArgs) Handles chkKalenderAkt.CheckedChanged
    ' Same call as in Load, so the interval fields stay in step with the checkbox.
    FelderEinAusBlenden("KalenderAktInterv", chkKalenderAkt.Checked)
  End Sub
End Class
