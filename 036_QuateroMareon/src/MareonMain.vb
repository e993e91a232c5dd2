' Hosts one of three views (Auftragseingang, Rechnungsausgang, Festpreisverwaltung) inside
' panelFormHolder and hands out a single shared window through Create. Load shows Auftragseingang
' first, and each view button goes through LoadAnsicht, which swaps in a new subform and keeps the
' matching button checked. Other handlers read that checked state to tell which view is active.
' Closing is refused while the Festpreisverwaltung view reports a running article import. After
' the settings dialog, settings are read again and that view reloads its dealers.
Imports Quatero.Basis.App
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Registry


Public Class MareonMain
    Inherits Basis.Forms.EvrovanForm


    ''' <summary>
    ''' Shared instance returned by Create; FormClosed sets it back to Nothing so a later Create
    ''' builds a new window.
    ''' </summary>
    Private Shared s_FrmMareonMain As MareonMain

    Enum MareonMainAnsicht
        Auftragseingang
        Rechnungsausgang
        Festpreisverwaltung
    End Enum

    ''' <summary>
    ''' Builds a new window only when none is stored or the stored one is disposed; otherwise the
    ''' existing instance is returned unchanged.
    ''' </summary>
    Public Shared Function Create() As MareonMain

        If s_FrmMareonMain Is Nothing OrElse s_FrmMareonMain.IsDisposed = True Then
            Dim frm As New MareonMain
            s_FrmMareonMain = frm
            Return s_FrmMareonMain
        Else
            Return s_FrmMareonMain
        End If

    End Function

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' When version 2.4 is active the designer title is replaced by "Mareon 2.4"; otherwise the
        ' designer title is kept. Both cases then get the version date and server number appended.
        If MareonConnect.IsVersion24Aktiv Then
            Me.Text = String.Format("Mareon 2.4")
        End If

        Me.Text = Me.Text & " - Version vom " & Quatero.Basis.App.Globals.VersionDatum
        Me.Text = Me.Text + String.Format("  ServerNr: {0}", Quatero.Basis.Vorgaben.WebserviceConfig.ServerNr_MareonSchnittstelle)
    End Sub

    Private Sub MareonMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadAnsicht(MareonMainAnsicht.Auftragseingang)
    End Sub


    Private Sub MareonMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' The checked button marks which view is active, so the subform is only inspected for an
        ' import while Festpreisverwaltung is shown.
        If btnFestpreisverwaltung.Checked = True Then
            Dim festpreisform As MareonFestpreisverwaltung = TryCast(Me.panelFormHolder.SubForm, MareonFestpreisverwaltung)
            If festpreisform IsNot Nothing Then
                If festpreisform.ArtikelImportRunning Then
                    MsgBox("Programm kann nicht geschlossen werden während der Artikelimport noch läuft!", MsgBoxStyle.Exclamation, "Hinweis")
                    ' Cancelling the closing event keeps the window open, so the import is not cut
                    ' off.
                    e.Cancel = True

                End If
            End If
        End If

    End Sub

    Private Sub MareonMain_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        CloseForms(EvrovanFormModul.Mareon)
        ' Clearing the shared reference makes the next Create build a fresh window instead of
        ' returning this closed one.
        s_FrmMareonMain = Nothing

    End Sub

    Private Sub LoadAnsicht(ByVal nAnsicht As MareonMainAnsicht)

        ' All three buttons are cleared first so exactly one ends up checked, which FormClosing
        ' and btnEinstellungen_Click rely on. A new subform is created on every call, even for the
        ' view already shown.
        btnAuftragseingang.Checked = False
        btnRechnungsausgang.Checked = False
        btnFestpreisverwaltung.Checked = False

        Select Case nAnsicht

            Case MareonMainAnsicht.Auftragseingang
                btnAuftragseingang.Checked = True
                panelFormHolder.SubForm = New MareonAuftragseingang

            Case MareonMainAnsicht.Rechnungsausgang
                btnRechnungsausgang.Checked = True
                panelFormHolder.SubForm = New MareonRechnungsausgang

            Case MareonMainAnsicht.Festpreisverwaltung
                btnFestpreisverwaltung.Checked = True
                panelFormHolder.SubForm = New MareonFestpreisverwaltung

        End Select

    End Sub

    Private Sub btnAuftragseingang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuftragseingang.Click
        Me.LoadAnsicht(MareonMainAnsicht.Auftragseingang)
    End Sub

    Private Sub btnRechnungsausgang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRechnungsausgang.Click
        Me.LoadAnsicht(MareonMainAnsicht.Rechnungsausgang)
    End Sub

    Private Sub btnFestpreisverwaltung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFestpreisverwaltung.Click
        Me.LoadAnsicht(MareonMainAnsicht.Festpreisverwaltung)
    End Sub

    Private Sub btnPortal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPortal.Click

        ' The portal address comes from the "mareon_PortalURL" setting, with the given address
        ' passed as its default.
        System.Diagnostics.Process.Start(Vorgaben.Vorgabe.GetVorgabewert("mareon_PortalURL", "http://www.mareon.com/de/"))

    End Sub


    Private Sub btnUnternehmen_Click(sender As System.Object, e As System.EventArgs) Handles btnUnternehmen.Click

        ' Each click opens another non-modal window.
        Dim frm As New MareonUnternehmen
        frm.Show()

    End Sub

    Private Sub btnEinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEinstellungen.Click

        Quatero.Basis.Vorgaben.ProgramOptionsAufruf.OpenProgramOptions(VorgabeParentNode.Mareon.ToString, "Vorgaben", Nothing, Nothing, True, Nothing, ProgramOptionsNavBaum.Evrovan)

        ' Settings are read again after the options call returns, so edits made there take effect.
        MareonConnect.Create.VorgabenLesen()

        ' Only the Festpreisverwaltung view needs its dealer list reloaded after settings change.
        If btnFestpreisverwaltung.Checked = True Then
            Dim festpreisform As MareonFestpreisverwaltung = TryCast(Me.panelFormHolder.SubForm, MareonFestpreisverwaltung)
            If festpreisform IsNot Nothing Then
                festpreisform.LoadMareonHändler()
            End If
        End If

    End Sub


End Class
