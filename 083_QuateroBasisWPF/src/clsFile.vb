' Wraps one file or directory path as a bindable item for a WPF directory view, exposing
' existence, size, time stamp and name through properties whose changes are announced via
' PropertyChanged. All filesystem checks pass the stored path through
' App.ProgPfad.GetDateinameAllgemein first. The ZUGFeRD transfer flag and attachment data are read
' from and toggled through the injected interface, and the parent viewer is told when the flag
' changes. PDFs are printed or previewed through one preview form per item, which is reused while
' it stays open. Option Compare Text makes the string comparisons below case-insensitive.
Option Compare Text
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.IxmeTo
Imports Quatero.Druckengine.Interfaces
Imports System.Collections.Generic
Imports DevExpress.Pdf
Imports System.ComponentModel
Imports System.IO
Public Class clsFile
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Set only by the constructors that take a parent; while Nothing, no attachment handler is
    ''' hooked and the viewer is not notified of flag changes.
    ''' </summary>
    Dim objParent As ctlDirectoryViewer

    'Vorsicht, nicht gleich wie in Basis!!
    Public Property ListeDateinhangVerarbeitung As List(Of IListeDateianhang_Verarbeitung)
    ''' <summary>
    ''' When Nothing, every ZUGFeRD property returns False or Nothing and the setter does nothing.
    ''' </summary>
    Dim objZFI As IZUGFeRD_DateianhangVerarbeitung
    ''' <summary>
    ''' Filled lazily by FileInfo and never refreshed afterwards, even after a rename.
    ''' </summary>
    Dim objFileInfo As FileSystemInfo
    Dim strFilename As String
    Dim strFullFilename As String

    ''' <summary>
    ''' Matches the HatZUGFeRD_Fehler property name so bound views re-read it.
    ''' </summary>
    Const cHatZUGFeRD_Fehler = "HatZUGFeRD_Fehler"

    Public Sub New(_Parent As ctlDirectoryViewer, ByVal Dateiname As String, ZUGFeRDInterface As IZUGFeRD_DateianhangVerarbeitung, ByVal DateiAnhangVerarbeitung As IListeDateianhang_Verarbeitung)
        Me.New(_Parent, New FileInfo(Dateiname), ZUGFeRDInterface, DateiAnhangVerarbeitung)
    End Sub
    ''' <summary>
    ''' Chains first so FullFilename is set before AnhangDaten, which looks up by that path, is
    ''' queried below.
    ''' </summary>
    Public Sub New(_Parent As ctlDirectoryViewer, f As FileSystemInfo, ZUGFeRDInterface As IZUGFeRD_DateianhangVerarbeitung, ByVal DateiAnhangVerarbeitung As IListeDateianhang_Verarbeitung)
        Me.New(f, ZUGFeRDInterface, DateiAnhangVerarbeitung)
        objParent = _Parent
        ' The handler goes onto the attachment object returned at this moment; AnhangDaten asks
        ' objZFI again on every access.
        If objParent IsNot Nothing AndAlso AnhangDaten IsNot Nothing Then
            AddHandler AnhangDaten.ZUGFeRDBegingungenErfuelltChanged, AddressOf HandleZUGFeRDBedingungenErfuellt
        End If
    End Sub
    Public Sub New(ByVal Dateiname As String, ZUGFeRDInterface As IZUGFeRD_DateianhangVerarbeitung, ByVal DateiAnhangVerarbeitung As IListeDateianhang_Verarbeitung)
        Me.New(New FileInfo(Dateiname), ZUGFeRDInterface, DateiAnhangVerarbeitung)
    End Sub
    ''' <summary>
    ''' On first use strFilename is still empty, so the Dateiname setter reached through
    ''' FullFilename only records the name and never shows the rename prompt.
    ''' </summary>
    Public Sub New(f As FileSystemInfo, ZUGFeRDInterface As IZUGFeRD_DateianhangVerarbeitung, ByVal DateiAnhangVerarbeitung As IListeDateianhang_Verarbeitung)
        FullFilename = f.FullName
        Info = f
        objZFI = ZUGFeRDInterface
        Me.ListeDateinhangVerarbeitung = DateiAnhangVerarbeitung
    End Sub
    Public Sub Update_HatZUGFeRD_Fehler()
        PropertyChanged(cHatZUGFeRD_Fehler)
    End Sub
    Public Sub HandleZUGFeRDBedingungenErfuellt()
        Update_HatZUGFeRD_Fehler()
    End Sub
    ''' <summary>
    ''' Relies on FileInfo, which builds a DirectoryInfo only if the directory exists, so a missing
    ''' directory reports False.
    ''' </summary>
    Public Function IsDirectory() As Boolean
        Return Me.FileInfo IsNot Nothing AndAlso TypeOf (Me.FileInfo) Is DirectoryInfo

    End Function

    Public Overridable ReadOnly Property AnhangDaten As IZUGFeRD_Dateianhang
        Get
            If objZFI IsNot Nothing Then Return objZFI.ZUGFeRD_GetDateianhangObjekt(Me.FullFilename) Else Return Nothing
        End Get
    End Property

    Public ReadOnly Property HatZUGFeRD_Fehler As Boolean
        Get
            ' True only when transfer is switched on but the attachment's conditions are not
            ' fulfilled.
            If ZUGFeRD_Uebertragung Then
                Return Not Me.AnhangDaten.ZUGFeRDBegingungenErfuellt
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property ZUGFeRD_UebertragungMoeglich As Boolean
        Get
            Return objZFI IsNot Nothing AndAlso objZFI.ZUGFeRD_Uebertragung_Moeglich
        End Get
    End Property
    Public Property ZUGFeRD_Uebertragung As Boolean
        Get
            If objZFI IsNot Nothing Then
                Return objZFI.ZUGFeRD_Uebtragung(FullFilename)

            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            ' Switching on is refused for directories; switching off is always allowed. For
            ' example, setting True on a folder leaves everything unchanged.
            If objZFI IsNot Nothing AndAlso (value = False OrElse Me.IsDirectory = False) Then
                ' The toggle call is only reached when the requested value differs from the
                ' current one.
                If value <> objZFI.ZUGFeRD_Uebtragung(FullFilename) Then
                    Dim l As New Collection
                    ' A new parentless instance is handed over, so it hooks no handler of its own.
                    Dim x As New clsFile(FullFilename, objZFI, ListeDateinhangVerarbeitung)
                    l.Add(x)
                    objZFI.ToggleZUGFeRD_Uebtragung(l)
                    PropertyChanged("ZUGFeRD_Uebertragung")
                    PropertyChanged("AnhangDaten")
                    PropertyChanged(cHatZUGFeRD_Fehler)
                    If objParent IsNot Nothing Then objParent.SetZUGFeRD_AnhangAnzeige(Me)
                End If
            End If

        End Set

    End Property
    Public ReadOnly Property DirectoryExists() As Boolean
        Get
            ' DirectoryExists and FileExists are separate checks, so a directory path gives
            ' FileExists False.
            Return System.IO.Directory.Exists(App.ProgPfad.GetDateinameAllgemein(Me.FullFilename))
        End Get
    End Property

    Public ReadOnly Property FileNotExists() As Boolean
        Get
            Return Not FileExists
        End Get
    End Property

    Public Overridable ReadOnly Property FileExists() As Boolean
        Get
            Return System.IO.File.Exists(App.ProgPfad.GetDateinameAllgemein(Me.FullFilename))
        End Get
    End Property

    Public Overridable ReadOnly Property FileLen() As Long
        Get
            If FileExists Then
                Return FileSystem.FileLen(App.ProgPfad.GetDateinameAllgemein(Me.FullFilename))
            End If
            ' A missing file or a directory yields 0.
            Return 0
        End Get
    End Property

    Public Overridable ReadOnly Property FileDateTime() As Date
        Get
            ' Falls back to the access time of the FileSystemInfo given at construction. Without
            ' either, it returns the default Date.
            If FileExists Then
                Return FileSystem.FileDateTime(App.ProgPfad.GetDateinameAllgemein(Me.FullFilename))
            ElseIf Info IsNot Nothing Then
                Return Info.LastAccessTime
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property FileInfo() As System.IO.FileSystemInfo
        Get
            If FileExists AndAlso objFileInfo Is Nothing Then
                objFileInfo = New System.IO.FileInfo(App.ProgPfad.GetDateinameAllgemein(Me.FullFilename))
            ElseIf DirectoryExists AndAlso objFileInfo Is Nothing Then
                objFileInfo = New System.IO.DirectoryInfo(App.ProgPfad.GetDateinameAllgemein(Me.FullFilename))
            End If
            Return objFileInfo
        End Get
    End Property

    Public Overloads Property Dateiname() As String
        Get
            ' Derived once from the full path and then kept.
            If strFilename = "" AndAlso FullFilename <> "" Then
                strFilename = System.IO.Path.GetFileName(FullFilename)
            End If
            Return strFilename
        End Get
        Set(ByVal Value As String)
            ' Because comparison ignores case, changing "a.pdf" to "A.PDF" counts as equal and
            ' takes the Else branch, which assigns without renaming.
            If strFilename <> "" AndAlso strFilename <> Value Then
                ' If the target exists or the user declines, strFilename keeps the old name. The
                ' Dateiname notification below still fires, so bindings show the old name again.
                If File.Exists(UtilString.GetPathName(FullFilename) & Value) = False Then
                    If EvrovanWpfMsgBox.Show("", "", $"Dateiname von '{strFilename}' in '{Value}' ändern?", "Änderung Dateinamen", "Dateiname ändern", "Nicht ändern") = MsgBoxResult.Yes Then
                        strFilename = Value
                        ' Moves from strFullFilename before it is updated on the next line.
                        File.Move(strFullFilename, UtilString.GetPathName(FullFilename) & strFilename)
                        strFullFilename = UtilString.GetPathName(FullFilename) & strFilename
                        PropertyChanged("FullFilename")
                    End If
                End If
            Else
                strFilename = Value
            End If
            PropertyChanged("Dateiname")
            OnFilenameChanged()
        End Set
    End Property

    Public Property FullFilename() As String
        Get
            Return strFullFilename
        End Get
        Set(ByVal Value As String)
            strFullFilename = Value
            ' The name part goes through the Dateiname setter. On an item that already has a
            ' different name, that setter's rename check runs against the new path.
            Me.Dateiname = UtilString.GetFileName(strFullFilename)
            PropertyChanged("FullFilename")
        End Set
    End Property

    ''' <summary>
    ''' These values are computed from the path, so they are refreshed after every name assignment.
    ''' </summary>
    Private Sub OnFilenameChanged()
        PropertyChanged("FileLen")
        PropertyChanged("FileDateTime")
        PropertyChanged("FileExists")
        PropertyChanged("FileNotExists")
    End Sub

    ''' <summary>
    ''' Private event that implements the interface, so the public PropertyChanged method can raise
    ''' it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Public Property Info() As FileSystemInfo


    Private objLastPDFPrinterSettings As PdfPrinterSettings

    ''' <summary>
    ''' Kept while the form is open and cleared in PreviewForm_Closed so the next call creates a new
    ''' form.
    ''' </summary>
    Private objPDFPreview As frmPDFPreview
    Private Sub CheckPreviewForm(Filename As String, Vorschau As Boolean)

        If objPDFPreview Is Nothing Then
            Try

                objPDFPreview = New frmPDFPreview(Filename, Vorschau)
                AddHandler objPDFPreview.Closed, AddressOf PreviewForm_Closed
            Catch ex As Exception
                MsgBox("CheckPreviewForm: " + ex.Message)
            End Try
        Else
            ' An open form only receives the new file; the preview flag takes effect only when the
            ' form is created.
            objPDFPreview.SetPDF(Filename)
        End If
        Try

            objPDFPreview.Show()
        Catch ex As Exception
            MsgBox("PDFPreview.Show: " + ex.Message)
        End Try
    End Sub

    Public Sub Drucken()
        CheckPreviewForm(FullFilename, False)
    End Sub

    Public Sub Vorschau()
        CheckPreviewForm(FullFilename, True)
    End Sub

    Private Sub PreviewForm_Closed(sender As Object, e As EventArgs)
        ' Detaches before dropping the reference so the closed form does not keep this item's
        ' handler.
        RemoveHandler objPDFPreview.Closed, AddressOf PreviewForm_Closed
        objPDFPreview = Nothing
    End Sub

    Public ReadOnly Property DruckenMoeglich() As Boolean
        Get
            ' The ".pdf" test ignores case, so "Rechnung.PDF" is accepted. Names shorter than four
            ' characters return False without calling Substring.
            If Dateiname IsNot Nothing AndAlso Dateiname.Length >= 4 AndAlso Dateiname.Substring(Dateiname.Length - 4, 4) = ".pdf" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property VorschauMoeglich() As Boolean
        Get
            ' Same test as DruckenMoeglich; both use the preview form.
            If Dateiname IsNot Nothing AndAlso Dateiname.Length >= 4 AndAlso Dateiname.Substring(Dateiname.Length - 4, 4) = ".pdf" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property BearbeitenMoeglich() As Boolean
        Get
            Return False
        End Get
    End Property

End Class
