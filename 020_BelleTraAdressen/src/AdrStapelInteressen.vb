''' <summary>Gives the picked addresses an interest, or takes it from them (AdrConnect.InteresseStapelSetzen).</summary>
Public Class AdrStapelInteressen
    Inherits AdrStapelFunktion

    Private ReadOnly cmbInteresse As New ComboBox With {.Name = "cmbInteresse", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 260}

    Public Sub New()
        MyBase.New()
        pnlFunktion.Controls.Add(cmbInteresse)
        NeuerButton("Interesse setzen", Sub() Setzen(AdrConnect.InteresseSetzenOption.InteresseHinzufügen))
        NeuerButton("Interesse löschen", Sub() Setzen(AdrConnect.InteresseSetzenOption.InteresseLöschen))
    End Sub

    ''' <summary>
    ''' This runs from SetAnsicht after m_AdrStapelOption is set, so the list holds only the
    ''' interests of the chosen group. The label is InteressenID, a space and the description; a
    ''' null description leaves just the ID and a space.
    ''' </summary>
    Protected Overrides Sub LoadFormular()
        cmbInteresse.DisplayMember = "Bezeichnung"
        cmbInteresse.ValueMember = "AdrInterBezID"
        cmbInteresse.DataSource = AdrConnect.SqlConnector.GetData("SELECT AdrInterBezID, InteressenID + ' ' + ISNULL(Bezeichnung, '') As Bezeichnung FROM AdressenInteressenBezeichnungen WHERE AdrGruppe=" & CInt(m_AdrStapelOption.Gruppe) & " ORDER BY InteressenID", False)
    End Sub

    Private Sub Setzen(ByVal Opt As AdrConnect.InteresseSetzenOption)
        ' If the list is empty or nothing is chosen, no address is touched and no message appears.
        If cmbInteresse.SelectedValue Is Nothing Then Return
        ' The preview's choice is stored first so that InteresseStapelSetzen works on the current
        ' picks. The returned table is not needed here.
        GewaehlteAdressen()
        Dim Anzahl As Integer = AdrConnect.InteresseStapelSetzen(CInt(cmbInteresse.SelectedValue), Opt)
        MsgBox(Anzahl & " Adresse/n geändert.", MsgBoxStyle.Information, "Interessen")
    End Sub
End Class
