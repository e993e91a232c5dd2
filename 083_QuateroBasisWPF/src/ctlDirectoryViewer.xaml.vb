' Lists the folders and files of DisplayDirectory in a ListView and in a DataGrid, both bound to
' one shared ObservableCollection of clsFile, and the ListView's look can be switched between icon
' and detail views. Setting DisplayDirectory or the search pattern starts a FileSystemWatcher and
' reads the directory on the UI thread, and watcher events queue further reads through the
' Dispatcher. Files come in through the add button, drag and drop or a pasted clipboard image, and
' the Delete key removes them. A right click rebuilds the context menu from the current selection,
' the clipboard and the assigned commands. The chosen view is kept in the registry under
' evrovanRegistrySection and evrovanRegistryKey, with a separate key when the DataContext allows
' ZUGFeRD transfers. Option Compare Text makes every = and <> string comparison in this file
' case-insensitive.
Option Compare Text
Option Explicit On
Imports System.IO
Imports System.Threading
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.Windows.Media.Imaging
Imports System.Security.Permissions
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry

Partial Public Class ctlDirectoryViewer
    Inherits UserControl
    ''' <summary>
    ''' Header text of the grid column for the transfer flag. DataContextChanged adds this text to
    ''' DateiAnzeigeDataGrid.EvrovanHideColumns or removes it again, which hides or shows that
    ''' column.
    ''' </summary>
    Private Const cZUGFeRD_Übertragung = "ZUGFeRD Übertragung"

    ''' <summary>
    ''' Signature of AusgabeGewählte: True previews the selected files and False prints them.
    ''' </summary>
    Public Delegate Sub DelAusgabeGewählte(ByVal Vorschau As Boolean)

    ''' <summary>
    ''' Shadows any inherited member of this name and stores nothing itself. Every read and write
    ''' goes straight to DateiAnzeigeDataGrid.
    ''' </summary>
    Public Shadows Property evrovanDefaultVisibility() As String
        Get
            Return DateiAnzeigeDataGrid.evrovanDefaultVisibility
        End Get
        Set(ByVal value As String)
            DateiAnzeigeDataGrid.evrovanDefaultVisibility = value
        End Set
    End Property


    ''' <summary>
    ''' ReadDirectory sets this to the number of entries listed, folders and files together, so 2
    ''' folders and 3 matching files give 5. It is written only when the count differs from the
    ''' current value.
    ''' </summary>
    Public Property evrovanAnzahlDateien() As Integer
        Get
            Return CType(GetValue(evrovanAnzahlDateienProperty), Integer)
        End Get
        Set(ByVal value As Integer)
            SetValue(evrovanAnzahlDateienProperty, value)
        End Set
    End Property
    Public Shared ReadOnly evrovanAnzahlDateienProperty As DependencyProperty =
        DependencyProperty.Register("evrovanAnzahlDateien", GetType(Integer), _
                                    GetType(ctlDirectoryViewer))

    ''' <summary>
    ''' Both command properties share this change callback. Rebuilding the context menu makes the
    ''' matching "Senden an" entry appear or disappear as soon as a command is assigned or cleared.
    ''' Exceptions are swallowed.
    ''' </summary>
    Private Shared Sub EvrovanSendenAnDigitaleProjektmappeCommandPropertyChanged(d As DependencyObject, e As System.Windows.DependencyPropertyChangedEventArgs)
        Try
            Dim src As ctlDirectoryViewer = DirectCast(d, ctlDirectoryViewer)
            src.SetContextMenu()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A plain CLR property, so it cannot be a binding target. An empty string means nothing is
    ''' filtered out. ReadDirectory describes the format of the list.
    ''' </summary>
    Public Property evrovanIgnoreFileDirNames() As String = ""

    ''' <summary>
    ''' Only the CLR setter forwards the section to the grid and the icon slider and reloads the
    ''' view index. A value set through a binding or a style calls SetValue directly and skips all
    ''' of that, because this property has no change callback.
    ''' </summary>
    Public Property evrovanRegistrySection() As RegistrySection
        Get
            Return CType(GetValue(evrovanRegistrySectionProperty), RegistrySection)
        End Get
        Set(ByVal value As RegistrySection)
            SetValue(evrovanRegistrySectionProperty, value)
            DateiAnzeigeDataGrid.evrovanRegistrySection = value
            IconSlider.evrovanRegistrySection = value
            ' The registry is read only when both a key and a section are present. With
            ' RegistrySection.Keine or an empty key, the current view stays.
            If evrovanRegistryKey <> "" AndAlso evrovanRegistrySection <> RegistrySection.Keine Then
                AnsichtAuswahl.SelectedIndex = RegistryInt.GetSetting(evrovanRegistrySection, evrovanRegistryKey, 0)
            End If
        End Set
    End Property
    Public Shared ReadOnly evrovanRegistrySectionProperty As DependencyProperty =
        DependencyProperty.Register("evrovanRegistrySection", GetType(RegistrySection), _
                                    GetType(ctlDirectoryViewer))

    ''' <summary>
    ''' While ZUGFeRD transfers are possible, the getter appends "_ZUG". A key "Auftrag" is then
    ''' read and written as "Auftrag_ZUG", so each mode keeps its own view selection. Code that
    ''' needs the unsuffixed key reads the dependency property directly.
    ''' </summary>
    Public Property evrovanRegistryKey() As String
        Get
            If ZUGFeRD_DateianhangMöglich() Then
                Return CStr(GetValue(evrovanRegistryKeyProperty)) & "_ZUG"
            Else
                Return CStr(GetValue(evrovanRegistryKeyProperty))
            End If
        End Get
        Set(ByVal value As String)
            ' SetValue runs evrovanRegistryKeyPropertyChanged first. The lines after it run only
            ' for assignments made through this CLR property.
            SetValue(evrovanRegistryKeyProperty, value)
            If evrovanRegistryKey <> "" AndAlso evrovanRegistrySection <> RegistrySection.Keine Then
                SetControlRegKeys(value)
                AnsichtAuswahl.SelectedIndex = RegistryInt.GetSetting(evrovanRegistrySection, evrovanRegistryKey, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Derives the child controls' keys from the raw key. For "Auftrag" the grid gets
    ''' "Auftrag_Grid", or "Auftrag_Grid_ZUG" in ZUGFeRD mode, and the slider always gets
    ''' "Auftrag_IconSlider". Passing the suffixed evrovanRegistryKey instead would give
    ''' "Auftrag_ZUG_Grid_ZUG", so callers pass the raw dependency property value.
    ''' </summary>
    Private Sub SetControlRegKeys(value As String)
        If ZUGFeRD_DateianhangMöglich() Then
            DateiAnzeigeDataGrid.evrovanRegistryKey = value & "_Grid_ZUG"
        Else
            DateiAnzeigeDataGrid.evrovanRegistryKey = value & "_Grid"
        End If
        IconSlider.evrovanRegistryKey = value & "_IconSlider"
    End Sub
    Public Shared ReadOnly evrovanRegistryKeyProperty As DependencyProperty =
        DependencyProperty.Register("evrovanRegistryKey", GetType(String), _
                                    GetType(ctlDirectoryViewer), New PropertyMetadata("", New PropertyChangedCallback(AddressOf evrovanRegistryKeyPropertyChanged)))

    ''' <summary>
    ''' Runs on every key change, including changes made by bindings. The view index is saved under
    ''' the old key before the new key's index is loaded, so each key keeps its own last view.
    ''' </summary>
    Private Shared Sub evrovanRegistryKeyPropertyChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim mySrc As ctlDirectoryViewer = CType(source, ctlDirectoryViewer)
        ' The first assignment replaces the default "", so nothing is saved on that change.
        If e.OldValue <> "" Then
            RegistryDouble.SaveSetting(mySrc.evrovanRegistrySection, CStr(e.OldValue), mySrc.AnsichtAuswahl.SelectedIndex, 0)
        End If
        If e.NewValue <> "" Then
            ' The stored value is read as a Double and converted with CInt, so 2.0 becomes view
            ' index 2.
            mySrc.AnsichtAuswahl.SelectedIndex = CInt(RegistryDouble.GetSetting(mySrc.evrovanRegistrySection, CStr(e.NewValue), 0))
            mySrc.IconSlider.evrovanRegistryKey = CStr(e.NewValue) & "_IconSlider"
            If mySrc.ZUGFeRD_DateianhangMöglich() Then
                mySrc.DateiAnzeigeDataGrid.evrovanRegistryKey = CStr(e.NewValue) & "_Grid_ZUG"
            Else
                mySrc.DateiAnzeigeDataGrid.evrovanRegistryKey = CStr(e.NewValue) & "_Grid"
            End If
        End If
    End Sub

    Public Property EvrovanSearchPatternVisible() As Boolean
        Get
            Return CType(GetValue(EvrovanSearchPatternVisibleProperty), Boolean)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanSearchPatternVisibleProperty, value)
        End Set
    End Property

    Public Shared ReadOnly EvrovanSearchPatternVisibleProperty As DependencyProperty =
        DependencyProperty.Register("EvrovanSearchPatternVisible", GetType(Boolean), GetType(ctlDirectoryViewer), New PropertyMetadata(False, New PropertyChangedCallback(AddressOf EvrovanSearchPatternVisibledPropertyChanged)))
    ''' <summary>
    ''' Hidden rather than Collapsed keeps the space of the label and the box in the layout, so the
    ''' neighbouring controls do not move when the row is toggled.
    ''' </summary>
    Private Shared Sub EvrovanSearchPatternVisibledPropertyChanged(source As DependencyObject, e As System.Windows.DependencyPropertyChangedEventArgs)
        Dim VisibleValue As Boolean = CBool(e.NewValue)
        Dim mySrc As ctlDirectoryViewer = DirectCast(source, ctlDirectoryViewer)
        If VisibleValue Then
            mySrc.lblsearchPattern.Visibility = Windows.Visibility.Visible
            mySrc.tbxsearchPattern.Visibility = Windows.Visibility.Visible
        Else
            mySrc.lblsearchPattern.Visibility = Windows.Visibility.Hidden
            mySrc.tbxsearchPattern.Visibility = Windows.Visibility.Hidden
        End If
    End Sub
    Public Property EvrovanSeachPattern() As String
        Get
            Return CType(GetValue(EvrovanSeachPatternProperty), String)
        End Get
        Set(value As String)
            SetValue(EvrovanSeachPatternProperty, value)
        End Set
    End Property
    Public Shared ReadOnly EvrovanSeachPatternProperty As DependencyProperty =
        DependencyProperty.Register("EvrovanSeachPattern", GetType(String), GetType(ctlDirectoryViewer), New PropertyMetadata("*.*", New PropertyChangedCallback(AddressOf evrovanSeachPatternPropertyChanged)))
    ''' <summary>
    ''' WPF calls this only when the value actually changes. With a directory set, a new watcher is
    ''' started and the list is re-read at once with the new pattern. Without a directory, only the
    ''' text box is updated.
    ''' </summary>
    Private Shared Sub evrovanSeachPatternPropertyChanged(source As DependencyObject, e As System.Windows.DependencyPropertyChangedEventArgs)
        Dim EvrovanNeuerSearchPattern As String = CStr(e.NewValue)
        Dim mySrc As ctlDirectoryViewer = DirectCast(source, ctlDirectoryViewer)
        If mySrc.DisplayDirectory <> "" Then
            mySrc.tbxsearchPattern.Text = EvrovanNeuerSearchPattern
            If Directory.Exists(mySrc.DisplayDirectory) Then
                mySrc.StartFileSystemWatcher()
            End If
            ' Dependency properties can only be set on the control's own thread, so
            ' Dispatcher.Invoke runs ReadDirectory synchronously here.
            mySrc.Dispatcher.Invoke(Sub() ReadDirectory(mySrc.DisplayDirectory, mySrc))
        Else
            mySrc.tbxsearchPattern.Text = EvrovanNeuerSearchPattern
        End If
    End Sub

    Public Property EvrovanSendenAnDigitaleProjektmappeCommand() As System.Windows.Input.ICommand
        Get
            Return CType(GetValue(EvrovanSendenAnDigitaleProjektmappeCommandProperty), System.Windows.Input.ICommand)
        End Get
        Set(value As System.Windows.Input.ICommand)
            SetValue(EvrovanSendenAnDigitaleProjektmappeCommandProperty, value)
        End Set
    End Property
    Public Shared ReadOnly EvrovanSendenAnDigitaleProjektmappeCommandProperty As DependencyProperty =
        DependencyProperty.Register("EvrovanSendenAnDigitaleProjektmappeCommand", GetType(System.Windows.Input.ICommand), GetType(ctlDirectoryViewer), New PropertyMetadata(Nothing, New PropertyChangedCallback(AddressOf EvrovanSendenAnDigitaleProjektmappeCommandPropertyChanged)))

    Public Property EvrovanSendenAnAufmassAppCommand() As System.Windows.Input.ICommand
        Get
            Return CType(GetValue(EvrovanSendenAnAufmassAppCommandProperty), System.Windows.Input.ICommand)
        End Get
        Set(value As System.Windows.Input.ICommand)
            SetValue(EvrovanSendenAnAufmassAppCommandProperty, value)
        End Set
    End Property

    Public Shared ReadOnly EvrovanSendenAnAufmassAppCommandProperty As DependencyProperty =
        DependencyProperty.Register("EvrovanSendenAnAufmassAppCommand", GetType(System.Windows.Input.ICommand), GetType(ctlDirectoryViewer), New PropertyMetadata(Nothing, New PropertyChangedCallback(AddressOf EvrovanSendenAnDigitaleProjektmappeCommandPropertyChanged)))


    ''' <summary>
    ''' The default is "", so a control without a directory shows an empty list and starts no
    ''' watcher.
    ''' </summary>
    Public Shared ReadOnly DisplayDirectoryProperty As DependencyProperty =
    DependencyProperty.Register("DisplayDirectory", GetType(String), _
                                 GetType(ctlDirectoryViewer), New PropertyMetadata("", New PropertyChangedCallback(AddressOf DisplayDirectoryPropertyChanged)))

    ''' <summary>
    ''' For a path that does not exist, no watcher is created and the old entries stay on screen.
    ''' </summary>
    Private Shared Sub DisplayDirectoryPropertyChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim strDir As String
        strDir = CStr(e.NewValue)
        Dim mySrc As ctlDirectoryViewer
        mySrc = DirectCast(source, ctlDirectoryViewer)
        If Directory.Exists(strDir) Then mySrc.StartFileSystemWatcher()
        mySrc.Dispatcher.Invoke(Sub() ReadDirectory(strDir, mySrc))
    End Sub

    Private Shared searchPattern As String = "*.*"

    ''' <summary>
    ''' Holds the full name of the last selected entry, written by SetZUGFeRD_AnhangAnzeige. Its
    ''' change callback does nothing, so the property serves only as a binding source.
    ''' </summary>
    Public Shared evrovanAktuelleDateiProperty As DependencyProperty = _
    DependencyProperty.Register("evrovanAktuelleDatei", GetType(String), _
                                GetType(ctlDirectoryViewer), New PropertyMetadata(String.Empty, New PropertyChangedCallback(AddressOf evrovanAktuelleDateiPropertyChanged)))
    Public Shared Sub evrovanAktuelleDateiPropertyChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
    End Sub
    ''' <summary>
    ''' Set once, on the first read of an existing directory, and after that only cleared and
    ''' refilled. It stays Nothing until then, and CurrentFileList returns it unchanged.
    ''' </summary>
    Protected objCurrentFileList As ObservableCollection(Of clsFile)
    ''' <summary>
    ''' Folders are listed first, then the files that match EvrovanSeachPattern. The ListView and
    ''' the DataGrid share one ObservableCollection. Later reads clear and refill that same
    ''' instance, so both bindings stay attached. A missing directory, or any exception, leaves the
    ''' previous list as it was.
    ''' </summary>
    Private Shared Sub ReadDirectory(strDir As String, ByRef objV As ctlDirectoryViewer)
        Dim objDI As DirectoryInfo
        Dim aryDI() As DirectoryInfo
        Dim aryFI() As FileInfo
        Dim intAnzahlDateien As Integer
        Try
            intAnzahlDateien = objV.evrovanAnzahlDateien
            If System.IO.Directory.Exists(strDir) Then
                ' A trailing backslash is removed before the DirectoryInfo is created, so
                ' "C:\Daten\" becomes "C:\Daten".
                If Strings.Right(strDir, 1) = "\" Then
                    objDI = New DirectoryInfo(Strings.Left(strDir, strDir.Length - 1))
                Else
                    objDI = New DirectoryInfo(strDir)
                End If
                ' Subfolders are listed without filtering and only files go through
                ' EvrovanSeachPattern, so with "*.pdf" every folder still appears.
                aryDI = objDI.GetDirectories
                aryFI = objDI.GetFiles(objV.EvrovanSeachPattern)
                Dim objFileList As ObservableCollection(Of clsFile)
                ' Later calls require the ListView's ItemsSource to still be this
                ' ObservableCollection(Of clsFile). Anything else makes the DirectCast throw, and
                ' the read then ends in the Catch.
                If objV.DateiAnzeigeListView.ItemsSource Is Nothing Then
                    objFileList = New ObservableCollection(Of clsFile)
                    objV.DateiAnzeigeListView.ItemsSource = objFileList
                    objV.DateiAnzeigeDataGrid.ItemsSource = objFileList
                    objV.objCurrentFileList = objFileList
                Else
                    objFileList = DirectCast(objV.DateiAnzeigeListView.ItemsSource, ObservableCollection(Of clsFile))
                    objFileList.Clear()
                End If
                For Each fiX As DirectoryInfo In aryDI
                    If Right(fiX.Name, 5) <> ".evrovan" Then
                        ' Ignore entries are matched with a trailing ";" and case does not matter.
                        ' Every name in evrovanIgnoreFileDirNames, including the last, must end in
                        ' ";", e.g. "Thumbs.db;Archiv;".
                        If objV.evrovanIgnoreFileDirNames = "" OrElse InStr(objV.evrovanIgnoreFileDirNames, fiX.Name & ";", CompareMethod.Text) = 0 Then
                            ' Each entry receives this control and the DataContext cast to both
                            ' interfaces. A cast that does not fit yields Nothing rather than an
                            ' exception.
                            Dim objF As clsFile = New clsFile(objV, fiX, TryCast(objV.DataContext, IZUGFeRD_DateianhangVerarbeitung), TryCast(objV.DataContext, IListeDateianhang_Verarbeitung))
                            objFileList.Add(objF)
                        End If
                    End If
                Next
                ' Files are added after all folders, so folders always come first in both views.
                For Each fi As FileInfo In aryFI
                    If objV.evrovanIgnoreFileDirNames = "" OrElse InStr(objV.evrovanIgnoreFileDirNames, fi.Name & ";", CompareMethod.Text) = 0 Then
                        objFileList.Add(New clsFile(objV, fi, TryCast(objV.DataContext, IZUGFeRD_DateianhangVerarbeitung), TryCast(objV.DataContext, IListeDateianhang_Verarbeitung)))
                    End If
                Next
                ' The menu is rebuilt after every read, including reads triggered by the watcher.
                objV.SetContextMenu()
                If objFileList.Count <> intAnzahlDateien Then objV.evrovanAnzahlDateien = objFileList.Count
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Property evrovanAktuelleDatei() As String
        Get
            Return CType(GetValue(evrovanAktuelleDateiProperty), String)
        End Get
        Set(ByVal value As String)
            SetValue(evrovanAktuelleDateiProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' Assigning a value runs DisplayDirectoryPropertyChanged, which starts a watcher and reads the
    ''' folder.
    ''' </summary>
    Public Property DisplayDirectory() As String
        Get
            Return CType(GetValue(DisplayDirectoryProperty), String)
        End Get
        Set(ByVal value As String)
            SetValue(DisplayDirectoryProperty, value)
        End Set
    End Property

    Private m_SelectedItemList As Object
    Public Property SelectedItemList() As Object
        Get
            Return Me.m_SelectedItemList
        End Get
        Set(ByVal value As Object)
            Me.m_SelectedItemList = value
        End Set
    End Property


    Public Property EvrovanHinzufButtonEnabled() As Boolean
        Get
            Return CType(GetValue(EvrovanHinzufButtonEnabledProperty), Boolean)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanHinzufButtonEnabledProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The default is True, so the add button stays enabled until the property is set to False.
    ''' </summary>
    Public Shared ReadOnly EvrovanHinzufButtonEnabledProperty As DependencyProperty =
        DependencyProperty.Register("EvrovanHinzufButtonEnabled", GetType(Boolean),
                                    GetType(ctlDirectoryViewer), New PropertyMetadata(True, New PropertyChangedCallback(AddressOf EvrovanHinzufButtonEnabledPropertyChanged)))

    Private Shared Sub EvrovanHinzufButtonEnabledPropertyChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim evrovanNeueButtonEnabled As Boolean
        Dim mySrc As ctlDirectoryViewer
        evrovanNeueButtonEnabled = CBool(e.NewValue)
        mySrc = DirectCast(source, ctlDirectoryViewer)
        mySrc.btnAdd.IsEnabled = evrovanNeueButtonEnabled
    End Sub

    Public ReadOnly Property CurrentFileList() As ObservableCollection(Of clsFile)
        Get
            Return objCurrentFileList
        End Get
    End Property

    ''' <summary>
    ''' Maps the combo box text to one of four ListView view resources. It returns early when the
    ''' combo box already shows that name, compared case-insensitively. Any other name leaves
    ''' newView as Nothing, which clears the ListView's View.
    ''' </summary>
    Private Sub ChangeView(TemplateName As String)
        If AnsichtAuswahl.Text = TemplateName Then
            Exit Sub
        End If
        Dim newView As Object = Nothing
        Select Case TemplateName
            Case "Kleine Symbole"
                newView = DirectCast(DateiAnzeigeListView.FindResource("SmallIconView"), ViewBase)
            Case "Große Symbole"
                newView = DirectCast(DateiAnzeigeListView.FindResource("LargeIconView"), ViewBase)
            Case "Benutzerdefiniert"
                newView = DirectCast(DateiAnzeigeListView.FindResource("UserDefIconView"), ViewBase)
            Case "Details"
                newView = DirectCast(DateiAnzeigeListView.FindResource("GridViewAnsicht"), ViewBase)
        End Select
        DateiAnzeigeListView.View = newView
        AnsichtAuswahl.Text = TemplateName
    End Sub
    ''' <summary>
    ''' InitializeComponent must run before any member touches named elements such as AnsichtAuswahl
    ''' or DateiAnzeigeDataGrid.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Each combo box item is read late-bound through Content, so every item must hold one of the
    ''' four names ChangeView knows. The index is saved under evrovanRegistryKey, which includes
    ''' "_ZUG" in ZUGFeRD mode.
    ''' </summary>
    Private Sub AnsichtAuswahl_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles AnsichtAuswahl.SelectionChanged
        Dim DereiberA As String = AnsichtAuswahl.SelectedValue.Content
        ChangeView(DereiberA)
        If evrovanRegistryKey <> "" Then
            RegistryInt.SaveSetting(evrovanRegistrySection, evrovanRegistryKey, AnsichtAuswahl.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' DragOver records this and Drop passes it to AddFile as ShowSaveAsDialog, so dragging with
    ''' the right mouse button asks for each target name.
    ''' </summary>
    Private blnRechteMaustaste As Boolean = False
    ''' <summary>
    ''' Copies a file into DisplayDirectory, or creates a shortcut to it there, and adds the new
    ''' entry to the list. A file whose folder already equals DisplayDirectory is left alone.
    ''' </summary>
    Private Sub AddFile(ByVal Dateiname As String, Optional ShowSaveAsDialog As Boolean = False)
        Dim strDestFilename As String
        Dim strSourceVerzeichnis As String
        strSourceVerzeichnis = UtilString.GetPathName(Dateiname)
        Dim blnVerknüpfung As Boolean = False
        If strSourceVerzeichnis <> Me.DisplayDirectory Then
            strDestFilename = UtilString.GetPathName(Me.DisplayDirectory) & UtilString.GetFileName(Dateiname)
            ' A shortcut is offered only when the source is not a UNC path, shares its first three
            ' characters with DisplayDirectory (for example both start with "C:\"), and does not
            ' lie under the user profile folder. Every other source is copied without asking.
            If Left(strSourceVerzeichnis, 2) <> "\\" AndAlso Left(strSourceVerzeichnis, 3) = Left(DisplayDirectory, 3) AndAlso InStr(strSourceVerzeichnis, System.Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)) = 0 Then
                'Datei liegt auf gleichem Laufwerk => Frage stellen ob kopieren oder Verknüpfung
                Dim objA As Object = EvrovanWpfMsgBox.Show(System.Enum.GetName(GetType(RegistrySection), Me.evrovanRegistrySection), Me.evrovanRegistryKey, "Die gewählte Datei befindet sich auf dem gleichen Laufwerk!" & vbNewLine &
                                            "Sie können eine Kopie oder eine Verknüpfung zu der Datei erstellen!", "Datei kopieren", "Kopieren", "Verknüpfung erstellen", "Abbruch", Nothing, "", Nothing, Nothing,
                                                        CType(IIf(Me.evrovanRegistryKey <> "", EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AlleMöglichkeiten, EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit), EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen))
                ' EvrovanYes means copy, so this branch is empty and falls through to the copy
                ' code. EvrovanNo creates a shortcut, and any other answer cancels.
                If objA = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then

                ElseIf objA = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanNo Then
                    blnVerknüpfung = True
                Else
                    Exit Sub
                End If
            End If
            If blnVerknüpfung Then
                Dim objFI As FileInfo = New FileInfo(Dateiname)
                Dim x As Integer = 0
                Do
                    ' For "Plan.pdf" the first candidate is "Plan.lnk", then "Plan_1.lnk",
                    ' "Plan_2.lnk" and so on, until no file with that name exists.
                    strDestFilename = UtilString.GetPathName(DisplayDirectory) & Left(objFI.Name, objFI.Name.Length - objFI.Extension.Length) & IIf(x = 0, "", "_" & CStr(x)) & ".lnk"
                    ' With ShowSaveAsDialog the user may change the proposed free name. The loop
                    ' condition then checks the chosen name.
                    If ShowSaveAsDialog AndAlso Not File.Exists(strDestFilename) Then
                        Dim objdlg As Microsoft.Win32.SaveFileDialog = New Microsoft.Win32.SaveFileDialog
                        objdlg.FileName = strDestFilename
                        objdlg.Filter = "Alle Dateien (*.*)|*.*"
                        If objdlg.ShowDialog Then
                            strDestFilename = objdlg.FileName
                        End If
                    End If
                    x = x + 1
                Loop While File.Exists(strDestFilename)
                Try
                    ' WScript.Shell is the Windows Script Host COM object, used late-bound to
                    ' write the .lnk file.
                    Dim objF As Object = CreateObject("WScript.Shell")
                    With objF.CreateShortcut(strDestFilename)
                        .TargetPath = Dateiname
                        .WindowStyle = 1
                        .Description = "Verknüpfung zu " & UtilString.GetFileName(Dateiname)
                        .WorkingDirectory = UtilString.GetPathName(Dateiname)
                        .Save()
                    End With

                    ' On success the shortcut is added to the list and the copy is skipped. On any
                    ' error a message is shown and the code below copies the file instead.
                    Dim objFL As ObservableCollection(Of clsFile) = DirectCast(DateiAnzeigeListView.ItemsSource, ObservableCollection(Of clsFile))
                    objFL.Add(New clsFile(New Io.FileInfo(strDestFilename), TryCast(DataContext, IZUGFeRD_DateianhangVerarbeitung), TryCast(DataContext, IListeDateianhang_Verarbeitung)))
                    Exit Sub
                Catch ex As Exception
                    MsgBox("Beim Erstellen der Verknüpfung ist ein Fehler aufgetreten:" & vbNewLine & ex.Message & vbNewLine & "Es wird versucht die Datei zu kopieren!")
                End Try
            End If
            'Kopieren der Datei
            strDestFilename = UtilString.GetPathName(Me.DisplayDirectory) & UtilString.GetFileName(Dateiname)
            ' An existing file of the same name forces the save dialog, whose overwrite prompt
            ' asks before replacing it. Cancelling ends without copying.
            If File.Exists(strDestFilename) Then
                ShowSaveAsDialog = True
            End If
            If strDestFilename <> "" Then
                If ShowSaveAsDialog Then
                    Dim objdlg As Microsoft.Win32.SaveFileDialog = New Microsoft.Win32.SaveFileDialog
                    objdlg.OverwritePrompt = True
                    objdlg.InitialDirectory = UtilString.GetPathName(strDestFilename)
                    objdlg.FileName = UtilString.GetFileName(strDestFilename)
                    objdlg.Filter = "Alle Dateien (*.*)|*.*"
                    If objdlg.ShowDialog Then
                        strDestFilename = objdlg.FileName
                    Else
                        Exit Sub
                    End If
                End If
                FileCopy(Dateiname, strDestFilename)
                ' The list may still be unbound if no existing directory has been read yet. A new
                ' collection is then attached to the ListView only, not to the grid. When the
                ' watcher is running, its Created event later re-reads the folder and rebuilds the
                ' entries from disk.
                If DateiAnzeigeListView.ItemsSource Is Nothing Then
                    DateiAnzeigeListView.ItemsSource = New ObservableCollection(Of clsFile)
                End If
                Dim objFileList As ObservableCollection(Of clsFile) = DirectCast(DateiAnzeigeListView.ItemsSource, ObservableCollection(Of clsFile))
                objFileList.Add(New clsFile(New Io.FileInfo(strDestFilename), TryCast(DataContext, IZUGFeRD_DateianhangVerarbeitung), TryCast(DataContext, IListeDateianhang_Verarbeitung)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add-button handler. The picked file keeps its name unless a file of that name already exists
    ''' in the target folder.
    ''' </summary>
    Private Sub Button_Click(sender As Object, e As RoutedEventArgs)
        Dim objD As Microsoft.Win32.OpenFileDialog = New Microsoft.Win32.OpenFileDialog
        objD.Filter = "Alle Dateien (*.*)|*.*"
        If objD.ShowDialog Then
            AddFile(objD.FileName, False)
        End If
    End Sub

    ''' <summary>
    ''' Handles two kinds of drop. "FileGroupDescriptor" data, meaning virtual files with no path of
    ''' their own, goes with DisplayDirectory to clsDragDrop.HandleOutlookDrops. Plain file drops
    ''' deliver paths directly. Each resulting path then goes through AddFile.
    ''' </summary>
    Private Sub DateiAnzeigeListView_Drop(sender As Object, e As System.Windows.DragEventArgs) Handles DateiAnzeigeListView.Drop
        Debug.Print("DateiAnzeigeListView_Drop")
        MyBase.OnDrop(e)
        Dim FileList() As String = Nothing
        Dim TempFile As clsTempFile = Nothing

        If e.Data.GetDataPresent("FileGroupDescriptor") Then
            FileList = clsDragDrop.HandleOutlookDrops(Me.DisplayDirectory, e, TempFile)
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
            FileList = CType(e.Data.GetData(DataFormats.FileDrop), String())
        End If

        If FileList IsNot Nothing Then
            For Each str As String In FileList
                AddFile(str, blnRechteMaustaste)
            Next
        End If

    End Sub
    ''' <summary>
    ''' PreviewKeyDown sees the key before the ListView does. The OriginalSource check limits
    ''' deletion to a focused list item, so Delete typed into an element inside an item does not
    ''' delete the file.
    ''' </summary>
    Private Sub DateiAnzeigeListView_PreviewKeyDown(sender As Object, e As KeyEventArgs) Handles DateiAnzeigeListView.PreviewKeyDown
        If e.Key = Key.Delete Then
            If DateiAnzeigeListView.SelectedItem IsNot Nothing Then
                If TypeOf e.OriginalSource Is ListViewItem Then

                    Dim itm As clsFile = CType(DateiAnzeigeListView.SelectedItem, clsFile)
                    ' The confirmation and the deletion use only SelectedItem, so with several
                    ' entries selected just that one file is removed.
                    If MsgBox("Datei '" & itm.Dateiname & "' wirklich löschen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        Dim objFileList As ObservableCollection(Of clsFile)
                        objFileList = CType(DateiAnzeigeListView.ItemsSource, ObservableCollection(Of clsFile))
                        objFileList.Remove(itm)
                        FileSystem.Kill(itm.FullFilename)
                        Dim objZFI As IZUGFeRD_DateianhangVerarbeitung = TryCast(DataContext, IZUGFeRD_DateianhangVerarbeitung)
                        If objZFI IsNot Nothing Then
                            If objZFI.ZUGFeRD_Uebtragung(itm.FullFilename) Then
                                Dim ObjListeAb As New Collection
                                ObjListeAb.Add(New clsFile(itm.FullFilename, objZFI, objListeDateiVerarb))
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The effect only sets the cursor: Move for file drops and Copy for virtual files. AddFile
    ''' decides between copy and shortcut regardless of it.
    ''' </summary>
    Private Sub DateiAnzeigeListView_DragOver(sender As Object, e As System.Windows.DragEventArgs) Handles DateiAnzeigeListView.DragOver
        Debug.Print("DateiAnzeigeListView_DragOver")
        MyBase.OnDragOver(e)
        blnRechteMaustaste = (e.KeyStates And DragDropKeyStates.RightMouseButton) = DragDropKeyStates.RightMouseButton

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effects = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("FileGroupDescriptor") Then
            e.Effects = DragDropEffects.Copy
        End If
    End Sub

    Private Sub DateiAnzeigeListView_MouseRightButtonDown(sender As Object, e As System.Windows.Input.MouseButtonEventArgs) Handles DateiAnzeigeListView.MouseRightButtonDown
        SetContextMenu()
    End Sub

    ''' <summary>
    ''' Loads the plus icon from Images/Allg for the paste-image entry.
    ''' </summary>
    Private Function GetPlusIcon() As Image
        Return CType(GetIcon("Plus.png"), Image)
    End Function

    ''' <summary>
    ''' Loads from the Images/&lt;SubFolder&gt; resources of the Quatero.Basis.WPF assembly and
    ''' shows them at 16 x 16.
    ''' </summary>
    Private Function GetIcon(IconName As String, Optional SubFolder As String = "Allg") As Object
        ' A new Image is created on each call because a WPF element can have only one parent, so
        ' one Image cannot be the icon of two menu items.
        Dim IconImage As Image = New Image()
        IconImage.Width = 16
        IconImage.Height = 16
        Dim logo As BitmapImage = New BitmapImage()
        logo.BeginInit()
        ' For example, GetIcon("AufmassApp16.ico", "ProgSymbole") loads
        ' ".../Images/ProgSymbole/AufmassApp16.ico".
        logo.UriSource = New Uri("pack://application:,,,/Quatero.Basis.WPF;component/Images/" & SubFolder & "/" & IconName)
        logo.EndInit()
        IconImage.Source = logo
        Return IconImage
    End Function


    ''' <summary>
    ''' Returns True when every selected clsFile can be printed. It also returns True for an empty
    ''' selection because the loop never runs, so the Drucken entry appears with nothing selected.
    ''' </summary>
    Private Function DruckenMöglich() As Boolean
        Dim objI As clsFile
        Dim blnDruckenMöglich As Boolean = True
        For Each objI In DateiAnzeigeListView.SelectedItems
            If Not objI.DruckenMoeglich Then
                blnDruckenMöglich = False
                Exit For
            End If
        Next
        Return blnDruckenMöglich
    End Function

    ''' <summary>
    ''' Same rule for preview: one file without preview removes the entry, while an empty selection
    ''' keeps it.
    ''' </summary>
    Private Function VorschauMöglich() As Boolean
        Dim objI As clsFile
        Dim blnVorschauMöglich As Boolean = True
        For Each objI In DateiAnzeigeListView.SelectedItems
            If Not objI.VorschauMoeglich Then
                blnVorschauMöglich = False
                Exit For
            End If
        Next
        Return blnVorschauMöglich
    End Function

    ''' <summary>
    ''' Calls AusgabeGewählte synchronously through the delegate, passing True.
    ''' </summary>
    Private Sub VorschauDerGewählten(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim AusgabeFkt As DelAusgabeGewählte = New DelAusgabeGewählte(AddressOf AusgabeGewählte)
        AusgabeFkt.Invoke(True)
    End Sub

    ''' <summary>
    ''' Preview and print handle errors differently. A failed preview shows its message and the loop
    ''' continues, while a failed print ends the loop in the outer Catch. With three files selected
    ''' and the second failing, preview still shows the third but print does not. Files that cannot
    ''' be previewed or printed are skipped without a message.
    ''' </summary>
    Private Sub AusgabeGewählte(ByVal Vorschau As Boolean)
        Dim FI As clsFile
        Try
            For Each FI In DateiAnzeigeListView.SelectedItems
                If Vorschau Then
                    If FI.VorschauMoeglich Then
                        Try
                            FI.Vorschau()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Else
                    If FI.DruckenMoeglich Then
                        FI.Drucken()
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DruckenDerGewählten(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim AusgabeFkt As DelAusgabeGewählte = New DelAusgabeGewählte(AddressOf AusgabeGewählte)
        AusgabeFkt.Invoke(False)
    End Sub

    ''' <summary>
    ''' Unlike DruckenMöglich and VorschauMöglich, this starts as False for an empty selection.
    ''' </summary>
    Private Function BearbeitenMöglich() As Boolean
        Dim objI As clsFile
        Dim blnBearbeitenMöglich As Boolean = DateiAnzeigeListView.SelectedItems.Count > 0

        For Each objI In DateiAnzeigeListView.SelectedItems
            If Not objI.BearbeitenMoeglich Then
                blnBearbeitenMöglich = False
                Exit For
            End If
        Next
        Return blnBearbeitenMöglich
    End Function

    ''' <summary>
    ''' Rebuilds the whole menu on each right click and after each directory read, so the entries
    ''' match the current selection, clipboard and commands. Before the new menu replaces the old
    ''' one, the old menu's handlers for the four tags below are removed.
    ''' </summary>
    Private Sub SetContextMenu()
        'Context-Menü, damit gewählte Datei gedruckt oder bearbeitet werden kann oder das Bild eingefügt werden kann
        Dim objC As ContextMenu
        If ContextMenu IsNot Nothing Then
            objC = ContextMenu
            ' Every MenuItem of the current menu needs a Tag, because Tag.ToString is called on
            ' each one.
            For Each objI As MenuItem In objC.Items
                Select Case objI.Tag.ToString
                    Case "Vorschau"
                        RemoveHandler objI.Click, AddressOf VorschauDerGewählten
                    Case "Drucken"
                        RemoveHandler objI.Click, AddressOf DruckenDerGewählten
                    Case "BildEinfügen"
                        RemoveHandler objI.Click, AddressOf BildEinfügen
                    Case "Explorer"
                        RemoveHandler objI.Click, AddressOf PfadInExplorerÖffnen
                End Select
            Next
        End If
        ' Entries are added in this order: Vorschau, Drucken, the two send entries, Bild einfügen,
        ' and finally "Pfad in Explorer anzeigen", which is always added.
        objC = New ContextMenu
        Dim stcP As StackPanel, tbxx As TextBlock, Mtm As MenuItem

        If BearbeitenMöglich() Then
        End If

        If VorschauMöglich() Then
            Mtm = New MenuItem
            Mtm.Icon = GetIcon("PrintPreview16.png")
            Mtm.Tag = "Vorschau"
            stcP = New StackPanel
            tbxx = New TextBlock
            tbxx.Text = "Vorschau"
            tbxx.Margin = New Thickness(3, 0, 0, 0)
            stcP.Orientation = Orientation.Horizontal

            stcP.Children.Add(tbxx)
            Mtm.Header = stcP
            objC.Items.Add(Mtm)
            AddHandler Mtm.Click, AddressOf VorschauDerGewählten
        End If

        If DruckenMöglich() Then
            Mtm = New MenuItem
            Mtm.Icon = GetIcon("Print16.png")
            Mtm.Tag = "Drucken"
            stcP = New StackPanel
            tbxx = New TextBlock
            tbxx.Text = "Drucken"
            tbxx.Margin = New Thickness(3, 0, 0, 0)
            stcP.Orientation = Orientation.Horizontal

            stcP.Children.Add(tbxx)
            Mtm.Header = stcP
            objC.Items.Add(Mtm)
            AddHandler Mtm.Click, AddressOf DruckenDerGewählten
        End If

        ' Shown only when the command is set and App.Globals.DigitaleProjektmappeAktiv is True.
        ' Two further App.Globals flags choose the icon and text. When both or neither are set,
        ' the generic text and the Datenaustausch icon are used.
        If EvrovanSendenAnDigitaleProjektmappeCommand IsNot Nothing AndAlso App.Globals.DigitaleProjektmappeAktiv Then
            Mtm = New MenuItem
            Mtm.Tag = "DPM"
            Dim SendenBannerText As TextBlock = New TextBlock
            SendenBannerText.Text = "Senden an digitale Projektmappe"
            If App.Globals.CraftnoteAktiv AndAlso App.Globals.MemoMeisterAktiv Then
                Mtm.Icon = GetIcon("Datenaustausch-16.png")
            ElseIf App.Globals.MemoMeisterAktiv Then
                Mtm.Icon = GetIcon("MemoMeister16.png")
                SendenBannerText.Text = "Senden an MemoMeister"
            ElseIf App.Globals.CraftnoteAktiv Then
                Mtm.Icon = GetIcon("Craftnote32.png")
                SendenBannerText.Text = "Senden an Craftnote"
            Else
                Mtm.Icon = GetIcon("Datenaustausch-16.png")
            End If
            stcP = New StackPanel
            SendenBannerText.Margin = New Thickness(3, 0, 0, 0)
            stcP.Orientation = Orientation.Horizontal
            stcP.Children.Add(SendenBannerText)
            Mtm.Header = stcP
            objC.Items.Add(Mtm)
            AddHandler Mtm.Click, AddressOf SendenAnDigitaleProjektmappe
        End If

        If EvrovanSendenAnAufmassAppCommand IsNot Nothing Then
            Mtm = New MenuItem
            Mtm.Tag = "AAPP"
            Mtm.Icon = GetIcon("AufmassApp16.ico", "ProgSymbole")
            stcP = New StackPanel
            tbxx = New TextBlock
            tbxx.Text = "Senden an Aufmaß App"
            tbxx.Margin = New Thickness(3, 0, 0, 0)
            stcP.Orientation = Orientation.Horizontal
            stcP.Children.Add(tbxx)
            Mtm.Header = stcP
            objC.Items.Add(Mtm)
            AddHandler Mtm.Click, AddressOf SendenAnAufmassApp
        End If

        ' The clipboard is checked only while the menu is built, so an image copied later appears
        ' in the menu only after the next right click.
        If Clipboard.ContainsImage Then

            Mtm = New MenuItem
            Mtm.Icon = GetPlusIcon()
            Mtm.Tag = "BildEinfügen"
            stcP = New StackPanel
            tbxx = New TextBlock
            tbxx.Text = "Bild einfügen"
            tbxx.Margin = New Thickness(3, 0, 0, 0)
            stcP.Orientation = Orientation.Horizontal
            stcP.Children.Add(tbxx)
            Mtm.Header = stcP
            objC.Items.Add(Mtm)
            AddHandler Mtm.Click, AddressOf BildEinfügen
        End If


        Mtm = New MenuItem
        Mtm.Tag = "Explorer"
        tbxx = New TextBlock
        tbxx.Text = "Pfad in Explorer anzeigen"
        tbxx.Margin = New Thickness(3, 0, 0, 0)
        Mtm.Header = tbxx
        objC.Items.Add(Mtm)
        AddHandler Mtm.Click, AddressOf PfadInExplorerÖffnen

        ' The grid receives the menu only if it is visible at this moment. Otherwise it keeps the
        ' menu it already had.
        ContextMenu = objC
        If DateiAnzeigeDataGrid.Visibility = Windows.Visibility.Visible Then
            DateiAnzeigeDataGrid.ContextMenu = objC
        End If
    End Sub

    ''' <summary>
    ''' Toggles the transfer flag of the selection through the DataContext. In grid view it then
    ''' calls PropertyChanged("Uebertragen") on each selected file. The ListView path makes no such
    ''' call.
    ''' </summary>
    Private Sub SendenAnZUGFeRDDateiliste(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim objZFI As IZUGFeRD_DateianhangVerarbeitung = TryCast(DataContext, IZUGFeRD_DateianhangVerarbeitung)
        If objZFI IsNot Nothing Then
            If DateiAnzeigeDataGrid.Visibility = Visibility.Visible Then
                objZFI.ToggleZUGFeRD_Uebtragung(DateiAnzeigeDataGrid.EvrovanSelectedItemsList)
                For Each objF As clsFile In DateiAnzeigeDataGrid.EvrovanSelectedItemsList
                    objF.PropertyChanged("Uebertragen")
                Next
            Else
                objZFI.ToggleZUGFeRD_Uebtragung(DateiAnzeigeListView.SelectedItems)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The visible view decides the source: the grid's EvrovanSelectedItemsList or the ListView's
    ''' SelectedItems. This handler is reached only through the menu entry, which exists only while
    ''' the command is not Nothing.
    ''' </summary>
    Private Sub SendenAnDigitaleProjektmappe(ByVal sender As Object, ByVal e As RoutedEventArgs)
        If DateiAnzeigeDataGrid.Visibility = Visibility.Visible Then
            EvrovanSendenAnDigitaleProjektmappeCommand.Execute(DateiAnzeigeDataGrid.EvrovanSelectedItemsList)
        Else
            EvrovanSendenAnDigitaleProjektmappeCommand.Execute(DateiAnzeigeListView.SelectedItems)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same selection rule as the Projektmappe command, for the Aufmaß command.
    ''' </summary>
    Private Sub SendenAnAufmassApp(ByVal sender As Object, ByVal e As RoutedEventArgs)
        If DateiAnzeigeDataGrid.Visibility = Visibility.Visible Then
            EvrovanSendenAnAufmassAppCommand.Execute(DateiAnzeigeDataGrid.EvrovanSelectedItemsList)
        Else
            EvrovanSendenAnAufmassAppCommand.Execute(DateiAnzeigeListView.SelectedItems)
        End If
    End Sub

    ''' <summary>
    ''' Asks for a file name until the input names a file that does not exist yet. Empty input or
    ''' Cancel (InputBox returns "") also ends the loop and returns DisplayDirectory itself. The
    ''' input is appended to DisplayDirectory exactly as typed.
    ''' </summary>
    Private Function CreateDestFilename() As String
        Dim strDestFilename As String
        Dim blnA As Boolean
        Do
            strDestFilename = DisplayDirectory & InputBox("Datei Speichern unter '" & DisplayDirectory & "':")
            blnA = strDestFilename = DisplayDirectory OrElse Not FileIO.FileSystem.FileExists(strDestFilename)
        Loop While Not blnA
        Return strDestFilename
    End Function

    ''' <summary>
    ''' Returns Nothing when the clipboard holds no bitmap. Passing True as autoConvert lets other
    ''' bitmap formats on the clipboard be converted.
    ''' </summary>
    Private Function ZwischenablageBitmapSource() As System.Windows.Media.Imaging.BitmapSource
        Dim data As IDataObject = Clipboard.GetDataObject()
        Dim bmap As BitmapSource = Nothing

        If data IsNot Nothing AndAlso data.GetDataPresent(DataFormats.Bitmap) Then
            bmap = DirectCast(data.GetData(DataFormats.Bitmap, True), BitmapSource)
        End If
        Return bmap
    End Function

    ''' <summary>
    ''' Saves the clipboard image as a PNG under a name from CreateDestFilename. FileMode.Create
    ''' would replace an existing file, but CreateDestFilename only returns names not yet present.
    ''' When the watcher is running, its Created event adds the new file to the list.
    ''' </summary>
    Private Sub BildEinfügen(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim objX As BitmapSource
        objX = ZwischenablageBitmapSource()
        If objX IsNot Nothing Then
            Dim strFilename As String
            If objX IsNot Nothing Then
                strFilename = CreateDestFilename()
                Using FS As IO.FileStream = New IO.FileStream(strFilename, IO.FileMode.Create)
                    Dim PngEnc As PngBitmapEncoder = New PngBitmapEncoder()
                    PngEnc.Frames.Add(BitmapFrame.Create(objX))
                    PngEnc.Save(FS)
                    FS.Close()
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Relies on shell execution: starting a folder path opens it in the Windows file browser.
    ''' </summary>
    Private Sub PfadInExplorerÖffnen(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim psi As New ProcessStartInfo
        psi.FileName = DisplayDirectory
        psi.WindowStyle = ProcessWindowStyle.Normal
        Process.Start(psi)
    End Sub

    ''' <summary>
    ''' Reacts only to a left double click. sender is read late-bound, and its DataContext must be
    ''' the clsFile of the clicked image, which is then opened with its associated program.
    ''' </summary>
    Private Sub Image_MouseDown(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        If e.ChangedButton = MouseButton.Left AndAlso e.ClickCount >= 2 Then
            Dim itm As clsFile = CType(sender.DataContext, clsFile)
            Process.Start(itm.FullFilename)
        End If
    End Sub

    ''' <summary>
    ''' Each StartFileSystemWatcher call replaces this with a new watcher.
    ''' </summary>
    Dim objW As FileSystemWatcher
    ''' <summary>
    ''' Watches DisplayDirectory itself. Subfolders are not watched because IncludeSubdirectories
    ''' keeps its default of False. Any of the four events triggers a complete re-read.
    ''' </summary>
    Private Sub StartFileSystemWatcher()
        objW = New FileSystemWatcher(DisplayDirectory)
        AddHandler objW.Created, AddressOf HandleFileSystemWatcherEvents
        AddHandler objW.Deleted, AddressOf HandleFileSystemWatcherEvents
        AddHandler objW.Changed, AddressOf HandleFileSystemWatcherEvents
        AddHandler objW.Renamed, AddressOf HandleFileSystemWatcherEvents

        objW.EnableRaisingEvents = True
    End Sub

    Private Sub ReadDirectory()
        ReadDirectory(DisplayDirectory, Me)
    End Sub
    ''' <summary>
    ''' Watcher events arrive on worker threads while the list is bound to UI controls, so the
    ''' re-read is queued on the Dispatcher at Background priority. Several events from one file
    ''' operation each queue their own complete re-read.
    ''' </summary>
    Private Sub HandleFileSystemWatcherEvents(ByVal sender As Object, ByVal e As FileSystemEventArgs)
        Dispatcher.BeginInvoke(System.Windows.Threading.DispatcherPriority.Background, New ThreadStart(Sub() ReadDirectory()))
    End Sub

    ''' <summary>
    ''' Set only in DataContextChanged. It is True when the DataContext implements
    ''' IZUGFeRD_DateianhangVerarbeitung and reports ZUGFeRD_Uebertragung_Moeglich. It decides the
    ''' "_ZUG" key suffix and whether SetZUGFeRD_AnhangAnzeige shows its panel.
    ''' </summary>
    Private blnZUGFeRD_DateianhangMöglich As Boolean = False
    Protected Function ZUGFeRD_DateianhangMöglich() As Boolean
        Return blnZUGFeRD_DateianhangMöglich
    End Function

    ''' <summary>
    ''' Both interfaces are cached from the DataContext in DataContextChanged. A non-Nothing
    ''' objListeDateiVerarb enables the attachment panel in SetDateianhangAnzeige.
    ''' </summary>
    Dim objZFI As IZUGFeRD_DateianhangVerarbeitung
    Dim objListeDateiVerarb As IListeDateianhang_Verarbeitung
    Dim blnEvrovanHideColumnsGesetzt As Boolean

    ''' <summary>
    ''' Each new DataContext collapses both side panels until a selection shows them again. The flag
    ''' must be set before the registry keys are recomputed, because evrovanRegistryKey and
    ''' SetControlRegKeys read it.
    ''' </summary>
    Private Sub ctlDirectoryViewer_DataContextChanged(sender As Object, e As System.Windows.DependencyPropertyChangedEventArgs) Handles Me.DataContextChanged
        If e.NewValue IsNot Nothing Then
            objZFI = TryCast(e.NewValue, IZUGFeRD_DateianhangVerarbeitung)
            objListeDateiVerarb = TryCast(e.NewValue, IListeDateianhang_Verarbeitung)
            If Not ZUGFeRD_DateianhangDaten.Visibility = Windows.Visibility.Collapsed Then
                ZUGFeRD_DateianhangDaten.Visibility = Windows.Visibility.Collapsed
            End If
            If Not DateianhangDaten.Visibility = Windows.Visibility.Collapsed Then
                DateianhangDaten.Visibility = Windows.Visibility.Collapsed
            End If
            If objZFI Is Nothing OrElse Not objZFI.ZUGFeRD_Uebertragung_Moeglich Then
                blnZUGFeRD_DateianhangMöglich = False
                Try
                    ' The column is hidden by adding its header text to the grid's hide list.
                    ' blnEvrovanHideColumnsGesetzt records that this control added the entry, so
                    ' that later only this control's own entry is removed.
                    If DateiAnzeigeDataGrid.EvrovanHideColumns Is Nothing Then
                        DateiAnzeigeDataGrid.EvrovanHideColumns = New String() {cZUGFeRD_Übertragung}
                        blnEvrovanHideColumnsGesetzt = True
                    Else
                        If Not DateiAnzeigeDataGrid.EvrovanHideColumns.Contains(cZUGFeRD_Übertragung) Then
                            DateiAnzeigeDataGrid.EvrovanHideColumns = DateiAnzeigeDataGrid.EvrovanHideColumns.Concat(New String() {cZUGFeRD_Übertragung}).ToArray
                            blnEvrovanHideColumnsGesetzt = True
                        End If
                    End If
                Catch ex As Exception

                End Try

                ' The getter now returns the key without "_ZUG", so the non-ZUGFeRD view index and
                ' grid keys are loaded.
                If evrovanRegistryKey <> "" Then
                    AnsichtAuswahl.SelectedIndex = CInt(RegistryDouble.GetSetting(evrovanRegistrySection, evrovanRegistryKey, 0))
                    SetControlRegKeys(CStr(GetValue(evrovanRegistryKeyProperty)))
                End If
            Else
                blnZUGFeRD_DateianhangMöglich = True
                ' Only an entry this control added is removed. For example, {"Name", "ZUGFeRD
                ' Übertragung"} becomes {"Name"}, and a one-entry list becomes Nothing.
                If blnEvrovanHideColumnsGesetzt Then
                    If DateiAnzeigeDataGrid.EvrovanHideColumns.Length = 1 Then
                        DateiAnzeigeDataGrid.EvrovanHideColumns = Nothing
                    ElseIf DateiAnzeigeDataGrid.EvrovanHideColumns.Length > 1 Then
                        DateiAnzeigeDataGrid.EvrovanHideColumns = (From s As String In DateiAnzeigeDataGrid.EvrovanHideColumns Where s <> cZUGFeRD_Übertragung
                                                               Select s).ToArray
                    End If
                    blnEvrovanHideColumnsGesetzt = False
                End If
                Try
                    ' The raw dependency property value is passed, so the grid key becomes the key
                    ' followed by "_Grid_ZUG".
                    SetControlRegKeys(CStr(GetValue(evrovanRegistryKeyProperty)))
                Catch ex As Exception

                End Try
            End If
            ' Reloads the view index under the key that fits the new mode.
            If evrovanRegistryKey <> "" Then
                AnsichtAuswahl.SelectedIndex = RegistryInt.GetSetting(evrovanRegistrySection, evrovanRegistryKey, 0)
            End If
        Else
            ' Without a DataContext the column is hidden only when the hide list is still empty.
            ' An existing list is left as it is.
            blnZUGFeRD_DateianhangMöglich = False
            If Not ZUGFeRD_DateianhangDaten.Visibility = Windows.Visibility.Collapsed Then
                ZUGFeRD_DateianhangDaten.Visibility = Windows.Visibility.Collapsed
            End If
            Try
                If DateiAnzeigeDataGrid.EvrovanHideColumns Is Nothing Then
                    DateiAnzeigeDataGrid.EvrovanHideColumns = New String() {cZUGFeRD_Übertragung}
                    blnEvrovanHideColumnsGesetzt = True
                End If
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' sender is read late-bound, and its DataContext must be the clsFile of the double-clicked
    ''' row, which is opened with its associated program.
    ''' </summary>
    Private Sub DateiAnzeigeDataGrid_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        Dim objI As clsFile

        objI = CType(sender.DataContext, clsFile)
        Process.Start(objI.FullFilename)
    End Sub

    ''' <summary>
    ''' The ZUGFeRD panel is updated before the attachment panel. An exception in the first skips
    ''' the second, which then keeps its previous state.
    ''' </summary>
    Private Sub DateiAnzeigeDataGrid_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs)
        Try
            Dim DateiAnzeige As DataGrid = TryCast(sender, DataGrid)
            Dim objF As clsFile = CType(DateiAnzeige.SelectedItem, clsFile)
            SetZUGFeRD_AnhangAnzeige(objF)
            SetDateianhangAnzeige(objF)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub DateiAnzeigeListView_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs)
        Try
            Dim DateiAnzeige As ListView = TryCast(sender, ListView)
            Dim objF As clsFile = CType(DateiAnzeige.SelectedItem, clsFile)
            SetZUGFeRD_AnhangAnzeige(objF)
            SetDateianhangAnzeige(objF)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Always sets evrovanAktuelleDatei. The ZUGFeRD panel is shown only for files marked for
    ''' ZUGFeRD transfer; for folders it is hidden and loses its DataContext. Callers catch
    ''' exceptions, which includes an empty selection.
    ''' </summary>
    Public Sub SetZUGFeRD_AnhangAnzeige(ByVal objItem As clsFile)
        evrovanAktuelleDatei = UtilString.NZ(objItem.FullFilename)
        If ZUGFeRD_DateianhangMöglich() Then
            If objItem.IsDirectory Then
                If ZUGFeRD_DateianhangDaten.Visibility = Windows.Visibility.Visible Then
                    ZUGFeRD_DateianhangDaten.Visibility = Windows.Visibility.Collapsed
                End If
                ZUGFeRD_DateianhangDaten.DataContext = Nothing
            Else
                ' These nested checks reduce to one rule: visible when ZUGFeRD_Uebertragung is
                ' True and collapsed otherwise. The DataContext is set in both cases.
                If ZUGFeRD_DateianhangDaten.Visibility = Windows.Visibility.Collapsed Then
                    If objItem.ZUGFeRD_Uebertragung Then
                        ZUGFeRD_DateianhangDaten.Visibility = Windows.Visibility.Visible
                    End If
                Else
                    If Not objItem.ZUGFeRD_Uebertragung Then
                        If ZUGFeRD_DateianhangDaten.Visibility = Windows.Visibility.Visible Then
                            ZUGFeRD_DateianhangDaten.Visibility = Windows.Visibility.Collapsed
                        End If
                    Else
                        If ZUGFeRD_DateianhangDaten.Visibility = Windows.Visibility.Collapsed Then
                            ZUGFeRD_DateianhangDaten.Visibility = Windows.Visibility.Visible
                        End If
                    End If
                End If
                ZUGFeRD_DateianhangDaten.DataContext = objItem
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the attachment panel for any file, whatever its flags, and hides and clears it for
    ''' folders. Without an IListeDateianhang_Verarbeitung DataContext, nothing changes.
    ''' </summary>
    Public Sub SetDateianhangAnzeige(ByVal objItem As clsFile)
        If objListeDateiVerarb IsNot Nothing Then
            If objItem.IsDirectory Then
                If DateianhangDaten.Visibility = Windows.Visibility.Visible Then
                    DateianhangDaten.Visibility = Windows.Visibility.Collapsed
                End If
                DateianhangDaten.DataContext = Nothing
            Else
                If DateianhangDaten.Visibility = Windows.Visibility.Collapsed Then
                    DateianhangDaten.Visibility = Windows.Visibility.Visible
                End If
                DateianhangDaten.DataContext = objItem
            End If
        End If
    End Sub


    ''' <summary>
    ''' Only Tab or Enter commits the text, and blank input resets the pattern to "*.*". Typing
    ''' "*.pdf" and pressing Enter re-reads the folder with only PDF files plus all subfolders.
    ''' Entering the current pattern again triggers nothing, because the property value does not
    ''' change.
    ''' </summary>
    Private Sub tbxsearchPattern_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        If e.Key = Key.Tab OrElse e.Key = Key.Enter Then
            Dim strText As String = tbxsearchPattern.Text
            If UtilString.IsStringLeer(strText) Then
                EvrovanSeachPattern = "*.*"
            Else
                EvrovanSeachPattern = strText
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid shares the ListView's drag and drop handling.
    ''' </summary>
    Private Sub DateiAnzeigeDataGrid_DragOver(sender As Object, e As System.Windows.DragEventArgs) Handles DateiAnzeigeDataGrid.DragOver
        DateiAnzeigeListView_DragOver(sender, e)
    End Sub

    Private Sub DateiAnzeigeDataGrid_Drop(sender As Object, e As System.Windows.DragEventArgs) Handles DateiAnzeigeDataGrid.Drop
        DateiAnzeigeListView_Drop(sender, e)
    End Sub

    ''' <summary>
    ''' A right click on either view rebuilds the menu before it opens.
    ''' </summary>
    Private Sub DateiAnzeigeDataGrid_MouseRightButtonDown(sender As Object, e As System.Windows.Input.MouseButtonEventArgs) Handles DateiAnzeigeDataGrid.MouseRightButtonDown
        SetContextMenu()
    End Sub

    ''' <summary>
    ''' Implicitly hides the inherited LayoutTransform. The transform is applied to the content of
    ''' DateiAnzeige, read late-bound, and not to this control itself.
    ''' </summary>
    Public Property LayoutTransform() As System.Windows.Media.Transform
        Get
            Return DateiAnzeige.Content.LayoutTransform
        End Get
        Set(ByVal value As System.Windows.Media.Transform)
            DateiAnzeige.Content.LayoutTransform = value
        End Set
    End Property
End Class
