' Holds the calendar settings of a page: the weekday range, an hour scale from start to end, and
' the hours shown per column. The span between the two scale boxes picks which hours-per-column
' choices are offered and which one is set by default. Each scale box remembers its value when its
' list opens, so a choice that leaves start not below end is undone. The Init flag blocks the
' default from being reset until loading is done.
Imports Quatero.Controls
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen.UtilString

Public Class tpVorgabeKalender
    Private m_SkalaVon As Integer
    Private m_SkalaBis As Integer
    ''' <summary>
    ''' Choice lists for hours per column, one per span in hours, chosen by the matching case in
    ''' AddRangeSpaltenProTag.
    ''' </summary>
    Private m_ColsPD4() = {1}
    Private m_ColsPD6() = {1, 2}
    Private m_ColsPD8() = {1, 2}
    Private m_ColsPD10() = {1, 2}
    Private m_ColsPD12() = {1, 2, 3}
    Private m_ColsPD14() = {1, 2}
    Private m_ColsPD16() = {1, 2, 4}
    Private m_ColsPD18() = {1, 2, 3, 4}
    Private m_ColsPD20() = {1, 2, 4, 5}
    Private m_ColsPD22() = {1, 2, 11}
    Private m_ColsPD24() = {1, 2, 4, 6}
    Private Init As Boolean = True

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        cmbWochentage.DataSource = ComboBoxWert.GetComboBoxWerte("5;Montag bis Freitag;6;Montag bis Samstag;7;Montag bis Sonntag;")
        cmbWochentage.DisplayMember = "Display"
        cmbWochentage.ValueMember = "Value"
    End Sub
    Private Sub tpVorgabeKalender_Load(ByVal sender As System.Object, _
                           ByVal e As System.EventArgs) Handles Me.Load
        ' Builds the choices from the scale before the stored value is written, so the saved hours
        ' per column, defaulting to 4, can be shown among them.
        AddRangeSpaltenProTag()
        cmbStundenProSpalte.Text = RegistryInt.GetSetting(RegistrySection.Terminverwaltung, "TerminStundenProSpalte", 4)
        FelderEinAusBlenden("KalenderAktInterv", chkKalenderAkt.Checked)
        ' From here on, scale changes reset the hours per column.
        Init = False
    End Sub
    Private Sub cmbSkalaVon_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSkalaVon.DropDown
        ' Keeps the value from before the list opens, so an invalid pick can be undone.
        m_SkalaVon = cmbSkalaVon.Text
    End Sub
    Private Sub cmbSkalaBis_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSkalaBis.DropDown
        m_SkalaBis = cmbSkalaBis.Text
    End Sub
    Private Sub cmbSkalaVon_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSkalaVon.SelectedValueChanged
        If Not SkalaVonBisOk() Then
            ' Start must stay below end; otherwise the earlier value comes back and the columns
            ' are left as they were.
            cmbSkalaVon.Text = m_SkalaVon
            Return
        End If
        Me.SetSpaltenProTag()
    End Sub
    Private Sub cmbSkalaBis_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSkalaBis.SelectedValueChanged
        If Not SkalaVonBisOk() Then
            cmbSkalaBis.Text = m_SkalaBis
            Return
        End If
        SetSpaltenProTag()
    End Sub
    Public Function SkalaVonBisOk() As Boolean
        ' Equal values count as invalid, since the span would be zero.
        If CInt(NZ(cmbSkalaVon.Text, 0)) < CInt(NZ(cmbSkalaBis.Text, 0)) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' For example, a start of 6 and an end of 18 give 12.
    ''' </summary>
    Public Function GetStundenSkala() As Integer
        Return CInt(NZ(cmbSkalaBis.Text, 0)) - CInt(NZ(cmbSkalaVon.Text, 0))
    End Function
    Public Sub SetSpaltenProTag()
        Dim Wert As Integer
        ' Skipped while loading, so the value read from the registry is not overwritten.
        If Init Then
            Return
        End If
        Wert = NZ(cmbStundenProSpalte.Text, 0)
        AddRangeSpaltenProTag()
        ' For a span of 12 the list becomes 1, 2, 3 and 3 is set. A span not listed, such as an
        ' odd one, leaves an empty list and keeps the old text.
        Select Case GetStundenSkala()
            Case 2
                cmbStundenProSpalte.Text = 1
            Case 4
                cmbStundenProSpalte.Text = 1
            Case 6
                cmbStundenProSpalte.Text = 2
            Case 8
                cmbStundenProSpalte.Text = 2
            Case 10
                cmbStundenProSpalte.Text = 2
            Case 12
                cmbStundenProSpalte.Text = 3
            Case 14
                cmbStundenProSpalte.Text = 2
            Case 16
                cmbStundenProSpalte.Text = 4
            Case 18
                cmbStundenProSpalte.Text = 4
            Case 20
                cmbStundenProSpalte.Text = 5
            Case 22
                cmbStundenProSpalte.Text = 11
            Case 24
                cmbStundenProSpalte.Text = 6
        End Select
    End Sub
    Public Sub AddRangeSpaltenProTag()
        Dim Wert As Integer
        ' The current text is kept because clearing the items may reset it, and it is written back
        ' at the end.
        Wert = NZ(cmbStundenProSpalte.Text, 0)
        cmbStundenProSpalte.Items.Clear()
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
        cmbStundenProSpalte.Text = Wert
    End Sub

    Private Sub chkKalenderAkt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKalenderAkt.CheckedChanged
        ' Passes the checkbox state with the name KalenderAktInterv on every change, as is also
        ' done at load.
        FelderEinAusBlenden("KalenderAktInterv", chkKalenderAkt.Checked)
    End Sub
End Class
