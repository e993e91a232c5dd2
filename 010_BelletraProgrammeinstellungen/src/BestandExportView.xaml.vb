' Handles the stock-export settings. In the view, two buttons open a file picker for the
' configuration file and for the program to call, and the chosen path is written into the matching
' text box. The view model holds two export modes, program call and FTP upload, and its setters
' keep them from both being True.
Imports System.Windows
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis
Imports Quatero.Basis.WPF

Public Class BestandExportView
    Inherits VorgabeViewControl

    Public Sub btnPfadKonfigDatei_Click(sender As Object, e As RoutedEventArgs) Handles btnPfadKonfigDatei.Click
        ' The current text serves as both the preset file name and the starting directory of the
        ' picker. Whatever the picker returns replaces the text.
        txtPfadKonfigDatei.Text = Quatero.Basis.Forms.UtilForm.SelectFile(Filter:="*.CFG|*.CFG", FileName:=txtPfadKonfigDatei.Text, InitDir:=txtPfadKonfigDatei.Text)
    End Sub
    Public Sub btnPfadProgramm_Click(sender As Object, e As RoutedEventArgs) Handles btnPfadProgramm.Click
        txtPfadProgramm.Text = Quatero.Basis.Forms.UtilForm.SelectFile(Filter:="*.*|*.*", FileName:=txtPfadProgramm.Text, InitDir:=txtPfadProgramm.Text)
    End Sub

End Class

Public Class BestandExportViewModel : Inherits ViewModelNotifyPropertyChanged

    Public Sub New()


    End Sub


    ''' <summary> Export - True für Programmaufruf </summary>
    Private _Artikel_BestandExport_CallProgr As Boolean
    Public Property Artikel_BestandExport_CallProgr As Boolean
        Get
            Return _Artikel_BestandExport_CallProgr
        End Get
        Set
            ' The equality check skips redundant notifications and also ends the mutual reset. For
            ' example, setting CallProgr to True while FTP is True clears FTP, and FTP's setter
            ' then gets False, so it leaves CallProgr alone.
            If Equals(_Artikel_BestandExport_CallProgr, Value) = False Then
                If Value = True Then Artikel_BestandExport_FTPUploadAktiv = False
                SetAndNotify(_Artikel_BestandExport_CallProgr, Value, Function() Artikel_BestandExport_CallProgr)
            End If
        End Set
    End Property
    ''' <summary> Export - True für FTP-Upload </summary>
    Private _Artikel_BestandExport_FTPUploadAktiv As Boolean
    Public Property Artikel_BestandExport_FTPUploadAktiv As Boolean
        Get
            Return _Artikel_BestandExport_FTPUploadAktiv
        End Get
        Set
            If Equals(_Artikel_BestandExport_FTPUploadAktiv, Value) = False Then
                ' This mirrors the program-call setter. Both flags may still be False at the same
                ' time.
                If Value = True Then Artikel_BestandExport_CallProgr = False
                SetAndNotify(_Artikel_BestandExport_FTPUploadAktiv, Value, Function() Artikel_BestandExport_FTPUploadAktiv)
            End If
        End Set
    End Property


End Class
