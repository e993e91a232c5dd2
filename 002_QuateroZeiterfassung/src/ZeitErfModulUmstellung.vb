' Switches the time-recording module between its old and new mode, which is stored as the
' preference value "EvrovanModul_Zeiterfassung". "12" means the new mode and any other value means
' the old one. On load, and after each button click, NeuAltZF reads that value and sets the button
' caption, the status label and the NeueZeiterfassung flag. The click handler uses that flag to
' choose which direction to switch.
Option Strict On
Option Explicit On
Option Infer Off

Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.DataSets
Imports System.IO

Imports Quatero.Zeiterfassung.Velbefen
Imports Quatero.Basis

Public Class ZeitErfModulUmstellung
    Inherits VorgabeForm
    ''' <summary>
    ''' Caches the mode read by NeuAltZF, so it must be refreshed after each save for the next click
    ''' to go the other way.
    ''' </summary>
    Private Property NeueZeiterfassung As Boolean
    Private _UmstellungForm As ZeitErfUmstellungInfo

    Private Sub Me_Loading(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Vorgaben aktualisieren
        NeuAltZF()
    End Sub


    Private Sub btnUmstellen_Click(sender As System.Object, e As System.EventArgs) Handles btnUmstellen.Click
        txtEreignisse.Text = ""
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Try
            Try
                ' The direction comes from the flag set by the most recent NeuAltZF call.
                If NeueZeiterfassung Then
                    ' die Vorgabe auf die alte Zeiterfassung schalten.
                    Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("EvrovanModul_Zeiterfassung", "10", "10")
                    txtEreignisse.Text = "Zeiterfassung erfolgreich umgestellt."
                Else
                    NeuUmstellen()
                End If
                ' Vorgaben aktualisieren
                NeuAltZF()
            Catch ex As Exception
                ' On error NeuAltZF is skipped, so the caption and status keep showing the
                ' previous mode.
                txtEreignisse.Text = ex.Message & vbCrLf & ex.StackTrace
            End Try
        Finally
            ' Restores the default cursor even when the switch fails.
            Windows.Forms.Cursor.Current = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Saves "12" only after the import and the folder creation, so a failure in either one leaves
    ''' the preference unchanged.
    ''' </summary>
    Public Sub NeuUmstellen()
        Dim msg As String = ""
        ' neue AZ-Modelle und Zuordnungen in die Datenbanktabellen übertragen
        msg &= ZeitErfArbeitszeiten.ImportAZModelle()
        ' sicherstellen, dass die Datenpfade für die neue Zeiterfassung angelegt sind
        If IO.Directory.Exists(App.ProgPfad.DatenPfad & "\Zeiterfassung") = False Then
            IO.Directory.CreateDirectory(App.ProgPfad.DatenPfad & "\Zeiterfassung")
            msg &= vbCrLf & vbCrLf & "Datenpfad für die Zeiterfassung wurde angelegt."
        End If
        ' Checked on its own so the subfolder is still created when the parent folder already
        ' exists.
        If IO.Directory.Exists(App.ProgPfad.DatenPfad & "\Zeiterfassung\Monatsabschluss") = False Then
            IO.Directory.CreateDirectory(App.ProgPfad.DatenPfad & "\Zeiterfassung\Monatsabschluss")
            msg &= vbCrLf & vbCrLf & "Datenpfad für den Monatsabschluss wurde angelegt."
        End If

        msg &= vbCrLf & vbCrLf & "Zeiterfassung erfolgreich umgestellt."
        ' die Vorgabe auf die neue Zeiterfassung schalten.
        Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("EvrovanModul_Zeiterfassung", "12", "10")
        txtEreignisse.Text = msg
    End Sub

    Private Sub NeuAltZF()
        ' steht die Vorgabe auf neue Zeiterfassung?
        If Quatero.Basis.Vorgaben.Vorgabe.GetVorgabewert("EvrovanModul_Zeiterfassung", "10").Equals("12") Then
            btnUmstellen.Text = "Zeiterfassung alt zurücksetzen"
            lblStatus.Text = "Ihr Programm ist aktuell auf die neue Zeiterfassung eingestellt!"
            NeueZeiterfassung = True

        Else
            btnUmstellen.Text = "Zeiterfassung neu umstellen"
            lblStatus.Text = "Ihr Programm ist aktuell auf die alte Zeiterfassung eingestellt!"
            NeueZeiterfassung = False
        End If
    End Sub

End Class
