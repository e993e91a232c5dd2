' Shows a PDF in a window, or prints it and closes when preview is off. Window position is
' restored on load and saved on closing under the current user's registry.
Imports System.Windows
Imports System.Windows.Forms
Imports Quatero.Basis.Registry

Partial Public Class frmPDFPreview

    Public Sub SetPDF(Filename As String)
        ' Open failures are shown to the user, not thrown; the title is set either way.
        Try
            PDFViewer.OpenDocument(Filename)
        Catch ex As Exception
            MsgBox("PDFViewer.OpenDocument: " & ex.Message)
        End Try

        Title = "PDF Anzeige: " & Filename

    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Detaches itself first so printing and closing run once per window.
    ''' </summary>
    Private Sub PrintAfterLoaded(sender As Object, e As RoutedEventArgs)
        RemoveHandler PDFViewer.DocumentLoaded, AddressOf PrintAfterLoaded
        PDFViewer.Print()
        Me.Close()
    End Sub

    Public Sub New(AFilename As String, Vorschau As Boolean)
        Me.New()
        SetPDF(AFilename)
        If Not Vorschau Then
            ' Printing waits for DocumentLoaded so it only starts once the viewer holds the
            ' document.
            AddHandler PDFViewer.DocumentLoaded, AddressOf PrintAfterLoaded
        End If
    End Sub

    Private Sub frmPDFPreview_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Errors are swallowed so a registry problem never blocks closing.
        Try
            VisualTools.SaveWindowPos(Me, RegistrySection.HKEY_CURRENT_USER, "EvrovanPDFPreview")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmPDFPreview_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            VisualTools.LoadWindowPos(Me, RegistrySection.HKEY_CURRENT_USER, "EvrovanPDFPreview")
        Catch ex As Exception

        End Try
    End Sub

End Class
