Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class AdressGruppenView : Inherits VorgabeViewControl

#Region "Eigene Events"

    ''' <summary>
    ''' Behandelt die Unload-Methode der Klasse View
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)

        MyBase.UnloadControl(sender, e)

        '-->Daten speichern
        If Not HandleSaveValues() Then
            '-->Fehlermeldung --> Anwender in der Maske halten
            MainWindowModel.CurrentContentView = Me
        End If

    End Sub

    ''' <summary>
    ''' Behandelt das Event, welches festellt, ob das das Hauptfenster geschlossen werden kann
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub View_MainWindowClosing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.MainWindowClosing

        ' A failed save cancels closing the main window so the unsaved rows are not lost.
        If Not HandleSaveValues() Then
            '-->ProgClose wird abgebrochen
            e.Cancel = True
        End If

    End Sub

#End Region

#Region " New & Unload (Überschreiben von Basisklasse) "

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

#End Region

#Region " Eigene Methoden "

    ''' <summary>
    ''' Returns False only when the view model rejects the grid's values; with saving switched off
    ''' or no matching view model it returns True, so leaving or closing goes ahead.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean

        If VorgabeViewSaveValues Then
            If DataContext IsNot Nothing Then
                Dim MyDataContext As AdressGruppenViewModel = TryCast(DataContext, AdressGruppenViewModel)
                If MyDataContext IsNot Nothing Then Return MyDataContext.Unload_VorgabewerteSaveValues(grdAdrGruppen)
            End If
        End If

        Return True

    End Function

#End Region

End Class
