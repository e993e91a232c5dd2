' Shows a given address record in a modal form and returns the customer address the user settles
' on. GetAdresse builds the form with that record and blocks in ShowDialog. The Load handler
' copies the record into the text boxes. Each button handler either sets AuswahlAdresse and closes
' the form, or leaves it Nothing. GetAdresse then returns whatever AuswahlAdresse holds when the
' dialog ends.
Imports Quatero.WebService.TelbeNia.WarenkorbXML
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein
Public Class SbAdresseVorschau

#Region "Properties"
    ''' <summary>
    ''' Set by the constructor before Load fires, so ShowAdresse always has a record to read.
    ''' </summary>
    Dim m_AdrBestand As AdressenTyp

    Public Property AuswahlAdresse() As Quatero.Adressen.Allgemein.Adresse
        Get
            Return _AuswahlAdresse
        End Get
        Set(ByVal value As Quatero.Adressen.Allgemein.Adresse)
            _AuswahlAdresse = value
        End Set
    End Property
    Private _AuswahlAdresse As Adresse

#End Region
#Region "ShowAdresse"
    Public Sub New(ByVal nAdrBestand As AdressenTyp)
        InitializeComponent()
        Me.m_AdrBestand = nAdrBestand
    End Sub

    Private Sub SbAdresseVorschau_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ShowAdresse()
    End Sub

    Private Sub SbAdresseVorschau_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub ShowAdresse()
        Me.txtNummer.Text = m_AdrBestand.AdressNr
        ' The search name box takes Name1, so a new address gets Name1 as its search name unless
        ' the user edits it.
        Me.txtSuchname.Text = m_AdrBestand.Name1
        Me.txtName1.Text = m_AdrBestand.Name1
        Me.txtName2.Text = m_AdrBestand.Name2
        ' Only the first character of Land is shown, and this shortened text is what
        ' btnAdresseAnlegen writes back as Land.
        Me.txtLand.Text = UtilString.Left(m_AdrBestand.Land, 1)
        Me.txtPLZ.Text = m_AdrBestand.PLZ
        Me.txtStrasse.Text = m_AdrBestand.Strasse
        Me.txtOrt.Text = m_AdrBestand.Ort
        Me.txtEmail.Text = m_AdrBestand.eMail
        Me.txtFax.Text = m_AdrBestand.Fax
        Me.txtTelefon.Text = m_AdrBestand.Telefonnummer
    End Sub
#End Region
#Region "Functions"

    Public Shared Function GetAdresse(ByVal nAdrBestand As AdressenTyp) As Adresse
        'objAdresseVorschau schreibt neue adresse in AuswahlAdresse
        '(objAdresseVorschau.AuswahlAdresse kann auch NULL sein!!)

        Dim objAdresseVorschau As New SbAdresseVorschau(nAdrBestand)
        ' If the window is closed without using a button, AuswahlAdresse stays Nothing and is
        ' returned as such.
        objAdresseVorschau.ShowDialog()
        Return objAdresseVorschau.AuswahlAdresse

    End Function

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Cancel makes GetAdresse return Nothing.
        AuswahlAdresse = Nothing
        Me.Close()
    End Sub

    Private Sub btnAdresseAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdresseAnlegen.Click
        'anlegen ansehen und speichern
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim objAdresse As New Adresse
            objAdresse.Gruppe = AdrGruppe.Kunde
            ' This runs before the form fields are copied, so the copied values are written over
            ' it.
            objAdresse.AnlegenLeerSatz(True)

            objAdresse.SuchName = Me.txtSuchname.Text
            objAdresse.Name1 = Me.txtName1.Text
            objAdresse.Name2 = Me.txtName2.Text
            objAdresse.Land = Me.txtLand.Text
            objAdresse.PLZ = Me.txtPLZ.Text
            objAdresse.Ort = Me.txtOrt.Text
            objAdresse.Strasse = Me.txtStrasse.Text
            objAdresse.Telefon = Me.txtTelefon.Text
            objAdresse.Fax = Me.txtFax.Text
            objAdresse.eMail = Me.txtEmail.Text

            objAdresse.Speichern()

            Me.AuswahlAdresse = objAdresse

        Catch ex As Exception
            ' On failure the form stays open and the exception reaches the caller, while Finally
            ' still restores the cursor.
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

        Me.Close()

    End Sub

    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        'button für suchen in liste
        'auswahlAdresse wird gesetzt
        Me.Cursor = Cursors.WaitCursor
        Me.AuswahlAdresse = Adresse.Suchen(AdrGruppe.Kunde)
        ' If the search gives no address, the form stays open so the user can search again or
        ' create one.
        If Not Me.AuswahlAdresse Is Nothing Then
            Me.Close()
        End If
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
