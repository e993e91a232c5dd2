' A composite control that pairs the FileName text box with a button that opens a single-file open
' dialog. The chosen path goes into the text box, with any evrovanDatenPfad prefix replaced by the
' $Daten$ placeholder. DatenProvider and IntellisenseBox are passed on to the inner box. Option
' Compare Text makes the comparisons and Replace here ignore case.
Option Compare Text

Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.IxmeTo
Public Class FileSelectionMitPlatzhalterTextBox
    Private objDatenProvider As clsBaseLLDatenProvider

    Public Property evrovanDatenPfad As String = ""

    Public Property SelectedFiles As Collection

    Public Property FileFilters As String

    Public Property FileSelectTitel As String


    ''' <summary>
    ''' Reads and writes the inner FileName box, so the control's text is always the path shown.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            Text = FileName.Text
        End Get
        Set(ByVal value As String)
            FileName.Text = value
        End Set
    End Property

    Public Property IntellisenseBox As IntellisenseListBox
        Get
            Return FileName.IntellisenseBox
        End Get
        Set(ByVal value As IntellisenseListBox)
            FileName.IntellisenseBox = value
        End Set
    End Property

    Public Property DatenProvider As clsBaseLLDatenProvider
        Get
            DatenProvider = objDatenProvider
        End Get
        Set(ByVal value As clsBaseLLDatenProvider)
            ' The setter also hands the provider to the inner box.
            objDatenProvider = value
            FileName.DatenProvider = value
        End Set

    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub ResizeControl(sender As Object, e As EventArgs) Handles Me.Resize
        FileName.Top = 0
        FileName.Left = 0
        FileName.Height = Me.Height
        ' The text box takes the full width minus the button and a 3-pixel gap, e.g. width 200
        ' with a 25-wide button gives 172, and the button starts at 175.
        FileName.Width = Me.Width - cmdSelectFile.Width - 3
        cmdSelectFile.Top = 0
        cmdSelectFile.Left = FileName.Width + 3
        cmdSelectFile.Height = Me.Height
    End Sub

    Private Sub cmdSelectFile_Click(sender As Object, e As EventArgs) Handles cmdSelectFile.Click
        Dim objDialog As New OpenFileDialog()
        Dim FileSpec As String = ""
        objDialog.Multiselect = False
        ' If the text is empty, the dialog chooses its own start directory.
        If FileName.Text <> "" Then
            objDialog.InitialDirectory = UtilDienst.GetPathName(FileName.Text)
        End If
        objDialog.ShowHelp = False
        objDialog.Filter = Me.FileFilters
        objDialog.Title = Me.FileSelectTitel
        objDialog.RestoreDirectory = True

        If (objDialog.ShowDialog = DialogResult.OK) Then
            Dim i As Int16
            Me.SelectedFiles = New Collection
            ' Multiselect is False, so this loop runs once. SelectedFiles keeps the raw path,
            ' while the text box gets the placeholder form.
            For i = objDialog.FileNames.GetLowerBound(0) To objDialog.FileNames.GetUpperBound(0)
                If Me.evrovanDatenPfad <> "" Then
                    FileSpec = Replace(objDialog.FileNames(i), evrovanDatenPfad, "$Daten$")
                Else
                    FileSpec = objDialog.FileNames(i)
                End If
                Me.SelectedFiles.Add(objDialog.FileNames(i))
            Next
            FileName.Text = Trim(FileSpec)
        End If

    End Sub
End Class
