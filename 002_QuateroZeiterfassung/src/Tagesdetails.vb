Public Class Tagesdetails
    Public Sub SetValues(datum As Date, NrMitarbeiter As Integer, NameMitarbeiter As String, SollAz As Double, IstAz As Double)
        Dim tag As String = Quatero.Zeiterfassung.EvrovanCalendar.getDayString(datum)
        lblDatum.Text = tag & " " & datum.Date.ToString("dd.MM.yyyy")
        lblMonteur.Text = NrMitarbeiter & " - " & NameMitarbeiter
        lblSollAZ.Text = SollAz & " Std."
        lblIstAz.Text = IstAz & " Std."
        Dim restStd As Double
        Dim uestd As Double
        ' Only one of the two differences stays positive; with SollAz 8 and IstAz 6.5, remaining
        ' hours are 1.5 and overtime is clamped from -1.5 to 0.
        restStd = SollAz - IstAz
        uestd = IstAz - SollAz
        If restStd <= 0 Then
            restStd = 0
        End If
        If uestd <= 0 Then
            uestd = 0
        End If
        lblRestStd.Text = restStd & " Std."
        lblUestd.Text = uestd & " Std."
    End Sub

    Private Delegate Sub DelSetClose()
    Public Sub SetClose()
        ' Invoke runs Close on the thread that owns this window and waits for it, so SetClose can
        ' be called from other threads.
        Me.Invoke(New DelSetClose(AddressOf Close))
    End Sub
End Class
