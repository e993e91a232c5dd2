' Edits the opening text, closing text and sender line of a reminder template, held in the
' Auftrag_Formular_Neu row whose FormNummer is the template number and whose FormStatus is 130.
' LoadDruckForm reads that row, remembers the number and only then hooks TextChanged, so filling
' the boxes does not set Dirty. SaveDruckForm writes the three texts back through SQL parameters
' to the remembered row, so it relies on an earlier load. Both rich text editors share one
' Intellisense list box, and whichever editor gets focus becomes its target.
Imports quatero.Basis.Datenbank
Imports System.Data
Imports Quatero.Basis

Public Class ufrmMahnungAllgTexte
    Implements IFormGestaltungLoadSave
#Region "Methoden"
#Region " auftragsbezug, Platzhalter "


#End Region

#End Region

#Region "Attribute"
    Private intVorlageNr As Integer
    Private objDatenProvider As clsBaseLLDatenProvider
#End Region

    Public Function CanSave() As Boolean Implements IFormGestaltungLoadSave.CanSave
        Return True
    End Function

    Public Property DatenProvider As clsBaseLLDatenProvider Implements IFormGestaltungLoadSave.DatenProvider
        Get
            Return objDatenProvider
        End Get
        Set(ByVal value As clsBaseLLDatenProvider)
            Me.objDatenProvider = value
            ' The list box is read from Vortext and given to Schlußtext and to this form, so all
            ' three refer to one list box.
            Vortext.DatenProvider = value
            IntellisenseBox = Vortext.IntellisenseBox
            Schlußtext.IntellisenseBox = Vortext.IntellisenseBox
            Schlußtext.DatenProvider = value
        End Set
    End Property

    Public Property Dirty As Boolean Implements IFormGestaltungLoadSave.Dirty

    Public Sub LoadDruckForm(ByVal RechnerName As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer) Implements IFormGestaltungLoadSave.LoadDruckForm


        ' Kept for SaveDruckForm, which picks the row to update by this number.
        intVorlageNr = VorlageNr

        Dim dtsVorlagen As DataSet
        dtsVorlagen = Datenbank.SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM Auftrag_Formular_Neu WHERE FormNummer=" & VorlageNr & " AND FormStatus=130")

        ' With no matching row the three boxes keep their current text.
        If dtsVorlagen.Tables(0).Rows.Count > 0 Then
            With dtsVorlagen.Tables(0).Rows(0)

                Vortext.Text = .Item("BetreffText").ToString()
                Schlußtext.Text = .Item("AllgemeinSchlussText").ToString
                AbsenderSichtfenster.Text = .Item("Absender").ToString

            End With
        End If
        ' Hooked after the boxes are filled, so loading itself leaves Dirty unchanged.
        AddHandler Me.Vortext.TextChanged, AddressOf SetDirty
        AddHandler Me.Schlußtext.TextChanged, AddressOf SetDirty
        AddHandler Me.AbsenderSichtfenster.TextChanged, AddressOf SetDirty
    End Sub

    Private Sub SetDirty(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dirty = True
    End Sub

    Public Sub RemoveEventHandler() Implements IFormGestaltungLoadSave.RemoveEventHandler
        RemoveHandler Me.Vortext.TextChanged, AddressOf SetDirty
        RemoveHandler Me.Schlußtext.TextChanged, AddressOf SetDirty
        RemoveHandler Me.AbsenderSichtfenster.TextChanged, AddressOf SetDirty
    End Sub

    Public Sub SaveDruckForm() Implements IFormGestaltungLoadSave.SaveDruckForm
        Dim objCmd As New SqlClient.SqlCommand
        objCmd.Connection = SqlConnect.GetSqlConNeu
        objCmd.CommandType = CommandType.Text
        ' intVorlageNr is 0 until LoadDruckForm has run.
        objCmd.CommandText = "UPDATE Auftrag_Formular_Neu SET BetreffText=@V,AllgemeinSchlussText=@S,Absender=@A WHERE FormNummer=" & intVorlageNr & " AND FormStatus=130"
        With objCmd.Parameters
            .Add("@V", SqlDbType.Text)
            .Add("@S", SqlDbType.Text)
            .Add("@A", SqlDbType.VarChar, 70)
            .Item("@V").Value = Vortext.Text
            .Item("@S").Value = Schlußtext.Text
            .Item("@A").Value = AbsenderSichtfenster.Text
        End With
        objCmd.ExecuteNonQuery()
    End Sub


#Region " Vergrößern / Verkleinern des Formulars "

    Private Sub ufrmMahnungAllgTexte_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Dim intHoehe, intTextb As Integer
        ' intHoehe is the height below the opening box's top; intTextb is the gap above it, reused
        ' between the two boxes. Height 500, top 100, sender bottom 80 give 400 and 20, so each
        ' box is 180 high and the closing box starts at 300.
        intHoehe = Me.Height - LVortext.Top
        intTextb = LVortext.Top - LAbsender.Bottom

        ' Subtracting twice the Left keeps the right margin equal to the left one.
        LAbsender.Width = Me.Width - 2 * LAbsender.Left
        LVortext.Width = Me.Width - 2 * LVortext.Left
        LSchlußtext.Width = Me.Width - 2 * LSchlußtext.Left
        LVortext.Height = intHoehe / 2 - intTextb
        LSchlußtext.Top = LVortext.Bottom + intTextb
        LSchlußtext.Height = intHoehe / 2 - intTextb
    End Sub

#End Region
    Public Property IntellisenseBox As IntellisenseListBox Implements IFormGestaltungLoadSave.IntellisenseBox

    Private Sub Vortext_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vortext.Enter
        ' Points the shared list box at the editor that just got focus.
        Vortext.IntellisenseBox.evrovanParentRTFControl = Vortext
    End Sub

    Private Sub Schlußtext_Enter(sender As Object, e As EventArgs) Handles Schlußtext.Enter
        Schlußtext.IntellisenseBox.evrovanParentRTFControl = Schlußtext
    End Sub

    Public Property SchachtEinstellungen As clsBaseDruckerSchacht Implements IFormGestaltungLoadSave.SchachtEinstellungen

End Class
