' Backs a wait window. The view forwards Animation and Text to its view model. The view model
' turns the animation choice into a pack URI of a GIF resource and the text into the bound
' WarteText, picks a logo from App.Softwarehaus and keeps the animation looping forever. Option
' Compare Text makes every = on strings in this file case-insensitive, so string setters ignore
' changes in letter case only; for example, setting Text from "warten" to "WARTEN" returns early
' and nothing is updated. The DoubleClickLeave command closes the view it is given.
Option Compare Text
Imports System.Runtime.CompilerServices
Imports System.Windows.Media.Animation
Imports System.Windows.Threading

Partial Public Class EvrovanWarteFensterView

    Private _animation As EvrovanWarteFensterAnimationen
    ''' <summary>
    ''' The value is stored only while DataContext is an EvrovanWarteFensterViewModel. Otherwise the
    ''' assignment is dropped and the getter keeps returning the old value.
    ''' </summary>
    Public Property Animation() As EvrovanWarteFensterAnimationen
        Get
            Return _animation
        End Get
        Set(ByVal value As EvrovanWarteFensterAnimationen)
            ' Assigning the enum's default value returns early while _animation is still unset,
            ' even if the view model shows a different animation.
            If _animation = value Then Return
            Dim viewmodel = TryCast(Me.DataContext, EvrovanWarteFensterViewModel)
            If viewmodel IsNot Nothing Then
                viewmodel.Animation = value
                _animation = value
            End If
        End Set
    End Property

    Private _text As String
    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal value As String)
            ' Until the first successful assignment the getter returns Nothing, and assigning ""
            ' returns early because Nothing equals "" in this comparison.
            If _text = value Then Return
            Dim viewmodel = TryCast(Me.DataContext, EvrovanWarteFensterViewModel)
            If viewmodel IsNot Nothing Then
                viewmodel.Text = value
                _text = value
            End If
        End Set
    End Property

    Public Sub New(ByVal animation As EvrovanWarteFensterAnimationen, ByVal text As String)
        Me.InitializeComponent()

        Me.Topmost = True
        Me.Topmost = False
        ' The view model receives the constructor values directly; the view's own _animation and
        ' _text fields are not set here.
        Me.DataContext = New EvrovanWarteFensterViewModel(animation, text)
    End Sub

    Public Sub New()
        Me.InitializeComponent()
        ' Uses the view model defaults: Status animation and the text "Bitte warten ...".
        Me.DataContext = New EvrovanWarteFensterViewModel()
    End Sub


End Class

