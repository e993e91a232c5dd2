Imports System.ComponentModel
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Partial Public Class NummernkreiseView

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        'Closing Event bei nicht punktuellem Laden lauscht via s.g. Views direkt an den Event Einstellungswindow_Closing.
        'ReleaseState auf den Close Button lauscht ViewControl auf derzeitigen Content etwas umständlicher hier  
        'VorgabeViewControlbase.vb siehe InitializeNew

    End Sub


#Region " UnloadControl : Neben ReleaseState kann nur auf Close Button gelauscht werden."
    ''' <summary>
    ''' The base class runs first, then the values are saved. If saving reports False, this view is
    ''' made the current content again so that it stays visible.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As System.EventArgs)

        ' Vorgabewerte in Datenbank speichern
        MyBase.UnloadControl(sender, e)
        If Not HandleSaveValues() Then
            If Me.DataContext IsNot Nothing Then
                Dim _objNummernkreiseVM As NummernkreiseViewModel = TryCast(Me.DataContext, NummernkreiseViewModel)
                If _objNummernkreiseVM IsNot Nothing Then
                    'currentContentView: visible: WeakReference
                    MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If

    End Sub


    Private Sub NummernkreiseView_MainWindowClosing(sender As Object, e As CancelEventArgs) Handles MyBase.MainWindowClosing

        ' A failed save cancels closing the main window, so that unsaved values are kept.
        If Not HandleSaveValues() Then
            e.Cancel = True
        End If

    End Sub


    ''' <summary>
    ''' Returns True when there is nothing to save here, so closing goes ahead. That covers saving
    ''' turned off, no DataContext, or a DataContext of another type.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues _
                AndAlso Me.DataContext IsNot Nothing Then
            Dim _objNummernkreiseVM As NummernkreiseViewModel = TryCast(Me.DataContext, NummernkreiseViewModel)
            If _objNummernkreiseVM IsNot Nothing Then
                'Tabelle: Vorgabe_allgemein , Vorgabe_Nummernkreis
                Return _objNummernkreiseVM.Unload_VorgabewerteSaveValues()
            End If
        End If
        Return True
    End Function
#End Region

End Class
