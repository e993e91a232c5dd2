' Options tab page with one button that opens the program options dialog at the scheduler's
' "Ressourcen"/"Projekte" node, showing a wait cursor while the call runs.
Option Explicit On
Option Strict On
Option Infer Off

Imports Quatero.Basis.Forms
Imports Quatero.Controls

Public Class tpProjekteVorgaben

  Public Sub New()

    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

  End Sub

  Private Sub btnTpProjekteConfig_Click(sender As Object, e As EventArgs) Handles btnTpProjekteConfig.Click

    Me.Cursor = Cursors.WaitCursor
    ' The parent node is passed as the enum member's name text, followed by the two sub-node
    ' names.
    ProgramOptionsAufruf.OpenProgramOptions(VorgabeParentNode.Terminplaner.ToString,
                                            "Ressourcen", "Projekte", Nothing, False, Nothing,
                                            ProgramOptionsNavBaum.EvrovanBeta)
    Me.Cursor = Cursors.Default

  End Sub

End Class
