' Edits the pre-text, closing text and heading of one dunning-form template for one dunning level.
' LoadDruckForm reads the matching Auftrag_Formular_Mahnung row (FormStatus 130, level from
' TexteFürMahnstufe) into the three text boxes and remembers the template number. SaveDruckForm
' writes the boxes back to that same row. Change tracking runs from the end of LoadDruckForm until
' RemoveEventHandler. The Resize handler splits the free height between the two large text areas.
Imports System.Windows.Forms
Imports quatero.Druckengine.Interfaces

Imports Quatero.Basis.Datenbank

Public Class ufrmMahnungVorSchlusstexte
    Implements IFormGestaltungLoadSave

    '''<summary>Gibt die Art der Restanzmahnung zurück.</summary>
    Property TexteFürMahnstufe() As Integer = 1
    Dim intVorlageNr As Integer

    Public Function CanSave() As Boolean Implements IFormGestaltungLoadSave.CanSave
        Return True
    End Function

    Private objDatenProvider As clsBaseLLDatenProvider
    ''' <summary>
    ''' The setter passes the provider on to Vortext and Schlußtext only; Überschrift does not
    ''' receive it.
    ''' </summary>
    Public Property DatenProvider() As clsBaseLLDatenProvider Implements IFormGestaltung.DatenProvider
        Get
            Return objDatenProvider
        End Get
        Set(ByVal value As clsBaseLLDatenProvider)
            objDatenProvider = value
            Vortext.DatenProvider = value
            Schlußtext.DatenProvider = value
        End Set
    End Property

    Property Dirty() As Boolean Implements IFormGestaltungLoadSave.Dirty

    Public Sub LoadDruckForm(ByVal RechnerName As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer) Implements IFormGestaltungLoadSave.LoadDruckForm
        intVorlageNr = VorlageNr
        ' VorlageNr, not FormNummer, selects the row, and TexteFürMahnstufe must be set before
        ' this call. If no row matches, the boxes keep whatever text they already had.
        Dim rst As DataSet = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM Auftrag_Formular_Mahnung WHERE FormNummer=" & VorlageNr & " AND FormStatus=130 AND Mahnstufe=" & TexteFürMahnstufe)
        If rst.Tables(0).Rows.Count > 0 Then
            With rst.Tables(0).Rows(0)
                Me.Vortext.Text = .Item("Vortext").ToString
                Me.Schlußtext.Text = .Item("Schlusstext").ToString
                Me.Überschrift.Text = .Item("Überschrift").ToString
            End With
        End If
        ' The handlers are attached only after the boxes are filled, so the loaded text does not
        ' set Dirty.
        AddHandler Vortext.TextChanged, AddressOf SetDirty
        AddHandler Schlußtext.TextChanged, AddressOf SetDirty
        AddHandler Überschrift.TextChanged, AddressOf SetDirty
    End Sub

    Public Sub SaveDruckForm() Implements IFormGestaltungLoadSave.SaveDruckForm
        Dim cmd As New SqlClient.SqlCommand()
        cmd.Connection = SqlConnect.GetSqlConNeu
        cmd.CommandType = CommandType.Text
        ' An UPDATE with no matching row changes nothing, and the affected-row count from
        ' ExecuteNonQuery is not checked.
        cmd.CommandText = "UPDATE Auftrag_Formular_Mahnung SET Vortext=@V,Schlusstext=@S,Überschrift=@U WHERE FormNummer=@F AND FormStatus=130 AND Mahnstufe=@M"
        With cmd.Parameters
            .Add("@V", SqlDbType.Text)
            .Add("@S", SqlDbType.Text)
            .Add("@U", SqlDbType.VarChar, 100)
            .Add("@F", SqlDbType.Int).Value = intVorlageNr
            .Add("@M", SqlDbType.Int).Value = TexteFürMahnstufe
            .Item("@V").Value = Vortext.Text
            .Item("@S").Value = Schlußtext.Text
            .Item("@U").Value = Überschrift.Text
        End With

        cmd.ExecuteNonQuery()
    End Sub

    Private Sub SetDirty(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dirty = True
    End Sub

    Public Sub RemoveEventHandler() Implements IFormGestaltungLoadSave.RemoveEventHandler
        RemoveHandler Vortext.TextChanged, AddressOf SetDirty
        RemoveHandler Schlußtext.TextChanged, AddressOf SetDirty
        RemoveHandler Überschrift.TextChanged, AddressOf SetDirty
    End Sub

    Private Sub ufrmMahnungVorSchlusstexte_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' h is the space from the top of LVortext to the bottom of the form, and p is the gap
        ' below the heading. For example, Height 500, LVortext.Top 100 and LÜberschrift.Bottom 80
        ' give h=400 and p=20. Each text area is then 180 high, and LSchlußtext starts at 300.
        Dim h As Integer = Me.Height - LVortext.Top
        Dim p As Integer = LVortext.Top - LÜberschrift.Bottom
        ' Subtracting twice the left offset leaves the same margin on the right.
        LÜberschrift.Width = Me.Width - 2 * LÜberschrift.Left
        LVortext.Width = Me.Width - 2 * LVortext.Left
        LSchlußtext.Width = Me.Width - 2 * LSchlußtext.Left

        ' CInt rounds halves to even, so h=401 and p=20 give 180.5, which becomes 180.
        LVortext.Height = CInt(h / 2 - p)
        LSchlußtext.Top = LVortext.Bottom + p
        LSchlußtext.Height = CInt(h / 2 - p)
    End Sub

    Property IntellisenseBox() As IntellisenseListBox Implements IFormGestaltungLoadSave.IntellisenseBox
        Set(ByVal value As IntellisenseListBox)
            Vortext.IntellisenseBox = value
            Schlußtext.IntellisenseBox = value
        End Set
        Get
            ' The setter gives both text areas the same box, so reading it from Vortext returns
            ' that shared box.
            Return Vortext.IntellisenseBox
        End Get
    End Property

    ''' <summary>
    ''' Entering either text area points the shared box's evrovanParentRTFControl at that area, so
    ''' the last entered area holds the setting.
    ''' </summary>
    Private Sub Vortext_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vortext.Enter
        Vortext.IntellisenseBox.evrovanParentRTFControl = Vortext
    End Sub

    Private Sub Schlußtext_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Schlußtext.Enter
        Schlußtext.IntellisenseBox.evrovanParentRTFControl = Schlußtext
    End Sub

    Public Property SchachtEinstellungen() As clsBaseDruckerSchacht Implements IFormGestaltungLoadSave.SchachtEinstellungen

End Class
