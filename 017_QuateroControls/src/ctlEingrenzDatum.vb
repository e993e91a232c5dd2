' Provides combo boxes for choosing a date range by a preset name such as "Heute" or "Letzter
' Monat". UtilDate.GetEingrenzung resolves the name into a DateRange. The second control also
' drives two DateTimePickers that are assigned from outside through its properties. Its
' "Eingrenzung" entry takes the range from the pickers, and every other entry writes the computed
' range into them and locks them. Whenever the selection changes, the box loses focus or the
' control is created, SetDatumZustand brings the pickers into line with the text.
Option Strict On
Option Explicit On

Imports Quatero.Basis.Datentypen

Public Class ctlEingrenzDatum
    Inherits ComboBox

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ' Only in the designer, and only while the list is empty, the preset list is filled and
        ' the style is set to DropDownList, so the designer stores the entries and later runs keep
        ' them.
        If DesignMode And Me.Items.Count <= 0 Then
            Me.DropDownStyle = ComboBoxStyle.DropDownList
            Me.Items.Clear()
            Me.Items.Add("")
            Me.Items.Add("Heute")
            Me.Items.Add("Morgen")
            Me.Items.Add("Übermorgen")
            Me.Items.Add("Aktuelle Woche")
            Me.Items.Add("Nächste Woche")
            Me.Items.Add("Letzte Woche")
            Me.Items.Add("Aktueller Monat")
            Me.Items.Add("Nächster Monat")
            Me.Items.Add("Letzter Monat")
            Me.Items.Add("Aktuelles Jahr")
            Me.Items.Add("Nächstes Jahr")
            Me.Items.Add("Letztes Jahr")
            Me.Items.Add("1. Quartal")
            Me.Items.Add("2. Quartal")
            Me.Items.Add("3. Quartal")
            Me.Items.Add("4. Quartal")
        End If
    End Sub

    Public Function GetEingrenzung() As DateRange
        ' The whole range comes from the displayed text, so a name that UtilDate does not
        ' recognise decides the result there.
        Return UtilDate.GetEingrenzung(Me.Text)
    End Function

End Class


Public Class ctlEingrenzDatumVonBis
    Inherits ComboBox

    ''' <summary>
    ''' Because the fields are WithEvents, assigning a picker through CtlEingrenzDtpVon or
    ''' CtlEingrenzDtpBis also attaches the Leave handlers below to it.
    ''' </summary>
    Private WithEvents m_dtpVon As DateTimePicker
    Private WithEvents m_dtpBis As DateTimePicker


    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ' At run time, and in the designer once items exist, creation synchronises the pickers
        ' instead; the pickers must therefore be assigned before the control is created, or a
        ' message box appears.
        If DesignMode And Me.Items.Count <= 0 Then
            Me.Items.Clear()
            Me.Items.Add("Eingrenzung")
            Me.Items.Add("Heute")
            Me.Items.Add("Morgen")
            Me.Items.Add("Übermorgen")
            Me.Items.Add("Aktuelle Woche")
            Me.Items.Add("Nächste Woche")
            Me.Items.Add("Letzte Woche")
            Me.Items.Add("Aktueller Monat")
            Me.Items.Add("Nächster Monat")
            Me.Items.Add("Letzter Monat")
            Me.Items.Add("Vorletzter Monat")
            Me.Items.Add("Aktuelles Jahr")
            Me.Items.Add("Nächstes Jahr")
            Me.Items.Add("Letztes Jahr")
            Me.Items.Add("Vorletztes Jahr")
            Me.Items.Add("1. Quartal")
            Me.Items.Add("2. Quartal")
            Me.Items.Add("3. Quartal")
            Me.Items.Add("4. Quartal")
        Else
            SetDatumZustand()
        End If
    End Sub

    Private Sub ctlEingrenzDatumVonBis_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        SetDatumZustand()
    End Sub

    Private Sub ctlEingrenzDatumVonBis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SelectedValueChanged
        SetDatumZustand()
    End Sub

    ''' <summary>
    ''' Leaving the start picker with a start after the end moves the end up to the start, so the
    ''' range never runs backwards.
    ''' </summary>
    Private Sub m_dtpVon_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_dtpVon.Leave
        If m_dtpBis.Value < m_dtpVon.Value Then
            m_dtpBis.Value = m_dtpVon.Value
        End If
    End Sub

    ''' <summary>
    ''' The reverse case: leaving the end picker with an end before the start moves the start down
    ''' to the end.
    ''' </summary>
    Private Sub m_dtpBis_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_dtpBis.Leave
        If m_dtpBis.Value < m_dtpVon.Value Then
            m_dtpVon.Value = m_dtpBis.Value
        End If
    End Sub

    Public Function GetEingrenzung() As DateRange
        ' Without both pickers there is no range; CheckDtpControls has already shown a message
        ' box.
        If CheckDtpControls() = False Then Return Nothing

        If Me.Text = "Eingrenzung" Then
            ' The time parts of the pickers are dropped and the range is widened to whole days: a
            ' start picker at 14:30 gives 00:00:00, and the end day runs to 23:59:59.
            Return New DateRange(
                                    New DateTime(m_dtpVon.Value.Year, m_dtpVon.Value.Month, m_dtpVon.Value.Day, 0, 0, 0),
                                    New DateTime(m_dtpBis.Value.Year, m_dtpBis.Value.Month, m_dtpBis.Value.Day, 23, 59, 59)
                                )
        Else
            Return UtilDate.GetEingrenzung(Me.Text)
        End If
    End Function

    ''' <summary>
    ''' Keeps the pickers in step with the text. "Eingrenzung" unlocks them for manual entry, an
    ''' empty text resets both to today and locks them, and any other text shows the computed range
    ''' in locked pickers.
    ''' </summary>
    Private Sub SetDatumZustand()
        If CheckDtpControls() = False Then Return
        If Me.Text = "Eingrenzung" Then
            ' Eingrenzung, dann von und bis eingabebereit
            m_dtpVon.Enabled = True
            m_dtpBis.Enabled = True
        ElseIf UtilString.IsStringLeer(Text) Then
            m_dtpVon.Value = System.DateTime.Today
            m_dtpBis.Value = System.DateTime.Today
            m_dtpVon.Enabled = False
            m_dtpBis.Enabled = False
        Else
            ' The preset's range is shown but cannot be edited, because the preset stays
            ' authoritative in GetEingrenzung.
            Dim rangeDatum As DateRange
            rangeDatum = UtilDate.GetEingrenzung(Text)
            m_dtpVon.Value = rangeDatum.Von
            m_dtpBis.Value = rangeDatum.Bis
            m_dtpVon.Enabled = False
            m_dtpBis.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A missing picker shows a message box on every call that checks it.
    ''' </summary>
    Private Function CheckDtpControls() As Boolean
        If m_dtpVon Is Nothing Then
            MsgBox("ctlEingrenzdatum.CtlEingrenzDtpVon nicht festgelegt!", vbExclamation)
            Return False
        ElseIf m_dtpBis Is Nothing Then
            MsgBox("ctlEingrenzdatum.CtlEingrenzDtpBis nicht festgelegt!", vbExclamation)
            Return False
        Else
            Return True
        End If
    End Function

    Public Property CtlEingrenzDtpVon() As DateTimePicker
        Get
            Return m_dtpVon
        End Get
        Set(ByVal value As DateTimePicker)
            m_dtpVon = value
        End Set
    End Property

    Public Property CtlEingrenzDtpBis() As DateTimePicker
        Get
            Return m_dtpBis
        End Get
        Set(ByVal value As DateTimePicker)
            m_dtpBis = value
        End Set
    End Property
End Class
