' Window positions are handled in three stages: setting EvrovanWindowSaveName loads the stored
' position at once, Loaded loads it again and then restores the window state, and Closing writes
' it back through VisualTools. With the multi-window option each window gets a DisplayIndex, the
' lowest free slot among open windows of the same class whose DataContext has the same type,
' appended to the stored name so parallel windows keep separate entries.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Media.Animation
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports System.Windows.Markup
Imports Quatero.Basis.WPFC
Imports Quatero.Basis.DataSets.SyDSC

''' <summary>
''' Base window for the application. It restores and saves position and size under
''' EvrovanWindowSaveName, applies the user's font and colour options on Loaded, and opens
''' context help on F1 when EvrovanWindowHelpAktiv is set.
''' </summary>
Public Class EvrovanWindow
    Inherits Window

    Public Property EvrovanWindowSaveOption As VisualTools.WPFWindowSaveOption
    Public Property EvrovanWindowHelpAktiv As Boolean = False
    Public Property EvrovanWindowIconAktiv As Boolean = True

    ''' <summary>
    ''' Computed on first read and then cached. With alike windows in slots 1 and 3 plus this one,
    ''' i=0 sees 1 (not above 1), i=1 sees 3 &gt; 2, so this window gets 2; with no gap it gets the
    ''' list count, and with no DataContext the list is empty and the slot is 0.
    ''' </summary>
    Public ReadOnly Property DisplayIndex As Integer
        Get
            If intDisplayIndex = -1 Then
                Dim GleicheWindows As Collection(Of EvrovanWindow) = GetGleicheWindows()
                Dim SytemWindow As EvrovanWindow
                For i As Integer = 0 To GleicheWindows.Count - 1
                    SytemWindow = GleicheWindows(i)
                    If Not SytemWindow.Equals(Me) AndAlso i + 1 < SytemWindow.DisplayIndex Then
                        intDisplayIndex = i + 1
                        Return intDisplayIndex
                    End If
                Next
                intDisplayIndex = GleicheWindows.Count
            End If
            Return intDisplayIndex
        End Get
    End Property


    ''' <summary>
    ''' The callback runs only when the value actually changes from the default "", so setting a
    ''' name, for instance from XAML, loads the stored position at once.
    ''' </summary>
    Public Shared ReadOnly EvrovanWindowSaveNameProperty As DependencyProperty = _
        DependencyProperty.Register("EvrovanWindowSaveName", _
        GetType(String), GetType(EvrovanWindow), _
        New PropertyMetadata("", New PropertyChangedCallback(AddressOf EvrovanWindowSaveNamePropertyChanged)))

    Public Shared ReadOnly EvrovanWindowHelpKontextProperty As DependencyProperty =
         DependencyProperty.Register("EvrovanWindowHelpKontext",
         GetType(EvrovanHilfeKontextIDs), GetType(EvrovanWindow),
         New PropertyMetadata(EvrovanHilfeKontextIDs.Start))


    Public Shared ReadOnly EvrovanWindowLoadBackgroundProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanWindowLoadBackground",
      GetType(Boolean), GetType(EvrovanWindow),
      New PropertyMetadata(True))


    Public Property EvrovanWindowSaveName As String
        Get
            Return DirectCast(GetValue(EvrovanWindowSaveNameProperty), String)
        End Get
        Set(ByVal value As String)
            Call SetValue(EvrovanWindowSaveNameProperty, value)
        End Set
    End Property

    Public Property EvrovanWindowHelpKontext As EvrovanHilfeKontextIDs
        Get
            Return DirectCast(GetValue(EvrovanWindowHelpKontextProperty), EvrovanHilfeKontextIDs)
        End Get
        Set(ByVal value As EvrovanHilfeKontextIDs)
            Call SetValue(EvrovanWindowHelpKontextProperty, value)
        End Set
    End Property

    Public Property EvrovanWindowLoadBackground As Boolean
        Get
            Return DirectCast(GetValue(EvrovanWindowLoadBackgroundProperty), Boolean)
        End Get
        Set(value As Boolean)
            Call SetValue(EvrovanWindowLoadBackgroundProperty, value)
        End Set
    End Property


    Private Shared Sub EvrovanWindowSaveNamePropertyChanged(source As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim Window = TryCast(source, EvrovanWindow)
        If Window IsNot Nothing Then
            LoadWindowPos(Window)
        End If
    End Sub


    Private Sub EvrovanWindow_Loaded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Loaded

        Dim EvrovanSchrift As New EvrovanSchriftoptionen
        Dim Schriftoptionen = EvrovanSchrift


        Dim EvrovanFarb As New EvrovanFarboptionen
        Dim FarbenOptionen = EvrovanFarb

        LoadWindowPos(Me)

        If EvrovanWindowLoadBackground = True Then
            ' Start (0.5,0) and end (0.5,1) are relative coordinates, giving a vertical gradient
            ' from FarbeVon at the top to FarbeBis at the bottom.
            Background = New System.Windows.Media.LinearGradientBrush(FarbenOptionen.FarbeVon, FarbenOptionen.FarbeBis, New Point(0.5, 0F), New Point(0.5, 1F))
        End If
        FontFamily = New System.Windows.Media.FontFamily(Schriftoptionen.Schriftart)
        FontSize = Schriftoptionen.Schriftgroesse
        FontWeight = Schriftoptionen.Schriftweight


        ' State is restored only for a non-empty name and an option of
        ' SaveWindowPositionAndWindowSizeMulti, SaveWindowPosition or enum value 0; the Multi
        ' option reads under name plus DisplayIndex, so name Adresse in slot 2 uses Adresse2.
        If IsStringLeer(EvrovanWindowSaveName) = False AndAlso
            (Not (EvrovanWindowSaveOption <> VisualTools.WPFWindowSaveOption.SaveWindowPositionAndWindowSizeMulti AndAlso
             EvrovanWindowSaveOption <> 0) OrElse
             EvrovanWindowSaveOption = VisualTools.WPFWindowSaveOption.SaveWindowPosition) Then


            If EvrovanWindowSaveOption = VisualTools.WPFWindowSaveOption.SaveWindowPositionAndWindowSizeMulti Then
                VisualTools.LoadWindowState(Me, RegistrySection.Fenster, EvrovanWindowSaveName & DisplayIndex)
            Else
                VisualTools.LoadWindowState(Me, RegistrySection.Fenster, EvrovanWindowSaveName)
            End If
        End If

        ' With EvrovanWindowIconAktiv False the window keeps whatever Icon it already has.
        If EvrovanWindowIconAktiv = True Then
            Dim i As New EvrovanImageList

            If App.Softwarehaus = Datentypen.BaseSoftwarehausOption.QuaveTix Then
                Icon = i.Allg_LiBraS48
            Else
                Icon = i.Allg_EvrovanLogo32
            End If
        End If

    End Sub

    Private Sub EvrovanWindow_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Saving needs only a non-empty name and an option other than SaveNone; the base name and
        ' the option are passed unchanged to VisualTools.SaveWindowPos.
        If IsStringLeer(EvrovanWindowSaveName) = False Then
            If EvrovanWindowSaveOption <> VisualTools.WPFWindowSaveOption.SaveNone Then
                VisualTools.SaveWindowPos(Me, RegistrySection.Fenster, EvrovanWindowSaveName, EvrovanWindowSaveOption)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared so the property-changed callback can use it; the Multi option reads under name plus
    ''' DisplayIndex and passes SaveWindowPositionAndWindowSize.
    ''' </summary>
    Private Shared Sub LoadWindowPos(ByVal Window As EvrovanWindow)
        If IsStringLeer(Window.EvrovanWindowSaveName) = False Then
            If Window.EvrovanWindowSaveOption <> VisualTools.WPFWindowSaveOption.SaveNone Then

                If Window.EvrovanWindowSaveOption = VisualTools.WPFWindowSaveOption.SaveWindowPositionAndWindowSizeMulti Then
                    VisualTools.LoadWindowPos(Window, RegistrySection.Fenster, Window.EvrovanWindowSaveName & Window.DisplayIndex, VisualTools.WPFWindowSaveOption.SaveWindowPositionAndWindowSize)
                Else
                    VisualTools.LoadWindowPos(Window, RegistrySection.Fenster, Window.EvrovanWindowSaveName, Window.EvrovanWindowSaveOption)
                End If
            End If
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Input.KeyEventArgs)
        If e.Key = System.Windows.Input.Key.F1 Then
            ' F1 opens help only when EvrovanWindowHelpAktiv is True; the base handler still runs
            ' for every key.
            If EvrovanWindowHelpAktiv = True Then
                OpenHelp()
            End If
        End If
        MyBase.OnKeyDown(e)
    End Sub


    Public Sub OpenHelp()


        ' CType on an enum yields its numeric value as text, the form HelpNavigator.TopicId
        ' expects.
        Dim Kontext As String = CType(EvrovanWindowHelpKontext, String)
        Dim HelpPath As String = App.ProgPfad.AnwendungsPfad
        ' The path is lowercased and every "\dlls" removed, so the help file is looked for one
        ' level above a DLL folder, e.g. c:\prog\dlls becomes c:\prog.
        If HelpPath.ToLower.Contains("\dlls") = True Then HelpPath = HelpPath.ToLower.Replace("\dlls", "")
        HelpPath = BackslashAnhängen(HelpPath)


        System.Windows.Forms.Help.ShowHelp(Nothing, HelpPath & "Quatero.chm", System.Windows.Forms.HelpNavigator.TopicId, Kontext)

    End Sub

    ''' <summary>
    ''' -1 means DisplayIndex has not been computed; once set it is not reset, so a window keeps its
    ''' slot while open.
    ''' </summary>
    Private intDisplayIndex As Integer = -1

    ''' <summary>
    ''' Windows count as alike only when the runtime type matches exactly and both have a
    ''' non-Nothing DataContext of the same type; without Application.Current the list stays empty.
    ''' </summary>
    Public Function GetGleicheWindows() As Collection(Of EvrovanWindow)
        Dim SytemWindow As EvrovanWindow
        Dim Windows As New Collection(Of EvrovanWindow)

        If Application.Current IsNot Nothing Then
            For Each ChildObject As Object In Application.Current.Windows
                SytemWindow = TryCast(ChildObject, EvrovanWindow)
                If SytemWindow IsNot Nothing Then
                    If SytemWindow.GetType = Me.GetType AndAlso _
                        SytemWindow.DataContext IsNot Nothing AndAlso
                        Me.DataContext IsNot Nothing AndAlso
                        SytemWindow.DataContext.GetType = Me.DataContext.GetType Then
                        Windows.Add(SytemWindow)
                    End If
                End If
            Next
        End If
        Return Windows
    End Function

End Class
