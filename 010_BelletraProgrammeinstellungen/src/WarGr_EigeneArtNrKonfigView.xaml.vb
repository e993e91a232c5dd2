' When the control unloads, asks the bound view model to write the grid's data to the database,
' and makes this view the main window's current content again if that save reports False.
Imports System.Windows.Controls
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class WarGr_EigeneArtNrKonfigView
    Inherits VorgabeViewControl


    Dim objEigeneArtNr As Quatero.Basis.Datenbank.SqlConnectResult

    Protected Overrides Sub UnloadControl(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.UnloadControl(sender, e)
        If (Not Me.HandleSaveValues) Then
            If Me.DataContext IsNot Nothing Then
                Dim tmpVM As WarGr_EigeneArtNrKonfigViewModel = TryCast(Me.DataContext, WarGr_EigeneArtNrKonfigViewModel)
                If tmpVM IsNot Nothing Then
                    Me.MainWindowModel.CurrentContentView = Me
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' The view model's Object result is converted to Boolean here. With VorgabeViewSaveValues off
    ''' or no DataContext, nothing is saved and True is returned.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If Me.VorgabeViewSaveValues AndAlso Me.DataContext IsNot Nothing Then
            Dim tmpVIewModel As WarGr_EigeneArtNrKonfigViewModel = TryCast(Me.DataContext, WarGr_EigeneArtNrKonfigViewModel)
            If tmpVIewModel IsNot Nothing Then
                Return tmpVIewModel.Unload_VorgabewerteSaveValues(grdEigeneArtNr)
            End If
        End If
        Return True
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
