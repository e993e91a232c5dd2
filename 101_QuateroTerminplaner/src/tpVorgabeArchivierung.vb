' Enables the archive mask settings group and the close-window checkbox only while
' chkTerminELOBtnAktiv is checked, on load and on each change.
Imports Quatero.Basis.Vorgaben

Public Class tpVorgabeArchivierung

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Applies the rule once at load, because CheckedChanged only fires on later changes.
    ''' </summary>
    Private Sub tpVorgabe_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        SetFelderVisibility()
    End Sub

    Private Sub chkTerminELOBtnAktiv_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTerminELOBtnAktiv.CheckedChanged
        SetFelderVisibility()
    End Sub

    Private Sub SetFelderVisibility()
        Me.grpArchivMaskEinstell.Enabled = Me.chkTerminELOBtnAktiv.Checked
        Me.chkFensterSchließen.Enabled = Me.chkTerminELOBtnAktiv.Checked
    End Sub

End Class
