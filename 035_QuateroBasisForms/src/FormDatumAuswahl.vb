' A date-picker dialog keeps a calendar control and a text box in sync and hands the chosen date
' back through a property, while a second class queues a delegate onto a form's UI thread. The
' _Init flag mutes both sync handlers from construction until the form is first shown. OK copies
' the calendar selection into the result, and any other close sets Cancel plus a fixed placeholder
' date. The invoker posts at once when the form already has a handle, otherwise it polls once a
' second with a timer until one exists.
Imports Quatero.Basis.Datentypen


''' <summary>
''' Datumsauswahl
''' </summary>
Public Class FormDatumAuswahl
    Inherits Quatero.Basis.Forms.EvrovanForm

    Public Property EvrovanAuswahlDatum As Date

  
    Public Sub New()

        Me.New(Date.Today)

    End Sub

    Public Sub New(VorgabeDatum As Date)


        ' Set before InitializeComponent so seeding the calendar and text box below does not make
        ' their change handlers write back into each other.
        _Init = True
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ctlKalender.DateChangedCallback = AddressOf ctlKalender_DateChanged
        ctlKalender.SelectionStart = VorgabeDatum
        ctlTxtDatumEingabe.Text = VorgabeDatum.ToShortDateString()
    End Sub

    Private Sub FormDatumAuswahl_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        _Init = False
        ctlKalender.Focus()
    End Sub

    Private Sub FormDatumAuswahl_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If DialogResult <> Windows.Forms.DialogResult.OK Then
            'hier im Closing DialogResult=Cancel setzen
            DialogResult = Windows.Forms.DialogResult.Cancel
            ' Callers should test DialogResult first; this fixed date only marks that nothing was
            ' chosen.
            EvrovanAuswahlDatum = #01/01/1900#
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        EvrovanAuswahlDatum = ctlKalender.SelectionStart
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Dim _Init As Boolean
    ''' <summary>
    ''' Wired through DateChangedCallback in the constructor rather than by a Handles clause.
    ''' </summary>
    Public Sub ctlKalender_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs)
        If _Init Then Exit Sub
        ctlTxtDatumEingabe.Text = UtilDate.NZ(e.Start).ToShortDateString()
    End Sub

    Private Sub ctlTxtDatumEingabe_KeyDown(sender As Object, e As KeyEventArgs) Handles ctlTxtDatumEingabe.KeyDown
        If e.KeyCode = Keys.Enter Then
            ctlKalender.Focus()
        End If

    End Sub

    Private Sub ctlTxtDatumEingabe_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles ctlTxtDatumEingabe.TextDurchEingabeGeaendert
        If _Init Then Exit Sub
        ' Typed text is converted by UtilDate.NZ and becomes the calendar's selection, the value
        ' OK later returns.
        ctlKalender.SelectionStart = UtilDate.NZ(ctlTxtDatumEingabe.Text)
    End Sub

End Class
''' <summary>
''' Manager Invoke
''' </summary>
Public Class FormManagerInvoke

    Private m_Frm As Form
    Private m_CallBackFunc As System.Delegate
    Private m_Args As Object()

    Public Sub New(ByVal Frm As System.Windows.Forms.Form)
        m_Frm = Frm
    End Sub

    Public Sub RunInFormThread(ByVal CallBackFunc As [Delegate], ByVal ParamArray Args As Object())

        ' Kept in fields because the timer path invokes them later; a second call before that tick
        ' replaces the first callback and arguments.
        m_CallBackFunc = CallBackFunc
        m_Args = Args

        If m_Frm.IsHandleCreated Then
            m_Frm.BeginInvoke(m_CallBackFunc, m_Args)
        Else
            Run_AfterFormHandleCreated()
        End If

    End Sub

    Private Sub Run_AfterFormHandleCreated()
        Dim ti As New Timer()
        ti.Interval = 1000
        AddHandler ti.Tick, AddressOf ti_Tick
        ti.Start()

    End Sub

    Private Sub ti_Tick(ByVal obj As Object, ByVal e As EventArgs)

        ' Stops polling once a handle exists, then BeginInvoke runs the stored callback on the
        ' form's thread.
        If m_Frm Is Nothing OrElse m_Frm.IsHandleCreated Then
            Dim ti As Timer = TryCast(obj, Timer)
            ti.[Stop]()
            If m_Frm IsNot Nothing Then
                m_Frm.BeginInvoke(m_CallBackFunc, m_Args)
            End If
        End If
    End Sub


End Class
