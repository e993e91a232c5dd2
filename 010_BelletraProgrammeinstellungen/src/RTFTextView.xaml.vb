' Shows the stored default font style in the font selector and writes it back when the view
' unloads. Two stored flags are packed into one style code on load and split back out on unload: 1
' means bold, 2 italic, 3 both, 0 neither.
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Belletra.Programmeinstellungen.Schnittstellen

Partial Public Class RTFTextView
    Inherits VorgabeViewControl

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Loaded, AddressOf RTFTextView_Loaded
    End Sub

    ''' <summary>Shows the stored default font style (the codes UnloadControl writes back).</summary>
    Private Sub RTFTextView_Loaded(sender As Object, e As RoutedEventArgs)
        Dim bold As Boolean = VorgabeInt.GetVorgabewert("DefaultFontBold", 0) <> 0
        Dim italic As Boolean = VorgabeInt.GetVorgabewert("DefaultFontItalic", 0) <> 0
        ' Worked example: bold stored as -1 and italic as 0 gives 1 + 0 = 1, so bold is selected.
        ctlSchrift.SelectedFontStyle = If(bold, 1, 0) + If(italic, 2, 0)
    End Sub

    Protected Overrides Sub UnloadControl(sender As Object, e As System.EventArgs)
        MyBase.UnloadControl(sender, e)
        If VorgabeViewSaveValues Then
            Dim boldB As Boolean = False
            Dim italicB As Boolean = False
            ' Any code other than 1, 2 or 3 leaves both flags False, so both settings are saved as
            ' off.
            Select Case UtilInt.NZ(ctlSchrift.SelectedFontStyle)
                Case 3 'fett+kursiv
                    boldB = True
                    italicB = True
                Case 1 'fett
                    boldB = True
                Case 2 'kursiv
                    italicB = True
            End Select
            ' True is stored as -1 and False as 0; loading treats any nonzero value as set, so -1
            ' reads back as bold.
            VorgabeInt.SaveVorgabewert("DefaultFontBold", IIf(boldB, -1, 0))
            VorgabeInt.SaveVorgabewert("DefaultFontItalic", IIf(italicB, -1, 0))
            ' Underline is written as 0 on every save, because the style code has no bit for it.
            VorgabeInt.SaveVorgabewert("DefaultFontUnderline", 0)
        End If
    End Sub

End Class
