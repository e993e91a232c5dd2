' Lets the user pick a bank file, import it, and recompute IBAN and BIC for address records, with
' progress written to a log box. Load creates the BankdateiProvider, which the import, the
' reorganisation and the address counts on the reorganisation buttons all use afterwards. A shared
' AutoReorg flag makes the next shown instance start a reorganisation on its own. Picking or
' importing a file reads the path from txtBankdatei, and the file check switches between a green
' and a red indicator.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo

Public Class frmBanken
    Inherits VorgabeForm

    ''' <summary>
    ''' Shared by all instances and cleared by the Shown handler, so a set flag triggers one
    ''' automatic run.
    ''' </summary>
    Public Shared Property AutoReorg As Boolean = False

    Dim m_BankProvider As BankdateiProvider

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub frmBanken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        m_BankProvider = New BankdateiProvider
        txtBankdatei.Text = m_BankProvider.BankFileName

        SetReorgButtonText()
        SetReorgÜberschreibenButtonText()

        CheckFile()
    End Sub

    Private Sub frmBanken_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        If AutoReorg Then
            ' Lets the form paint before the long reorganisation blocks the UI thread.
            Application.DoEvents()
            AutoReorg = False
            Reorg()
        End If
    End Sub

    Private Sub frmBanken_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If MyBase.VorgabeFormSaveValues = True Then
        End If
    End Sub

    Private Sub btnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFile.Click

        txtBankdatei.Text = UtilDienst.SelectFile(txtBankdatei.Text)
        CheckFile()

    End Sub

    Private Sub btnImportieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportieren.Click
        Try
            ' The Finally block restores the cursor even if the import throws.
            Cursor = Cursors.WaitCursor
            If Not m_BankProvider Is Nothing Then

                ' Whatever path is in the text box is used, whether or not CheckFile found the
                ' file.
                m_BankProvider.BankFileName = txtBankdatei.Text
                m_BankProvider.BankdateiEinspielen(True)
                MsgBox("Import erfolgreich.", MsgBoxStyle.Information, "Information")
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnBankenAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBankenAnzeigen.Click
        Dim BankenVorschau As New frmBankenVorschau
        BankenVorschau.ShowDialog()
    End Sub

    Private Sub SetReorgButtonText()
        ' The caption only shows the address count when this setting (default 10) equals 12;
        ' otherwise the designer text stays.
        If VorgabeDouble.GetVorgabewert("EvrovanModul_Adressen", 10) = 12 Then
            btnReorg.Text = "IBAN BIC berechnen (" & m_BankProvider.GetAnzahlAdressSätze(False) & " Adressen)"
        End If
    End Sub

    Private Sub SetReorgÜberschreibenButtonText()
        If VorgabeDouble.GetVorgabewert("EvrovanModul_Adressen", 10) = 12 Then
            ' In a WinForms button caption, "&&" shows a single ampersand instead of marking an
            ' access key.
            btnReorgMitÜberschreiben.Text = "IBAN BIC berechnen && überschreiben! (" & m_BankProvider.GetAnzahlAdressSätze(True) & " Adressen)"
        End If
    End Sub

    ''' <summary>
    ''' Exactly one of the two indicators is visible after each check.
    ''' </summary>
    Private Sub CheckFile()
        picGrün.Visible = False
        picRot.Visible = False
        If System.IO.File.Exists(txtBankdatei.Text) Then
            picGrün.Visible = True
        Else
            picRot.Visible = True
        End If
    End Sub


    Private Sub btnReorg_Click(sender As Object, e As EventArgs) Handles btnReorg.Click
        Reorg()
    End Sub

    Private Sub btnReorgMitÜberschreiben_Click(sender As Object, e As EventArgs) Handles btnReorgMitÜberschreiben.Click
        Reorg(True)
    End Sub

    Private Sub Reorg(Optional MitÜberschreiben As Boolean = False)
        ' The guard applies only when App.Softwarehaus is 0.
        If App.Softwarehaus = 0 AndAlso VorgabeDouble.GetVorgabewert("EvrovanModul_Adressen", 10) <> 12 Then
            WriteLogText("Sie müssen erste auf neue Adressverwaltung umstellen!")
            Exit Sub
        End If

        txtLog.Text = ""
        If Not m_BankProvider Is Nothing Then
            ' Progress messages come back through WriteLogText; the button counts are refreshed
            ' afterwards.
            m_BankProvider.ReorgAdressenToIBANandBIC(New BankdateiProvider.DelWriteLogText(AddressOf WriteLogText), MitÜberschreiben)
            SetReorgButtonText()
            SetReorgÜberschreibenButtonText()
        End If
    End Sub

    Private Sub WriteLogText(ByVal nText As String)
        txtLog.AppendText(nText & vbCrLf)
        ' Repaints the log between messages during the blocking reorganisation.
        System.Windows.Forms.Application.DoEvents()
    End Sub

End Class
