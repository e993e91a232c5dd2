' Gives the grid's select-all button a bindable filtered flag, and gives a docking manager
' automatic layout persistence. The docking manager reads its layout from an XML file when it
' loads and writes it back when it unloads. The file path is built from the local program folder,
' an "AvalonDock" subfolder, the name of the chosen registry section, and the save name plus
' version. Both name and version must be set for anything to be read or written. When the file for
' the current version is missing, files of the same name are deleted instead of loaded.
Option Compare Text

Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis
Imports Quatero.Basis.IxmeTo

''' <summary>
''' Select-all button of the grid. EvrovanIsFiltered is a dependency property, so styles and
''' triggers can react while filtering is active. It defaults to False.
''' </summary>
Public Class EvrovanDataGridSelectAllButton
    Inherits Button
    Public Shared ReadOnly EvrovanIsFilteredProperty As DependencyProperty = DependencyProperty.Register("EvrovanIsFiltered", GetType(Boolean), GetType(EvrovanDataGridSelectAllButton), New FrameworkPropertyMetadata(False))
    Public Property EvrovanIsFiltered As Boolean
        Get
            Return GetValue(EvrovanIsFilteredProperty)
        End Get
        Set(value As Boolean)
            SetValue(EvrovanIsFilteredProperty, value)
        End Set
    End Property
