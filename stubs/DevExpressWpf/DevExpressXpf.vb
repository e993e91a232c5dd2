' STAND-IN: the few DevExpress WPF controls that the project names (ColorEdit, ImageEdit,
' PdfViewerControl), a paid control suite that can't be had here. Called members only. The PDF
' viewer is no renderer: it loads the file, counts its pages from the page objects and raises
' DocumentLoaded; printing goes nowhere.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Markup
Imports System.Windows.Media

<Assembly: XmlnsDefinition("http://schemas.devexpress.com/winfx/2008/xaml/editors", "DevExpress.Xpf.Editors")>
<Assembly: XmlnsDefinition("http://schemas.devexpress.com/winfx/2008/xaml/pdf", "DevExpress.Xpf.PdfViewer")>

Namespace Global.DevExpress.Xpf.Editors

    ''' <summary>Colour editor: Color is the chosen colour, DefaultColor the one offered as default.</summary>
    Public Class ColorEdit
        Inherits Control

        Public Shared ReadOnly ColorProperty As DependencyProperty = DependencyProperty.Register("Color", GetType(Color), GetType(ColorEdit), New FrameworkPropertyMetadata(Colors.Black, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault))
        Public Shared ReadOnly DefaultColorProperty As DependencyProperty = DependencyProperty.Register("DefaultColor", GetType(Color), GetType(ColorEdit), New PropertyMetadata(Colors.Black))

        Public Property Color As Color
            Get
                Return DirectCast(GetValue(ColorProperty), Color)
            End Get
            Set(value As Color)
                SetValue(ColorProperty, value)
            End Set
        End Property

        Public Property DefaultColor As Color
            Get
                Return DirectCast(GetValue(DefaultColorProperty), Color)
            End Get
            Set(value As Color)
                SetValue(DefaultColorProperty, value)
            End Set
        End Property
    End Class

    ''' <summary>Image editor: shows Source; MenuTemplate is its menu's template.</summary>
    Public Class ImageEdit
        Inherits Image

        Public Property MenuTemplate As ControlTemplate
    End Class

End Namespace

Namespace Global.DevExpress.Pdf

    ''' <summary>Printer settings for a PDF print: wraps the WinForms PrinterSettings (page range).</summary>
    Public Class PdfPrinterSettings
        Public ReadOnly Property Settings As System.Drawing.Printing.PrinterSettings

        Public Sub New(settings As System.Drawing.Printing.PrinterSettings)
            Me.Settings = settings
        End Sub
    End Class

End Namespace

Namespace Global.DevExpress.Pdf.Localization

    Public Enum PdfCoreStringId
        PdfCannotPerformRequestedActionDocumentDoesNotLoaded
    End Enum

    Public NotInheritable Class PdfCoreLocalizer
        Private Sub New()
        End Sub

        Public Shared Function GetString(id As PdfCoreStringId) As String
            Select Case id
                Case PdfCoreStringId.PdfCannotPerformRequestedActionDocumentDoesNotLoaded
                    Return "Die Aktion ist nicht möglich: es ist kein Dokument geladen."
            End Select
            Return id.ToString()
        End Function
    End Class

End Namespace

Namespace Global.DevExpress.Xpf.PdfViewer

    Public Class PdfDocumentState
        Public Property IsLoaded As Boolean
        Public Property Pages As New List(Of Integer)
    End Class

    Public Class PdfViewerControl
        Inherits Control

        Public ReadOnly Property Document As New PdfDocumentState
        Public ReadOnly Property DocumentSource As String

        Public Event DocumentLoaded As RoutedEventHandler

        ''' <summary>Loads the file; each "/Type /Page" object is one page.</summary>
        Public Sub OpenDocument(fileName As String)
            Dim text As String = System.Text.Encoding.GetEncoding(28591).GetString(System.IO.File.ReadAllBytes(fileName))
            Dim count As Integer = System.Text.RegularExpressions.Regex.Matches(text, "/Type\s*/Page(?!s)").Count
            _DocumentSource = fileName
            Document.Pages = Enumerable.Range(1, count).ToList()
            Document.IsLoaded = True
            RaiseEvent DocumentLoaded(Me, New RoutedEventArgs())
        End Sub

        Public Overridable Sub Print()
            Print(Nothing, False)
        End Sub

        ''' <summary>There is no printer behind this stand-in: the print job is dropped.</summary>
        Public Sub Print(settings As DevExpress.Pdf.PdfPrinterSettings, showPrintStatus As Boolean)
        End Sub

        Protected Overridable Sub Copy()
        End Sub
    End Class

End Namespace
