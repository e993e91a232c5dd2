' Backs a settings view with several parts: the installed printer list, a second PDF target
' folder, a command that clears Kundendatenblatt_Gedruckt in Adressen, a checkbox that hides
' dependent controls, and five checkboxes choosing which document kinds go to the second PDF
' target. The five booleans are persisted together as one bit mask under
' PDFZweitesZiel_Vorgangsarten. InitPdfZweitesZiel reads that mask into the flags, and each flag
' setter writes the whole mask back through SavePdfZweitesZielVorgangsarten. The constructor keeps
' BeimLaden True around the initial read so that loading does not trigger saves. Both commands are
' created on first access and reused afterwards.
Imports System.ComponentModel
Imports System.IO
Imports System.Windows
Imports System.Windows.Forms
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class RechnungViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Each member is a distinct bit, so several document kinds combine in one Integer. Stored
    ''' masks use this layout, so changing a value changes how existing settings are read.
    ''' </summary>
    Private Enum ePdfZweitesZielVorgangsarten
        Keine = 0
        Rechnungen = 1
        Lieferscheine = 2
        Gutschriften = 4
        Remissionen = 8
        Angebote = 16
        ''' <summary>
        ''' This is the sum of all five bits, 1 + 2 + 4 + 8 + 16 = 31.
        ''' </summary>
        All = Rechnungen + Lieferscheine + Gutschriften + Remissionen + Angebote
    End Enum

    Sub New()
        ' While InitPdfZweitesZiel assigns the flags, BeimLaden is True, so their setters skip
        ' saving. Otherwise each flag that changes during loading would write an intermediate mask
        ' back to storage.
        BeimLaden = True
        Dim objPrinter = UtilDrucker.getInstalledPrinters()
        Druck = objPrinter
        InitPdfZweitesZiel()
        BeimLaden = False

    End Sub
#Region "Pfad für PDF export"

#Region "Dateiauswahl"
    Dim _CmdDateiWaehlen As UiDelegateCommand
    Public ReadOnly Property CmdDateiWaehlen() As ICommand
        Get
            ' The command is built on first access and cached in _CmdDateiWaehlen, so every
            ' binding gets the same instance.
            If _CmdDateiWaehlen Is Nothing Then _CmdDateiWaehlen = New UiDelegateCommand(Sub(parameter As String)
                                                                                             Dim FBD As New FolderBrowserDialog With {
                                                                                                 .SelectedPath = "C:\LiBraS\",
                                                                                                 .ShowNewFolderButton = True
                                                                                             }


                                                                                             ' Only a confirmed dialog changes ZweitesPDFZiel;
                                                                                             ' cancelling keeps the previous folder.
                                                                                             If FBD.ShowDialog = Windows.Forms.DialogResult.OK Then
                                                                                                 Dim objFilePath = FBD.SelectedPath
                                                                                                 ' The chosen path goes through
                                                                                                 ' MakeDateinameAllgemein and BackslashAnhängen
                                                                                                 ' first. After that, the property setter still runs
                                                                                                 ' its own BackslashAnhängen call and its existence
                                                                                                 ' check.
                                                                                                 ZweitesPDFZiel = UtilString.BackslashAnhängen(Quatero.Basis.App.ProgPfad.MakeDateinameAllgemein(objFilePath))

                                                                                             End If
                                                                                         End Sub)
            Return _CmdDateiWaehlen
        End Get
    End Property
#End Region

    Dim _ZweitesPDFZiel As String

    Property ZweitesPDFZiel As String

        Get
            Return _ZweitesPDFZiel
        End Get
        Set(value As String)
            ' If the value is unchanged, the setter skips normalization, the existence check and
            ' notification.
            If Equals(_ZweitesPDFZiel, value) = False Then


                ' Only non-empty values are passed to BackslashAnhängen; an empty value is stored
                ' as it is.
                If UtilString.IsStringLeer(value) = False Then

                    value = UtilString.BackslashAnhängen(value)

                End If

                ' The message box only informs the user: the value is still stored and notified
                ' when the folder does not exist.
                If Directory.Exists(value) = False Then EvrovanWpfMsgBox.ShowSimple("Der angebene Pfad existiert nicht. Bitte anlegen oder Pfad korrigieren.", "", "OK")

                SetAndNotify(_ZweitesPDFZiel, value, Function() ZweitesPDFZiel)
            End If

        End Set

    End Property

#End Region

#Region "Restdatenblatt"

    Dim _CmdRestDatenblatt As UiDelegateCommand

    ReadOnly Property CmdRestDatenblatt As ICommand
        Get
            ' In the XAML designer this returns Nothing, so no command is built at design time.
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then
                Return Nothing
            End If

            If _CmdRestDatenblatt Is Nothing Then _CmdRestDatenblatt = New UiDelegateCommand(Sub()
                                                                                                 ' The statement has no WHERE clause, so it sets
                                                                                                 ' Kundendatenblatt_Gedruckt to 0 on every row of
                                                                                                 ' Adressen.
                                                                                                 Dim objSql = "UPDATE Adressen SET Kundendatenblatt_Gedruckt=0"
                                                                                                 SQLConnect.RunSql(objSql)
                                                                                                 MsgBox("'Datenblatt erhalten' wurde erfolgreich zurückgesetzt.")
                                                                                             End Sub)
            Return _CmdRestDatenblatt
        End Get
    End Property


#End Region

#Region "Drucker"
    Dim _Druck As List(Of String)

    Property Druck As List(Of String)

        Get
            Return _Druck
        End Get
        Set(value As List(Of String))
            ' This is a reference check, so reassigning the same list object raises no
            ' notification.
            If _Druck Is value Then Return
            SetAndNotify(_Druck, value, Function() Druck)

        End Set

    End Property

#End Region

#Region "chkDRKE_AllesÜ"


    Dim _chkDRKE_AllesÜ As Boolean


    Public Property chkDRKE_AllesÜ As Boolean

        Get
            Return _chkDRKE_AllesÜ
        End Get

        Set(value As Boolean)

            If Equals(_chkDRKE_AllesÜ, value) = False Then


                SetAndNotify(_chkDRKE_AllesÜ, value, Function() chkDRKE_AllesÜ)
                ' ControlsVisibility has no setter and is derived from this flag. Its change must
                ' therefore be announced here, or the bound controls would not update.
                ToggleControlsVisibility()
            End If

        End Set

    End Property

    Private Sub ToggleControlsVisibility()
        Notify(Function() Me.ControlsVisibility)
    End Sub

    Public ReadOnly Property ControlsVisibility As Visibility
        Get
            ' Hidden keeps the controls' layout space while they are invisible. Checking the box
            ' yields Hidden; unchecking it yields Visible.
            Return If(chkDRKE_AllesÜ, Visibility.Hidden, Visibility.Visible)
        End Get
    End Property

#End Region

#Region "PDF-Druck"

    Dim _PdfZweitesZiel_Rechnungen As Boolean

    Public Property PdfZweitesZiel_Rechnungen As Boolean
        Get
            Return _PdfZweitesZiel_Rechnungen
        End Get
        Set(value As Boolean)
            If Not _PdfZweitesZiel_Rechnungen = value Then
                SetAndNotify(_PdfZweitesZiel_Rechnungen, value, Function() PdfZweitesZiel_Rechnungen)
                ' Each toggle saves the mask built from all five flags, not only this one. During
                ' constructor loading, BeimLaden suppresses the save.
                If BeimLaden = False Then SavePdfZweitesZielVorgangsarten()
            End If
        End Set
    End Property


    ''' <summary>
    ''' Only the constructor sets this flag. The five PdfZweitesZiel setters read it to decide
    ''' whether to persist.
    ''' </summary>
    Dim BeimLaden As Boolean = False

    Dim _PdfZweitesZiel_Lieferscheine As Boolean

    Public Property PdfZweitesZiel_Lieferscheine As Boolean
        Get
            Return _PdfZweitesZiel_Lieferscheine
        End Get
        Set(value As Boolean)
            If Not _PdfZweitesZiel_Lieferscheine = value Then
                SetAndNotify(_PdfZweitesZiel_Lieferscheine, value, Function() PdfZweitesZiel_Lieferscheine)
                If BeimLaden = False Then SavePdfZweitesZielVorgangsarten()
            End If
        End Set
    End Property

    Dim _PdfZweitesZiel_Remissionen As Boolean

    Public Property PdfZweitesZiel_Remissionen As Boolean
        Get
            Return _PdfZweitesZiel_Remissionen
        End Get
        Set(value As Boolean)
            If Not _PdfZweitesZiel_Remissionen = value Then
                SetAndNotify(_PdfZweitesZiel_Remissionen, value, Function() PdfZweitesZiel_Remissionen)
                If BeimLaden = False Then SavePdfZweitesZielVorgangsarten()
            End If
        End Set
    End Property

    Dim _PdfZweitesZiel_Gutschriften As Boolean

    Public Property PdfZweitesZiel_Gutschriften As Boolean
        Get
            Return _PdfZweitesZiel_Gutschriften
        End Get
        Set(value As Boolean)
            If Not _PdfZweitesZiel_Gutschriften = value Then
                SetAndNotify(_PdfZweitesZiel_Gutschriften, value, Function() PdfZweitesZiel_Gutschriften)
                If BeimLaden = False Then SavePdfZweitesZielVorgangsarten()
            End If
        End Set
    End Property

    Dim _PdfZweitesZiel_Angebote As Boolean

    Public Property PdfZweitesZiel_Angebote As Boolean
        Get
            Return _PdfZweitesZiel_Angebote
        End Get
        Set(value As Boolean)
            If Not _PdfZweitesZiel_Angebote = value Then
                SetAndNotify(_PdfZweitesZiel_Angebote, value, Function() PdfZweitesZiel_Angebote)
                If BeimLaden = False Then SavePdfZweitesZielVorgangsarten()
            End If
        End Set
    End Property

    Public Sub InitPdfZweitesZiel()

        ' The stored integer is cast directly to the flags enum. The fallback passed to
        ' GetVorgabewert is All (31), which would set all five flags.
        Dim value As ePdfZweitesZielVorgangsarten =
             CType(VorgabeInt.GetVorgabewert("PDFZweitesZiel_Vorgangsarten",
                                      CInt(ePdfZweitesZielVorgangsarten.All)), ePdfZweitesZielVorgangsarten)

        ' Each bit is tested on its own. For a stored value of 9 (Rechnungen 1 + Remissionen 8),
        ' only those two properties become True and the other three become False.
        If value.HasFlag(ePdfZweitesZielVorgangsarten.Rechnungen) Then
            PdfZweitesZiel_Rechnungen = True
        Else
            PdfZweitesZiel_Rechnungen = False
        End If

        If value.HasFlag(ePdfZweitesZielVorgangsarten.Remissionen) Then
            PdfZweitesZiel_Remissionen = True
        Else
            PdfZweitesZiel_Remissionen = False
        End If

        If value.HasFlag(ePdfZweitesZielVorgangsarten.Angebote) Then
            PdfZweitesZiel_Angebote = True
        Else
            PdfZweitesZiel_Angebote = False
        End If

        If value.HasFlag(ePdfZweitesZielVorgangsarten.Lieferscheine) Then
            PdfZweitesZiel_Lieferscheine = True
        Else
            PdfZweitesZiel_Lieferscheine = False
        End If

        If value.HasFlag(ePdfZweitesZielVorgangsarten.Gutschriften) Then
            PdfZweitesZiel_Gutschriften = True
        Else
            PdfZweitesZiel_Gutschriften = False
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds the mask from the current flags with bitwise Or and saves it. For example, Angebote
    ''' and Lieferscheine checked gives 16 Or 2 = 18, and no flag checked saves 0, the value of
    ''' Keine.
    ''' </summary>
    Public Sub SavePdfZweitesZielVorgangsarten()
        Dim value As Integer = 0
        If PdfZweitesZiel_Angebote Then value = value Or ePdfZweitesZielVorgangsarten.Angebote
        If PdfZweitesZiel_Rechnungen Then value = value Or ePdfZweitesZielVorgangsarten.Rechnungen
        If PdfZweitesZiel_Lieferscheine Then value = value Or ePdfZweitesZielVorgangsarten.Lieferscheine
        If PdfZweitesZiel_Remissionen Then value = value Or ePdfZweitesZielVorgangsarten.Remissionen
        If PdfZweitesZiel_Gutschriften Then value = value Or ePdfZweitesZielVorgangsarten.Gutschriften

        VorgabeInt.SaveVorgabewert("PDFZweitesZiel_Vorgangsarten", value)
    End Sub

#End Region

End Class
