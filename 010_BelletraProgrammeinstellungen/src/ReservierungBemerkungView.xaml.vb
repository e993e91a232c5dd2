' Code-behind for the reservation remark settings view. When the control unloads, it asks its view
' model to save the values in the grid. If that save fails, it sets itself back as the main
' window's current content, so the user stays on the page.
Imports System.Windows.Controls.Primitives
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Belletra.Basis.Datenbank.Libras
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Partial Public Class ReservierungBemerkungView

	Private objBemerkung As SqlConnectResult

	Public Sub New()

		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.

	End Sub

	Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
		MyBase.UnloadControl(sender, e)

		' HandleSaveValues returns False only when saving was requested, the DataContext is a
		' ReservierungBemerkungViewModel and that model reports a failed save.
		If HandleSaveValues() = False Then

			If Me.DataContext IsNot Nothing Then
				Dim myModel = TryCast(Me.DataContext, ReservierungBemerkungViewModel)
				If myModel IsNot Nothing Then
					' Making this view current again undoes the navigation away from it, so the
					' unsaved input stays visible.
					MyBase.MainWindowModel.CurrentContentView = Me
				End If
			End If

		End If

	End Sub

	''' <summary>
	''' Returns True when saving is not requested, when there is no DataContext or when it is
	''' another type; all of these let the unload go on.
	''' </summary>
	Private Function HandleSaveValues() As Boolean
		If MyBase.VorgabeViewSaveValues = True Then
			If Me.DataContext IsNot Nothing Then
				Dim myModel = TryCast(Me.DataContext, ReservierungBemerkungViewModel)
                If myModel IsNot Nothing Then
                    Return myModel.Unload_VorgabewerteSaveValues(grdReservierungBemerkung)

                End If
			End If
		End If
		Return True
	End Function

End Class
