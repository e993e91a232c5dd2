Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class AdressSelektionenView : Inherits VorgabeViewControl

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

        ' A failed save cancels closing the main window so unsaved values remain for correction.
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
    ''' Returns False only when the view model rejects the values of grdSelektionen; with saving
    ''' switched off or no matching view model it returns True and leaving or closing proceeds.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean

        If VorgabeViewSaveValues Then
            If DataContext IsNot Nothing Then
                Dim MyDataContext As AdressSelektionenViewModel = TryCast(DataContext, AdressSelektionenViewModel)
                If MyDataContext IsNot Nothing Then Return MyDataContext.Unload_VorgabewerteSaveValues(grdSelektionen)
            End If
        End If

        Return True

    End Function

#End Region

End Class
