' A borderless batch panel whose two buttons set or clear the Markiert flag of the addresses in
' the current batch. SetAnsicht must first hand over the batch option. The shared click handler
' then saves the parent window's filter selection, takes its preview subform, runs the update and
' reloads the preview so the new marks appear.
Imports Quatero.Kundendienst.Allgemein

''' <summary>
''' Batch panel that marks the addresses of the current batch, or takes the mark off them.
''' </summary>
Public Class KDStapelMarkieren
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IKDStapelForm

    Friend WithEvents btnMarkieren As New Button With {.Text = "Adressen markieren", .Location = New Point(12, 12), .AutoSize = True, .Name = "btnMarkieren"}
    Friend WithEvents btnMarkierungEntfernen As New Button With {.Text = "Markierung entfernen", .Location = New Point(12, 44), .AutoSize = True, .Name = "btnMarkierungEntfernen"}
    ''' <summary>
    ''' Stays Nothing until SetAnsicht is called, and then the buttons do nothing.
    ''' </summary>
    Private m_KDStapelOption As KDStapelOption

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        Controls.Add(btnMarkieren)
        Controls.Add(btnMarkierungEntfernen)
    End Sub

    Public Sub SetAnsicht(ByVal nKDStapelOption As KDStapelOption) Implements IKDStapelForm.SetAnsicht
        m_KDStapelOption = nKDStapelOption
    End Sub

    ''' <summary>
    ''' One handler serves both buttons; the sender decides whether the flag is set or cleared.
    ''' </summary>
    Private Sub btnMarkieren_Click(sender As Object, e As EventArgs) Handles btnMarkieren.Click, btnMarkierungEntfernen.Click
        Dim Vorschau As KDStapelEingrVorschau = Nothing
        If m_KDStapelOption IsNot Nothing AndAlso m_KDStapelOption.FormStapelParent IsNot Nothing Then
            m_KDStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()
            Vorschau = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
        End If
        ' Without a batch option, a parent window or a preview as its subform, nothing is changed.
        If Vorschau Is Nothing Then Return
        AdressenMarkieren(Vorschau.StapelErstellOption(), sender Is btnMarkieren)
        ' Reloads the preview so that it shows the changed marks.
        Vorschau.ShowData(True)
    End Sub

    ''' <summary>Sets or clears the mark of every address in the batch.</summary>
    Public Shared Sub AdressenMarkieren(ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, ByVal Markiert As Boolean)
        Dim Cmd As SqlClient.SqlCommand = Allgemein.KDConnect.SqlConnector.CreateSqlCommand
        ' EXISTS matches each address whose Gruppe and Nummer appear in the temporary work-order
        ' rows with this RechnerID, so rows of other RechnerIDs are left alone.
        Cmd.CommandText = "UPDATE Adressen SET Markiert=@Markiert WHERE EXISTS (SELECT 1 FROM KD_Temp_AdressenArbeitsaufträge t " &
                          "WHERE t.RechnerID=@RechnerID AND t.AdrGruppe=Adressen.Gruppe AND t.AdrNummer=Adressen.Nummer)"
        Cmd.Parameters.AddWithValue("@Markiert", Markiert)
        Cmd.Parameters.AddWithValue("@RechnerID", KDConnect.KD_StapelGetRechnerID(StapelErstellOption))
        Cmd.ExecuteNonQuery()
    End Sub

End Class
