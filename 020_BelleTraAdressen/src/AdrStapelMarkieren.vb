' A form that sets or clears the Markiert flag on address rows of one group and shows how many
' rows are marked. The host calls SetAnsicht first, because every later step reads Gruppe and
' FormStapelParent from the stored option object. The two stack buttons have the parent save its
' selection, then run an UPDATE limited to the selected rows. The clear-all button resets the
' whole group instead. After each update the count label is refreshed, and the parent's preview
' subform is reloaded if its detail tab is showing.
Imports BelleTra.Adressen.Allgemein.AdrConnect

Public Class AdrStapelMarkieren
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IAdrStapelForm


    ''' <summary>
    ''' Selects which UPDATE statement SetMarkierung builds.
    ''' </summary>
    Private Enum MarkierArt
        StapelMarkieren
        StapelDemarkieren
        AlleDemarkieren
    End Enum

    Private m_AdrStapelOption As AdrStapelOption

    Public Sub New()

        ' Dieser Aufruf ist für den Designer nötig.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Public Overloads Sub SetAnsicht(ByVal nAdrStapelOption As AdrStapelOption) Implements IAdrStapelForm.SetAnsicht
        ' Stored before LoadFormular runs, since the count query needs its Gruppe.
        m_AdrStapelOption = nAdrStapelOption
        Me.LoadFormular()
    End Sub

    Private Sub LoadFormular()
        Me.SetMarkiertAnzahl()
    End Sub

    Private Sub btnStapelMarkieren_Click(sender As System.Object, e As System.EventArgs) _
                                  Handles btnStapelMarkieren.Click
        ' Runs before the UPDATE, which reads the Auswahl=1 rows of AdrAuswahlStapel.
        Me.m_AdrStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()
        Me.SetMarkierung(MarkierArt.StapelMarkieren)
    End Sub

    Private Sub btnStapelDemarkieren_Click(sender As System.Object, e As System.EventArgs) _
                                      Handles btnStapelDemarkieren.Click

        Me.m_AdrStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()
        Me.SetMarkierung(MarkierArt.StapelDemarkieren)
    End Sub

    Private Sub btnAlleDemarkieren_Click(sender As System.Object, e As System.EventArgs) _
                                    Handles btnAlleDemarkieren.Click

        ' Clearing all rows does not depend on the selection, so nothing is saved first.
        Me.SetMarkierung(MarkierArt.AlleDemarkieren)
    End Sub

    Private Sub SetMarkiertAnzahl()
        ' Counts the rows of the group whose Markiert is 1. For example, 3 marked rows show "3".
        Me.lblAnzahlMarkiert.Text = SqlConnector.DCount("Markiert", "Adressen", "Gruppe=" & CInt(Me.m_AdrStapelOption.Gruppe) & " AND Markiert=1")
    End Sub

    Private Sub SetMarkierung(ByVal nMarkierArt As MarkierArt)
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim cmdUpdate As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
            Select Case nMarkierArt
                Case MarkierArt.StapelMarkieren, MarkierArt.StapelDemarkieren
                    ' Only rows whose Nummer and Gruppe match a selected row for this computer
                    ' change. If selection rows 10 and 12 are selected, address 11 keeps its flag.
                    cmdUpdate.CommandText = "UPDATE Adressen SET Markiert=" & IIf(nMarkierArt = MarkierArt.StapelMarkieren, "1", "0") _
                                & " WHERE EXISTS(SELECT * FROM AdrAuswahlStapel WHERE AdrAuswahlStapel.Auswahl=1 " _
                                  & "AND AdrAuswahlStapel.RechnerId=@RechnerId " _
                                    & " AND AdrAuswahlStapel.Nummer=Adressen.Nummer AND AdrAuswahlStapel.Gruppe=Adressen.Gruppe) " _
                                    & " AND Adressen.Gruppe=" & Me.m_AdrStapelOption.Gruppe
                    ' Ties the subquery to this computer's entries, so other computers' selections
                    ' are ignored.
                    cmdUpdate.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
                Case MarkierArt.AlleDemarkieren
                    cmdUpdate.CommandText = "UPDATE Adressen SET Markiert=0 " _
                            & "WHERE Adressen.Gruppe=" & CInt(Me.m_AdrStapelOption.Gruppe)
            End Select
            cmdUpdate.ExecuteNonQuery()
            Me.SetMarkiertAnzahl()
            Dim ctlStapelEingrVorschau As AdrStapelEingrVorschau = TryCast(Me.m_AdrStapelOption.FormStapelParent.SubFormHolder1.SubForm, AdrStapelEingrVorschau)
            If ctlStapelEingrVorschau IsNot Nothing Then
                ' The preview is reloaded only while its detail tab is selected.
                If ctlStapelEingrVorschau.tabCtl.SelectedTab.Equals(ctlStapelEingrVorschau.TabDetailAuswahl) Then
                    ctlStapelEingrVorschau.ShowData(True, False)
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Restores the cursor even when the update throws.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Setting this property replaces the option but does not refresh the count, unlike SetAnsicht.
    ''' </summary>
    Public Property AdrStapelOption As AdrStapelOption
        Get
            Return Me.m_AdrStapelOption
        End Get
        Set(value As AdrStapelOption)
            Me.m_AdrStapelOption = value
        End Set
    End Property
End Class
