''' <summary>
''' Shows a customer number and a registration name looked up for one address number, encrypts the
''' two joined as a password, and lets the user copy the result to the clipboard.
''' </summary>
Public Class TSEUtil

    Private Sub TSEUtil_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Sub New(AdrNr As Long)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtKundenNr.Text = CStr(AdrNr)

        ' Only records in address group 1 match.
        txtRegName.Text = Quatero.Basis.Datenbank.SQLConnect.DLookUp("Userdef1", "AdressenUserdef",
                                                              String.Format("AdrGruppe=1 AND AdrNummer = {0}", AdrNr))
    End Sub

    Private Sub cmdCreatePW_Click(sender As Object, e As EventArgs) Handles cmdCreatePW.Click

        ' Reads the text boxes at click time, so user edits count: name "Abc" with number 42 gives
        ' "Abc-42".
        Dim PW As String = txtRegName.Text + "-" + txtKundenNr.Text

        txtPW.Text = Belletra.Basis.AES256Crypter.Verschlüsseln(PW)
    End Sub

    Private Sub cmdCopy_Click(sender As Object, e As EventArgs) Handles cmdCopy.Click

        Clipboard.SetText(txtPW.Text)
    End Sub
End Class
