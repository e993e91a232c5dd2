''' <summary>
''' Batch function: sets one column of the Artikel row to the same value for all articles picked in
''' the preview (ArtikelAuswahlStapel of this computer, Auswahl=1).
''' </summary>
Public Class ArtikelStapelZuweisen
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikelStapelFOrm

    Private ReadOnly cmbFeld As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 200, .Location = New Point(12, 12)}
    Private ReadOnly txtWert As New TextBox With {.Width = 200, .Location = New Point(220, 12)}
    Private m_Spalten As DataColumnCollection

    Public Sub New()
        Dim btn As New Button With {.Text = "Zuweisen", .AutoSize = True, .Location = New Point(430, 10)}
        AddHandler btn.Click, Sub() MsgBox(Zuweisen(CStr(cmbFeld.SelectedItem), txtWert.Text) & " Artikel geändert.", MsgBoxStyle.Information, "Zuweisen")
        Controls.AddRange({cmbFeld, txtWert, btn})
    End Sub

    ''' <summary>The columns of Artikel, the ident left out, are the fields to choose from.</summary>
    Public Sub SetAnsicht(ByVal nArtikelStapelOption As ArtikelStapelOption) Implements IArtikelStapelFOrm.SetAnsicht
        ArtikelStapelOption = nArtikelStapelOption
        m_Spalten = ArtikelConnect.SqlConnector.GetData("SELECT TOP 0 * FROM Artikel").Columns
        cmbFeld.Items.Clear()
        For Each c As DataColumn In m_Spalten
            If Not c.ColumnName.Equals("Artikelident", StringComparison.OrdinalIgnoreCase) Then cmbFeld.Items.Add(c.ColumnName)
        Next
    End Sub

    Public Property ArtikelStapelOption As ArtikelStapelOption Implements IArtikelStapelFOrm.ArtikelStapelOption

    ''' <summary>
    ''' Stores the preview's choice, then writes the value (empty: NULL) into the column; returns
    ''' the number of articles changed.
    ''' </summary>
    Public Function Zuweisen(ByVal Feld As String, ByVal Wert As String) As Integer
        If Feld Is Nothing OrElse Not m_Spalten.Contains(Feld) Then Return 0
        If ArtikelStapelOption IsNot Nothing AndAlso ArtikelStapelOption.FormStapelParent IsNot Nothing Then ArtikelStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()
        Dim cmd As SqlClient.SqlCommand = ArtikelConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "UPDATE Artikel SET [" & m_Spalten(Feld).ColumnName & "]=@Wert WHERE Artikelident IN (SELECT Artikelident FROM ArtikelAuswahlStapel WHERE Auswahl=1 AND RechnerId=@RechnerId)"
        cmd.Parameters.AddWithValue("@Wert", If(Wert = "", DBNull.Value, Convert.ChangeType(Wert, m_Spalten(Feld).DataType)))
        cmd.Parameters.AddWithValue("@RechnerId", ArtikelConnect.SqlConnector.GetSqlComputerId)
        Return cmd.ExecuteNonQuery()
    End Function
End Class
