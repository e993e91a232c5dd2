Imports System.ComponentModel
Imports Quatero.Basis.Forms


Public Class Datanorm_FirmenListe


    ''' <summary>
    ''' The form loads no data itself; callers fill the grid through this.
    ''' </summary>
    Public Function GetGrid() As EvrovanDatanormFirmenGridView
        'Gibt das Grid für Daten und Spaltenüberschriften zurück
        Return Me.grdFirmenliste
    End Function

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub


End Class
