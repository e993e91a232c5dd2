Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry

''' <summary>
''' Each box holds one global default named by its VorgabeKey.
''' </summary>
Public Class frmFirmendatenGlobal

    ''' <summary>
    ''' InitializeComponent must run first so LoadFormular finds the controls.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call Me.LoadFormular()

    End Sub
    Private Sub frmFirmendatenGlobal_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        If VorgabeFormSaveValues Then

        End If

    End Sub
    Private Sub LoadFormular()

        'nothing todo


    End Sub

End Class
