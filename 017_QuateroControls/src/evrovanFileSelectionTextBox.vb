' Combines a text box and a button into one file-name field. The button's dialog and a drop of
' files both end in DateienÜbernehmen, which keeps every path in SelectedFiles and shows the last
' one. Text reads and writes the inner text box directly, and a resize lays the two children out
' side by side.
Imports System.Windows.Forms
Imports Quatero.Basis.IxmeTo

''' <summary>
''' Text box for a file name with a "..." button that opens a file dialog (FileFilters,
''' FileSelectTitel, AllowMultiSelect); files may also be dropped on it. SelectedFiles holds the
''' chosen paths, the text the (last) one, with the part evrovanDatenPfad replaced by "$Daten$".
''' </summary>
Public Class evrovanFileSelectionTextBox
    Inherits UserControl

    Public WithEvents FileName As New TextBox
    Public WithEvents cmdSelectFile As New Button

    Public Property evrovanDatenPfad As String = ""
    Public Property SelectedFiles As Collection
    Public Property FileFilters As String
    Public Property FileSelectTitel As String
    Public Property AllowMultiSelect As Boolean

    Public Sub New()
        cmdSelectFile.Text = "..."
        cmdSelectFile.Margin = New Padding(0)
        cmdSelectFile.Width = 24
        Controls.Add(FileName)
        Controls.Add(cmdSelectFile)
        Size = New Size(228, 20)
    End Sub

    ''' <summary>
    ''' UserControl hides Text from the designer; this attribute makes it visible again.
    ''' </summary>
    <System.ComponentModel.Browsable(True)>
    Public Overrides Property Text As String
        Get
            Return FileName.Text
        End Get
        Set(ByVal value As String)
            FileName.Text = value
        End Set
    End Property

    Public Overrides Property AllowDrop As Boolean
        Get
            Return MyBase.AllowDrop
        End Get
        Set(ByVal value As Boolean)
            ' Passed on to the inner text box as well, so a drop on the text box, which fills most
            ' of the control, is accepted too.
            MyBase.AllowDrop = value
            FileName.AllowDrop = value
        End Set
    End Property

    Private Sub ResizeControl(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' The text box takes the width less the button and a 3-pixel gap: at the start size of 228
        ' it gets 201, and the button sits at 204, reaching the right edge.
        FileName.SetBounds(0, 0, Math.Max(Width - cmdSelectFile.Width - 3, 0), Height)
        cmdSelectFile.SetBounds(FileName.Width + 3, 0, cmdSelectFile.Width, Math.Max(Height, FileName.Height))
    End Sub

    Private Sub cmdSelectFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelectFile.Click
        Using Dialog As New OpenFileDialog()
            Dialog.Multiselect = AllowMultiSelect
            If FileName.Text <> "" Then Dialog.InitialDirectory = UtilDienst.GetPathName(FileName.Text)
            Dialog.Filter = FileFilters
            Dialog.Title = FileSelectTitel
            ' Puts the process's current directory back after the dialog, so browsing elsewhere
            ' does not change it.
            Dialog.RestoreDirectory = True
            If Dialog.ShowDialog() = DialogResult.OK Then DateienÜbernehmen(Dialog.FileNames)
        End Using
    End Sub

    Private Sub FileName_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles FileName.DragEnter, Me.DragEnter
        ' Without a Copy effect the drop is refused and DragDrop never fires; data other than
        ' files is refused this way.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub FileName_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles FileName.DragDrop, Me.DragDrop
        Dim Dateien() As String = TryCast(e.Data.GetData(DataFormats.FileDrop), String())
        If Dateien Is Nothing OrElse Dateien.Length = 0 Then Exit Sub
        ' With multiselect off, only the first of several dropped files is taken.
        If Not AllowMultiSelect Then Dateien = {Dateien(0)}
        DateienÜbernehmen(Dateien)
    End Sub

    ''' <summary>Keeps the paths in SelectedFiles and shows the last, with the data path as "$Daten$".</summary>
    Public Sub DateienÜbernehmen(ByVal Dateien() As String)
        SelectedFiles = New Collection
        Dim Anzeige As String = ""
        For Each Datei As String In Dateien
            SelectedFiles.Add(Datei)
            Anzeige = If(evrovanDatenPfad <> "", Replace(Datei, evrovanDatenPfad, "$Daten$", Compare:=CompareMethod.Text), Datei)
        Next
        FileName.Text = Trim(Anzeige)
    End Sub

End Class