End Class
''' <summary>
''' Docking manager whose layout file is keyed by save name, version and registry section.
''' </summary>
Public Class EvrovanDockingManager
    Inherits Xceed.Wpf.AvalonDock.DockingManager

    ''' <summary>
    ''' Defaults to an empty string, which makes both LoadLayout and SaveLayout do nothing.
    ''' </summary>
    Public Shared ReadOnly EvrovanDMSaveNameProperty As DependencyProperty = DependencyProperty.Register("EvrovanDMSaveName", GetType(String), GetType(EvrovanDockingManager), New FrameworkPropertyMetadata("", New PropertyChangedCallback(AddressOf EvrovanDockingManagerSaveNameChanged)))
    Public Shared ReadOnly EvrovanDMSaveVersionPorperty As DependencyProperty = DependencyProperty.Register("EvrovanDMSaveVersion", GetType(String), GetType(EvrovanDockingManager), New FrameworkPropertyMetadata("", New PropertyChangedCallback(AddressOf EvrovanDockingManagerSaveNameChanged)))
    ''' <summary>
    ''' Defaults to None, so a manager without a section stores its files in a subfolder named
    ''' "None".
    ''' </summary>
    Public Shared ReadOnly EvrovanDMSaveSectionProperty As DependencyProperty = DependencyProperty.Register("EvrovanDMSaveSection", GetType(Registry.RegistrySection), GetType(EvrovanDockingManager), New FrameworkPropertyMetadata(Registry.RegistrySection.None))


    Public Property EvrovanDMSaveName As String
        Get
            Return GetValue(EvrovanDMSaveNameProperty)
        End Get
        Set(value As String)
            SetValue(EvrovanDMSaveNameProperty, value)
        End Set
    End Property

    Public Property EvrovanDMSaveVersion As String
        Get
            Return GetValue(EvrovanDMSaveVersionPorperty)
        End Get
        Set(value As String)
            SetValue(EvrovanDMSaveVersionPorperty, value)
        End Set
    End Property

    Public Property EvrovanDMSaveSection As Registry.RegistrySection
        Get
            Return GetValue(EvrovanDMSaveSectionProperty)
        End Get
        Set(value As Registry.RegistrySection)
            SetValue(EvrovanDMSaveSectionProperty, value)
        End Set
    End Property

    Private Shared Sub EvrovanDockingManagerSaveNameChanged(sender As Object, e As DependencyPropertyChangedEventArgs)
        Dim _EvrovanDockingManager As EvrovanDockingManager = TryCast(sender, EvrovanDockingManager)
        If _EvrovanDockingManager Is Nothing Then Return
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Saving on Unloaded and loading on Loaded lets a layout the user changed come back the next
    ''' time the control appears.
    ''' </summary>
    Public Sub Me_Unloaded() Handles Me.Unloaded
        SaveLayout()
    End Sub

    Public Sub Me_Loaded() Handles Me.Loaded
        LoadLayout()
    End Sub

    ''' <summary>
    ''' Public, so it can be called again after Loaded; unlike SaveLayout it never creates the
    ''' folder.
    ''' </summary>
    Public Sub LoadLayout()
        If System.ComponentModel.DesignerProperties.GetIsInDesignMode(Me) Then Return
        ' Holding Shift while the control loads keeps the default layout; the saved file is still
        ' overwritten on unload.
        If UtilDienst.IsShiftPressed = True Then Return
        If Me.EvrovanDMSaveName <> "" Then
            If Me.EvrovanDMSaveVersion <> "" Then
                Dim _layoutSerializer = New Xceed.Wpf.AvalonDock.Layout.Serialization.XmlLayoutSerializer(Me)

                Dim _Path = System.IO.Path.Combine(App.ProgPfad.LokalerPfad, "AvalonDock")
                _Path = System.IO.Path.Combine(_Path, GetRegistryString(EvrovanDMSaveSection))
                ' For name "Main", version "3" and section None this gives
                ' <LokalerPfad>\AvalonDock\None\Main_3.config.
                Dim _FilePath = System.IO.Path.Combine(_Path, Me.EvrovanDMSaveName & "_" & Me.EvrovanDMSaveVersion & ".config")

                If Not System.IO.File.Exists(_FilePath) Then
                    'Löschen der alten Versionen
                    Dim StartName As String = Me.EvrovanDMSaveName & "_"
                    If System.IO.Directory.Exists(_Path) = False Then Exit Sub
                    ' The match is on the whole path, so with name "Main" both Main_2.config and
                    ' SubMain_1.config are deleted.
                    Dim RestList As IEnumerable(Of String) = From fl In System.IO.Directory.GetFiles(_Path) Where fl.Contains(StartName) Select fl
                    For Each Filename As String In RestList
                        System.IO.File.Delete(Filename)
                    Next
                    ' After the cleanup the method returns without deserializing, so the control
                    ' keeps its default layout.
                    Exit Sub
                End If

                Using stream As New System.IO.StreamReader(_FilePath)
                    _layoutSerializer.Deserialize(stream)
                End Using
            End If
        End If
    End Sub
    Private Sub SaveLayout()
        If System.ComponentModel.DesignerProperties.GetIsInDesignMode(Me) Then Return
        If Me.EvrovanDMSaveName <> "" Then
            If Me.EvrovanDMSaveVersion <> "" Then
                Dim _layoutSerializer = New Xceed.Wpf.AvalonDock.Layout.Serialization.XmlLayoutSerializer(Me)

                Dim _Path = System.IO.Path.Combine(App.ProgPfad.LokalerPfad, "AvalonDock")
                _Path = System.IO.Path.Combine(_Path, GetRegistryString(EvrovanDMSaveSection))
                ' CreateDirectory also creates missing parent folders, so the first save works
                ' when nothing exists yet.
                If System.IO.Directory.Exists(_Path) = False Then
                    System.IO.Directory.CreateDirectory(_Path)
                End If
                Dim _FilePath = System.IO.Path.Combine(_Path, Me.EvrovanDMSaveName & "_" & Me.EvrovanDMSaveVersion & ".config")

                ' StreamWriter truncates an existing file, so each save replaces the previous
                ' layout for that name and version.
                Using stream As New System.IO.StreamWriter(_FilePath)
                    _layoutSerializer.Serialize(stream)
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enum.GetName returns the member name, e.g. "None". For a value the enum does not define it
    ''' returns Nothing, and Path.Combine then throws.
    ''' </summary>
    Private Function GetRegistryString(section As Registry.RegistrySection) As String
        Dim _RetStr As String = [System].Enum.GetName(GetType(Registry.RegistrySection), section)
        Return _RetStr
    End Function

End Class
