' STAND-IN: the PureComponents EntrySet visual extender (a WinForms control suite that draws
' captions, titles, backgrounds and signs around a form's controls), which can't be had here.
' Called members only: it keeps what the designer code sets and draws nothing; the form's own
' controls work as they are. The run-time licence key is only kept; nothing here checks it.
Imports System.ComponentModel
Imports System.Drawing

Namespace Global.PureComponents.EntrySet

    Public Enum FillStyle
        Solid = 0
        Gradient = 1
        FillPattern = 2
        FillBackcolor = 3
    End Enum

End Namespace

Namespace Global.PureComponents.EntrySet.Extenders

    Public Class Licensing
        Public Shared Property RunTimeLicenseKey As String
    End Class

End Namespace

Namespace Global.PureComponents.EntrySet.Extenders.VisualExtender

    Public Enum StyleSource
        Application = 0
        Form = 1
        Container = 2
        Control = 3
    End Enum

    Public Enum TitleStripAlignment
        TopLeft = 0
        Top = 1
    End Enum

    Public Enum RequiredSignShape
        Circle = 0
        Square = 1
        Triangle = 2
    End Enum

    ''' <summary>Holds per control what the designer hands it; draws nothing.</summary>
    Public Class VisualExtender
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly m_Werte As New Dictionary(Of String, Object)

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Property HostingForm As Form
        Public Property Theme As Theme
        Public Property Backgrounds As Backgrounds
        Public Property Captions As Captions
        Public Property Hyperlinks As Hyperlinks
        Public Property RequiredSigns As RequiredSigns
        Public Property [Shadows] As Shadow
        Public Property Titles As Titles

        ''' <summary>
        ''' Unlike the real extender, a value set here changes nothing on screen: it is only stored
        ''' under its kind and the control's Name (a null control under an empty name), and a later
        ''' call for the same kind and Name replaces it, so two controls sharing a Name share one
        ''' entry.
        ''' </summary>
        Private Sub Setzen(art As String, ctl As Control, wert As Object)
            m_Werte(art & ":" & If(ctl Is Nothing, "", ctl.Name)) = wert
        End Sub

        Public Sub SetBackground(ctl As Control, wert As Background)
            Setzen("Background", ctl, wert)
        End Sub
        Public Sub SetCaption(ctl As Control, wert As Caption)
            Setzen("Caption", ctl, wert)
        End Sub
        Public Sub SetFlag(ctl As Control, wert As Flag)
            Setzen("Flag", ctl, wert)
        End Sub
        Public Sub SetHyperlink(ctl As Control, wert As Hyperlink)
            Setzen("Hyperlink", ctl, wert)
        End Sub
        Public Sub SetRequiredSign(ctl As Control, wert As RequiredSign)
            Setzen("RequiredSign", ctl, wert)
        End Sub
        Public Sub SetShadow(ctl As Control, wert As Shadow)
            Setzen("Shadow", ctl, wert)
        End Sub
        Public Sub SetStyleSource(ctl As Control, wert As StyleSource)
            Setzen("StyleSource", ctl, wert)
        End Sub
        Public Sub SetTitle(ctl As Control, wert As Title)
            Setzen("Title", ctl, wert)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Theme
        Public Property BackColor As Color
        Public Property Brightness As Integer
        Public Property ForeColor As Color
        Public Property SelectionColor As Color
    End Class

    Public Class WatermarkStyle
        Public Property Color As Color
        Public Property Font As Font
    End Class

    Public Class ImageStyle
    End Class

    Public Class BackgroundStyle
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property FadeColor As Color
        Public Property FillStyle As FillStyle
        Public Property ImageStyle As ImageStyle
        Public Property WatermarkStyle As WatermarkStyle
    End Class

    Public Class Background
        Public Property Style As BackgroundStyle
        Public Property Visible As Boolean
        Public Property Watermark As String
    End Class

    Public Class Backgrounds
        Public Property Style As BackgroundStyle
        Public Property Visible As Boolean
    End Class

    Public Class CaptionControlStyle
        Public Property BackColor As Color
        Public Property FillStyle As FillStyle
        Public Property Font As Font
        Public Property ForeColor As Color
    End Class

    Public Class CaptionStyle
        Public Property DefaultStyle As CaptionControlStyle
        Public Property DisabledStyle As CaptionControlStyle
        Public Property FocusStyle As CaptionControlStyle
        Public Property HoverStyle As CaptionControlStyle
    End Class

    Public Class Caption
        Public Property Alignment As ContentAlignment
        Public Property AutoSize As Boolean
        Public Property Description As String
        Public Property Size As Integer
        Public Property Style As CaptionStyle
        Public Property Text As String
        Public Property Underline As Boolean
        Public Property VisibleCaption As Boolean
        Public Property VisibleShape As Boolean
    End Class

    Public Class Captions
        Public Property Style As CaptionStyle
        Public Property VisibleCaption As Boolean
        Public Property VisibleShape As Boolean
    End Class

    Public Class Flag
        Public Property Visible As Boolean
    End Class

    Public Class HyperlinkStyle
    End Class

    Public Class Hyperlink
        Public Property Style As HyperlinkStyle
        Public Property Visible As Boolean
    End Class

    Public Class Hyperlinks
        Public Property Style As HyperlinkStyle
        Public Property Visible As Boolean
    End Class

    Public Class RequiredSignStyle
        Public Property Shape As RequiredSignShape
    End Class

    Public Class RequiredSign
        Public Property Style As RequiredSignStyle
        Public Property Visible As Boolean
    End Class

    Public Class RequiredSigns
        Public Property Style As RequiredSignStyle
        Public Property Visible As Boolean
    End Class

    Public Class Shadow
        Public Property Visible As Boolean
    End Class

    Public Class [Shadows]
        Inherits Shadow
    End Class

    Public Class TitleStrip
        Public Property Alignment As TitleStripAlignment
        Public Property BackColor As Color
        Public Property FadeColor As Color
        Public Property FillStyle As FillStyle
        Public Property Size As Integer
    End Class

    Public Class TitleStyle
        Public Property Alignment As ContentAlignment
        Public Property BackColor As Color
        Public Property FadeColor As Color
        Public Property FillStyle As FillStyle
        Public Property SubtitleColor As Color
        Public Property SubtitleFont As Font
        Public Property TitleColor As Color
        Public Property TitleFont As Font
        Public Property TitleStrip As TitleStrip
    End Class

    Public Class Title
        Public Property Image As Image
        Public Property Style As TitleStyle
        Public Property SubtitleText As String
        Public Property TitleText As String
        Public Property VisibleSubtitle As Boolean
        Public Property VisibleTitle As Boolean
        Public Property VisibleTitleStrip As Boolean
    End Class

    Public Class Titles
        Public Property Style As TitleStyle
        Public Property Visible As Boolean
    End Class

End Namespace