Public Class EvrovanWarteFensterViewModel
    Inherits EvrovanUIModelBase

    ''' <summary>
    ''' Pack URIs of GIF resources in the assembly; AnimationChanged picks one of them for Image.
    ''' </summary>
    Private Const Status As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/Evrovan-Load.gif"
    Private Const Download As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/download_FTP_00.gif"
    Private Const Upload As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/UPload_00.gif"
    Private Const Filecopy As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/FILECOPY_16.gif"
    Private Const Filedelete As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/FILEDEL_16.gif"
    Private Const FiledeleteR As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/FILEDELR_16.gif"
    Private Const Filemove As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/FILEMOVE_00.gif"
    Private Const FileNuke As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/FILENUKE_00.gif"
    Private Const FindFile As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/FINDFILE16.gif"
    Private Const GlobeGifAnimate As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/globeGIFanime.gif"
    Private Const HomeNetWork01 As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/homeNETWORK_00.gif"
    Private Const HomeNetWork02 As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/homeNETWORK2_00.gif"
    Private Const TelCompTrans As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/idle_BLK_00.gif"
    Private Const ScannerCompTrans As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/scanner_TRANSFER_00.gif"
    Private Const Fax As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/to_FAX_00.gif"
    Private Const FaxComp As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/toCOMP_00.gif"
    Private Const Update01 As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/update_00.gif"
    Private Const Update02 As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Animationen/update2_00.gif"


    Public Sub New(ByVal animation As EvrovanWarteFensterAnimationen, ByVal text As String)
        ' Animation is assigned first so that AnimationChanged sets Image; if the value equals
        ' m_Animation's default, the setter returns early and Image keeps its initial Status
        ' value.
        Me.Animation = animation
        Me.Text = text
        ' RepeatBehavior.Forever makes an animation that uses it repeat without end.
        Me.RepeatBeahavior = RepeatBehavior.Forever
        ' Logo depends on App.Softwarehaus; the Evrovan branch assigns the same path as the m_Logo
        ' initializer, so the Logo setter returns early there.
        If App.Softwarehaus = Datentypen.BaseSoftwarehausOption.Evrovan Then
            Me.Logo = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Allg/Quatero_logo.png"
        Else
            Me.Logo = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Allg/DORDEREL_logo.png"
        End If
    End Sub

    Public Sub New()
        Me.New(EvrovanWarteFensterAnimationen.Status, "Bitte warten ...")
    End Sub

    Private Sub TextChanged()
        ' Text itself raises no notification; bindings see the change only through WarteText.
        Me.WarteText = m_Text
    End Sub

    Private Sub AnimationChanged()

        Dim newImage As String = Status

        ' Each enum member maps to the constant of the same name; members without a case,
        ' including Status, fall to Case Else and show the Status GIF.
        Select Case m_Animation

            Case EvrovanWarteFensterAnimationen.Download

                newImage = Download

            Case EvrovanWarteFensterAnimationen.Upload

                newImage = Upload

            Case EvrovanWarteFensterAnimationen.Filecopy

                newImage = Filecopy

            Case EvrovanWarteFensterAnimationen.Filedelete

                newImage = Filedelete

            Case EvrovanWarteFensterAnimationen.FiledeleteR

                newImage = FiledeleteR

            Case EvrovanWarteFensterAnimationen.Filemove

                newImage = Filemove

            Case EvrovanWarteFensterAnimationen.FileNuke

                newImage = FileNuke

            Case EvrovanWarteFensterAnimationen.FindFile

                newImage = FindFile

            Case EvrovanWarteFensterAnimationen.GlobeGifAnimate

                newImage = GlobeGifAnimate

            Case EvrovanWarteFensterAnimationen.HomeNetWork01

                newImage = HomeNetWork01

            Case EvrovanWarteFensterAnimationen.HomeNetWork02

                newImage = HomeNetWork02

            Case EvrovanWarteFensterAnimationen.TelCompTrans

                newImage = TelCompTrans

            Case EvrovanWarteFensterAnimationen.ScannerCompTrans

                newImage = ScannerCompTrans

            Case EvrovanWarteFensterAnimationen.Fax

                newImage = Fax

            Case EvrovanWarteFensterAnimationen.FaxComp

                newImage = FaxComp

            Case EvrovanWarteFensterAnimationen.Update01

                newImage = Update01

            Case EvrovanWarteFensterAnimationen.Update02

                newImage = Update02

            Case Else

                newImage = Status

        End Select

        Me.Image = newImage

    End Sub

    Public Property Animation() As EvrovanWarteFensterAnimationen
        Get
            Return m_Animation
        End Get
        Set(ByVal value As EvrovanWarteFensterAnimationen)
            If m_Animation = value Then Return
            ' Assigns the field and then derives Image; Animation itself raises no change
            ' notification.
            m_Animation = value
            AnimationChanged()
        End Set
    End Property
    Private m_Animation As EvrovanWarteFensterAnimationen

    Public Property Text() As String
        Get
            Return m_Text
        End Get
        Set(ByVal value As String)
            ' Option Compare Text applies here too, and Nothing equals "". For example, New
            ' EvrovanWarteFensterViewModel(x, "") returns early, and WarteText stays "Bitte warten
            ' ...".
            If m_Text = value Then Return
            m_Text = value
            TextChanged()
        End Set
    End Property
    Private m_Text As String

    Public Property RepeatBeahavior() As RepeatBehavior
        Get
            Return Me.m_RepeatBeahavior
        End Get
        Set(ByVal value As RepeatBehavior)
            SetAndNotify(m_RepeatBeahavior, value, Function() RepeatBeahavior)
        End Set
    End Property
    Private m_RepeatBeahavior As RepeatBehavior

    Public Property Image() As String
        Get
            Return Me.m_Image
        End Get
        Set(ByVal value As String)
            SetAndNotify(m_Image, value, Function() Image)
        End Set
    End Property
    ''' <summary>
    ''' Initialised to the Status GIF so Image has a value even when AnimationChanged never runs.
    ''' </summary>
    Private m_Image As String = Status


    Public Property WarteText() As String
        Get
            Return Me.m_WarteText
        End Get
        Set(ByVal value As String)
            SetAndNotify(m_WarteText, value, Function() WarteText)
        End Set
    End Property
    ''' <summary>
    ''' Shown until TextChanged copies a different Text into it.
    ''' </summary>
    Private m_WarteText As String = "Bitte warten ..."

    Public Property Logo As String
        Get
            Return m_Logo
        End Get
        Set(ByVal value As String)
            ' Compared case-insensitively under Option Compare Text, so a path that differs only
            ' in letter case does not replace the stored one.
            If m_Logo = value Then
                Return
            End If

            SetAndNotify(m_Logo, value, Function() Logo)
        End Set
    End Property
    Private m_Logo As String = "pack://application:,,,/Quatero.Basis.WPF;component/Images/Allg/Quatero_logo.png"

    Public ReadOnly Property DoubleClickLeave As System.Windows.Input.ICommand
        Get
            ' Created on first access and reused for every later binding.
            If Me.m_DoubleClickLeave Is Nothing Then
                Me.m_DoubleClickLeave = New UiDelegateCommand(AddressOf Exec_DoubleClickLeave)
            End If
            Return Me.m_DoubleClickLeave
        End Get
    End Property
    Private m_DoubleClickLeave As System.Windows.Input.ICommand

    ''' <summary>
    ''' Closes the window passed as the command parameter; for a window started by StartAsync this
    ''' ends its ShowDialog on the wait thread.
    ''' </summary>
    Public Sub Exec_DoubleClickLeave(ByVal _Main As EvrovanWarteFensterView)
        _Main.Close()
    End Sub


End Class
