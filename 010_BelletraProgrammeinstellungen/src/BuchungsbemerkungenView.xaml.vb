' Code-behind for the booking-reasons grid: when the control unloads, it asks the view model to
' commit grdBuchungsbemerkungen and write the table back. If that save returns False, the control
' puts itself back as the main window's current content.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class BuchungsbemerkungenView
    Inherits VorgabeViewControl

    Private objBuchungsbemerkungen As SqlConnectResult

    Public Sub New()
        InitializeComponent()
        objBuchungsbemerkungen = SQLConnect.GetDataEdit("SELECT Buchungsgrund FROM [Artikel_Buchungsbemerkungen]")
    End Sub

    Protected Overrides Sub UnloadControl(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.UnloadControl(sender, e)
        If Not HandleSaveValues() Then
            Dim VM = TryCast(DataContext, BuchungsbemerkungenViewModel)
            If VM IsNot Nothing Then
                MainWindowModel.CurrentContentView = Me
            End If
        End If
    End Sub

    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues AndAlso DataContext IsNot Nothing Then
            Dim VM = TryCast(DataContext, BuchungsbemerkungenViewModel)
            If VM IsNot Nothing Then
                Return VM.Unload_VorgabewerteSaveValues(grdBuchungsbemerkungen)
            End If
        End If
        ' Returning True when saving is switched off or no BuchungsbemerkungenViewModel is bound
        ' lets the unload go ahead.
        Return True
    End Function

End Class
