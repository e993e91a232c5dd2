''' <summary>
''' Code-behind that, on unload, saves the view model's search-range settings when the base view's
''' save flag is set. HandleSaveValues returns True when no save is requested or no matching view
''' model is bound; otherwise it returns the save result. If saving fails, the control sets itself
''' back as the main window's current content view. The user then stays on this page rather than
''' leaving with values that were not written.
''' </summary>
Public Class Artikel_VonBisSucheView

    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        If HandleSaveValues() = False Then
            If Not Me.DataContext Is Nothing Then
                Dim mDataContext As Artikel_VonBisSucheViewModel
                mDataContext = TryCast(Me.DataContext, Artikel_VonBisSucheViewModel)

                If Not mDataContext Is Nothing Then
                    MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If

    End Sub

    Private Function HandleSaveValues() As Boolean
        'Wenn man das Fenster mit Speichern verlässt
        If VorgabeViewSaveValues Then
            If Not Me.DataContext Is Nothing Then
                Dim mDataContext As Artikel_VonBisSucheViewModel
                mDataContext = TryCast(Me.DataContext, Artikel_VonBisSucheViewModel)

                If Not mDataContext Is Nothing Then
                    Return mDataContext.Unload_VorgabewerteSaveValues()
                End If
            End If
        End If


        Return True
    End Function


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

End Class
