' A WPF user control that displays one Geometry held in its Source dependency property. Source
' starts as a shared path parsed from markup. Setting SourceKey swaps Source for a PathGeometry
' looked up by that key. The lookup runs when the control loads and each time SourceKey is
' assigned through its property setter. When the key cannot be resolved to a PathGeometry, Source
' is cleared.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media

Public Class EvrovanSVGViewer

#Region " Vars "

    ''' <summary>
    ''' The markup is parsed once per process. The Replace runs on the string before parsing.
    ''' </summary>
    Private Shared DefaultSVG As Geometry = Geometry.Parse("M19.43 12.98c.04-.32.07-.64.07-.98 0-.34-.03-.66-.07-.98l2.11-1.65c.19-.15.24-.42.12-.64l-2-3.46c-.09-.16-.26-.25-.44-.25-.06 0-.12.01-.17.03l-2.49 1c-.52-.4-1.08-.73-1.69-.98l-.38-2.65C14.46 2.18 14.25 2 14 2h-4c-.25 0-.46.18-.49.42l-.38 2.65c-.61.25-1.17.59-1.69.98l-2.49-1c-.06-.02-.12-.03-.18-.03-.17 0-.34.09-.43.25l-2 3.46c-.13.22-.07.49.12.64l2.11 1.65c-.04.32-.07.65-.07.98 0 .33.03.66.07.98l-2.11 1.65c-.19.15-.24.42-.12.64l2 3.46c.09.16.26.25.44.25.06 0 .12-.01.17-.03l2.49-1c.52.4 1.08.73 1.69.98l.38 2.65c.03.24.24.42.49.42h4c.25 0 .46-.18.49-.42l.38-2.65c.61-.25 1.17-.59 1.69-.98l2.49 1c.06.02.12.03.18.03.17 0 .34-.09.43-.25l2-3.46c.12-.22.07-.49-.12-.64l-2.11-1.65zm-1.98-1.71c.04.31.05.52.05.73 0 .21-.02.43-.05.73l-.14 1.13.89.7 1.08.84-.7 1.21-1.27-.51-1.04-.42-.9.68c-.43.32-.84.56-1.25.73l-1.06.43-.16 1.13-.2 1.35h-1.4l-.19-1.35-.16-1.13-1.06-.43c-.43-.18-.83-.41-1.23-.71l-.91-.7-1.06.43-1.27.51-.7-1.21 1.08-.84.89-.7-.14-1.13c-.03-.31-.05-.54-.05-.74s.02-.43.05-.73l.14-1.13-.89-.7-1.08-.84.7-1.21 1.27.51 1.04.42.9-.68c.43-.32.84-.56 1.25-.73l1.06-.43.16-1.13.2-1.35h1.39l.19 1.35.16 1.13 1.06.43c.43.18.83.41 1.23.71l.91.7 1.06-.43 1.27-.51.7 1.21-1.07.85-.89.7.14 1.13zM12 8c-2.21 0-4 1.790-4 4s1.79 4 4 4 4-1.79 4-4-1.79-4-4-4zm0 6c-1.1 0-2-.9-2-2s.9-2 2-2 2 .9 2 2-.9 2-2 2z".Replace("1.790-4", "1.79-4"))

#End Region

#Region " DependencyPoperties "

    ''' <summary>
    ''' DefaultSVG is the metadata default, so every instance whose Source is never set shows the
    ''' same Geometry object.
    ''' </summary>
    Public Shared ReadOnly SourceProperty As DependencyProperty = DependencyProperty.Register("Source", GetType(Geometry), GetType(EvrovanSVGViewer), New PropertyMetadata(DefaultSVG))
    ''' <summary>
    ''' A null default means no key lookup happens until a key is assigned.
    ''' </summary>
    Public Shared ReadOnly SourceKeyProperty As DependencyProperty = DependencyProperty.Register("SourceKey", GetType(String), GetType(EvrovanSVGViewer), New PropertyMetadata(Nothing))

#End Region

#Region " CTor "

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region " Source By Key Loader "

    ''' <summary>
    ''' XAML and bindings set SourceKey through the dependency property without calling the CLR
    ''' setter. This handler ensures those keys are still resolved once the control is loaded.
    ''' </summary>
    Private Sub EvrovanSVGViewer_Loaded(sender As Object, e As Windows.RoutedEventArgs) Handles Me.Loaded
        LoadSourceByKey()
    End Sub

    Private Sub LoadSourceByKey()
        If Me.SourceKey IsNot Nothing Then
            Dim resFrmRes As Object = Nothing
            ' In the designer, the MaterialIcons dictionary is consulted first. At run time only
            ' application resources are searched.
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then
                Dim svgs As New MaterialIcons
                If svgs.Contains(Me.SourceKey) Then
                    resFrmRes = svgs.Item(Me.SourceKey)
                End If
            End If
            If resFrmRes Is Nothing Then
                If System.Windows.Application.Current.Resources.Contains(Me.SourceKey) Then
                    resFrmRes = System.Windows.Application.Current.Resources.Item(Me.SourceKey)
                End If
            End If
            ' The type test is an exact match, so subclasses or other Geometry kinds are rejected.
            ' In that case Source becomes Nothing rather than keeping the default.
            If resFrmRes IsNot Nothing AndAlso resFrmRes.GetType Is GetType(PathGeometry) Then
                Me.SetValue(EvrovanSVGViewer.SourceProperty, CType(resFrmRes, PathGeometry))
            Else
                MyBase.SetValue(EvrovanSVGViewer.SourceProperty, Nothing)
            End If
        End If
    End Sub

#End Region

#Region " Properties "

    Public Property Source As Geometry
        Get
            Return MyBase.GetValue(EvrovanSVGViewer.SourceProperty)
        End Get
        Set(value As Geometry)
            Me.SetValue(EvrovanSVGViewer.SourceProperty, value)
        End Set
    End Property

    Public Property SourceKey As String
        Get
            Return MyBase.GetValue(EvrovanSVGViewer.SourceKeyProperty)
        End Get
        Set(value As String)
            Me.SetValue(EvrovanSVGViewer.SourceKeyProperty, value)
            ' Assigning a key in code resolves it immediately. Assigning Nothing leaves Source
            ' unchanged.
            LoadSourceByKey()
        End Set
    End Property

#End Region

End Class
