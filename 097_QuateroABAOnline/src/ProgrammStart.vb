''' <summary>
''' Opens or refreshes the order window for a Vorgang. If the shared AuftragWebForm exists and is
''' visible, the refresh is marshalled onto its UI thread through the delegate. Otherwise a start
''' shows a new window, and a refresh just clears the stale reference. The RegieProgramm branches do
''' nothing.
''' </summary>
Public Class ProgrammStart
    Public Sub New()

    End Sub
    Public Delegate Sub DelAuftragAnzeigeAktualisieren(Vorgang As String)

    Public Enum Programmteil
        RegieProgramm = 1
        AuftragWebService = 2
    End Enum

    Public Shared Sub RegieAuftragStarten(Vorgang As String, TerminLfdNr As String, ProgModul As Programmteil)
        If ProgModul = Programmteil.AuftragWebService Then
            If AuftragFuerWebService.AuftragWebForm IsNot Nothing AndAlso AuftragFuerWebService.AuftragWebForm.Visible Then
                ' Invoke runs the refresh on the thread that owns the form and waits until it
                ' finishes.
                AuftragFuerWebService.AuftragWebForm.Invoke(New DelAuftragAnzeigeAktualisieren(AddressOf AuftragWebForm_AnzeigeAktualisieren), Vorgang)
                If AuftragFuerWebService.AuftragWebForm.grdAufträge.CanFocus Then
                    AuftragFuerWebService.AuftragWebForm.grdAufträge.Focus()
                End If
            Else
                Dim tmpForm As New AuftragFuerWebService()
                ' The form is shown before it loads the order.
                tmpForm.Show()
                tmpForm.AnzeigeAktualisieren(Vorgang)
            End If
        ElseIf ProgModul = Programmteil.RegieProgramm Then
        End If
    End Sub

    Public Shared Sub RegieAuftragAnsichtAktualisieren(Vorgang As String, ProgModul As Programmteil)
        If ProgModul = Programmteil.AuftragWebService Then
            If AuftragFuerWebService.AuftragWebForm IsNot Nothing AndAlso AuftragFuerWebService.AuftragWebForm.Visible Then
                AuftragFuerWebService.AuftragWebForm.Invoke(New DelAuftragAnzeigeAktualisieren(AddressOf AuftragWebForm_AnzeigeAktualisieren), Vorgang)
            Else
                ' A hidden form is forgotten, so the next start creates a fresh one.
                AuftragFuerWebService.AuftragWebForm = Nothing
            End If
        ElseIf ProgModul = Programmteil.RegieProgramm Then
        End If
    End Sub

    ''' <summary>
    ''' Reads the shared form reference at the moment the Invoke call runs.
    ''' </summary>
    Private Shared Sub AuftragWebForm_AnzeigeAktualisieren(Vorgang As String)
        AuftragFuerWebService.AuftragWebForm.AnzeigeAktualisieren(Vorgang)
    End Sub
End Class
