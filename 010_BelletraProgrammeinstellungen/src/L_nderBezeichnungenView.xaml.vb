' Hosts the country name grid and saves pending changes when the view is unloaded or the main
' window closes. Both paths go through HandleSaveValues. If it returns False, unloading makes this
' view the current content again and closing is cancelled.
Imports System.ComponentModel

Partial Public Class LänderBezeichnungenView
  Inherits Schnittstellen.VorgabeViewControl

#Region "Konstruktor"
  Public Sub New()
    InitializeComponent()

  End Sub
#End Region 'Konstruktor

#Region "Methoden"
  Protected Overrides Sub UnloadControl(ByVal sender As Object, ByVal e As System.EventArgs)
    MyBase.UnloadControl(sender, e)

    If Not HandleSaveValues() Then MainWindowModel.CurrentContentView = Me
  End Sub

  Private Sub LänderBezeichnungenView_MainWindowClosing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.MainWindowClosing
    If Not HandleSaveValues() Then e.Cancel = True
  End Sub

  Private Function HandleSaveValues() As Boolean
    ' Speichere ...
    If VorgabeViewSaveValues AndAlso Not DataContext Is Nothing Then
      Dim vm As LänderBezeichnungenViewModel = TryCast(DataContext, LänderBezeichnungenViewModel)

      If Not vm Is Nothing Then
        Return vm.Unload_VorgabewerteSaveValues(grdLänder)
      End If
    End If

    ' Saving switched off, no DataContext, or a DataContext of another type all count as success.
    Return True
  End Function
#End Region
End Class
