' A borderless panel that narrows a batch by equipment. It offers every equipment macro plus a
' blank choice, a text to search the macro's lines for, and a from/to range. GetFilter reads the
' current entries into a KDEingrFilter each time it is called. The hosting batch window colours
' the panel through SetBackColor.
Imports Quatero.Kundendienst.Allgemein

''' <summary>
''' Batch filter by equipment: the macro, and a text of its lines (e.g. the make) or a range.
''' </summary>
Public Class KDStapelEingrenzungAusstattung
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IKDStapelEingrForm

    Friend WithEvents cmbAnlage As New ComboBox With {.Location = New Point(110, 10), .Width = 200, .DropDownStyle = ComboBoxStyle.DropDownList, .Name = "cmbAnlage"}
    Friend WithEvents txtBezeichnung As New TextBox With {.Location = New Point(110, 40), .Width = 200, .Name = "txtBezeichnung"}
    Friend WithEvents txtVon As New TextBox With {.Location = New Point(110, 70), .Width = 95, .Name = "txtVon"}
    Friend WithEvents txtBis As New TextBox With {.Location = New Point(215, 70), .Width = 95, .Name = "txtBis"}

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        Controls.Add(New Label With {.Text = "Anlage", .Location = New Point(10, 13), .AutoSize = True})
        Controls.Add(New Label With {.Text = "Ausstattung", .Location = New Point(10, 43), .AutoSize = True})
        Controls.Add(New Label With {.Text = "von / bis", .Location = New Point(10, 73), .AutoSize = True})
        Controls.AddRange({cmbAnlage, txtBezeichnung, txtVon, txtBis})
        ' The UNION puts a blank row with Nr -1 first, so that "no macro" can be chosen; -1 is
        ' also the fallback GetFilter passes to NZ.
        cmbAnlage.DataSource = KDConnect.SqlConnector.GetData("SELECT -1 As Nr, ' ' As Bezeichnung UNION ALL SELECT MakroID, Bezeichnung FROM KD_MakrosKopf")
        cmbAnlage.DisplayMember = "Bezeichnung"
        cmbAnlage.ValueMember = "Nr"
    End Sub

    Public Function GetFilter() As KDStapelProvider.KDEingrFilter Implements IKDStapelEingrForm.GetFilter
        Dim Filter As New KDStapelProvider.KDEingrFilter
        ' SelectedValue is the Nr column, that is, the MakroID or -1 for the blank row.
        Filter.AusstattungsNr = Basis.Datentypen.UtilInt.NZ(cmbAnlage.SelectedValue, -1)
        ' The % signs make a LIKE-style match find the text anywhere; for example, "gas" becomes
        ' "%gas%".
        If Not Basis.Datentypen.UtilString.IsStringLeer(txtBezeichnung.Text) Then Filter.AusstattungVergleichMit = "%" & txtBezeichnung.Text & "%"
        ' Empty boxes leave the range members of the filter unset.
        If Not Basis.Datentypen.UtilString.IsStringLeer(txtVon.Text) Then Filter.AusstattungVon = txtVon.Text
        If Not Basis.Datentypen.UtilString.IsStringLeer(txtBis.Text) Then Filter.AusstattungBis = txtBis.Text
        Return Filter
    End Function

    Public Sub SetBackColor(ByVal color As Color, ByVal ErrorColor As Color) Implements IKDStapelEingrForm.SetBackColor
        Try
            ' The automatic background colour is switched off so the given colour is kept. If the
            ' control rejects that colour with an ArgumentException, the error colour is shown
            ' instead.
            EvrovanFormAutoBackColorEnabled = False
            BackColor = color
        Catch ex As ArgumentException
            BackColor = ErrorColor
        End Try
    End Sub

End Class
