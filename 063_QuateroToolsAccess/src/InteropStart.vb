Imports System.Windows.Forms
Imports Quatero.Basis.Forms
Imports Quatero.Tools.Pizza
Imports Quatero.Tools.Einheitenumrechner

Public Class InteropStart
	Inherits System.ComponentModel.Component

#Region " =================== Members =================== "

	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Shared by all instances, so every caller reuses one pizza manager. WithEvents hooks the
	''' shared handler whenever a manager is assigned.
	''' </summary>
	Private Shared WithEvents frmManagerPizza As FormManager

	Private Shared WithEvents frmManagerUmrechner As FormManager

#End Region

#Region " =================== Konstruktoren =================== "

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New(ByVal container As System.ComponentModel.IContainer)
		' Runs InitializeComponent first, so components exists before the container holds this
		' instance.
		MyClass.New()

		If container IsNot Nothing Then
			container.Add(Me)
		End If

	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()

		InitializeComponent()

	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			' Base cleanup still runs if disposing components throws.
			MyBase.Dispose(disposing)
		End Try
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		components = New System.ComponentModel.Container()
	End Sub

#End Region

#Region " =================== Methoden =================== "

	''' <summary>
	''' Öffnet das angefragte Pizza-Formular.
	''' </summary>
	''' <param name="frm">Zu öffnendes Formular</param>
	Private Sub OpenPizzaForm(ByVal frm As Form)

		' A manager is built only on the first call, or the first after its loop ended. Later
		' forms go to the existing manager.
		If frmManagerPizza Is Nothing Then
			frmManagerPizza = New FormManager(frm)
		Else
			frmManagerPizza.ShowForm(frm)
		End If

	End Sub

	''' <summary>
	''' Delegierter Callback, falls ein Pizza-Fenster geschlossen worden ist.
	''' </summary>
	Private Shared Sub frmManagerPizza_MessageLoopExit() Handles frmManagerPizza.MessageLoopExit
		' Clearing the field unhooks the handler, and the next OpenFormPizza builds a new manager
		' instead of reusing one whose loop has ended.
		frmManagerPizza = Nothing
	End Sub

	''' <summary>
	''' Öffnet das Pizza-Formular.
	''' </summary>
	Public Sub OpenFormPizza()

		' Neues Formular instanzieren
		Dim frm As New frmPizza

		' Neues Formular öffnen
		OpenPizzaForm(frm)

	End Sub

	''' <summary>
	''' Öffnet das angefragte Umrechner-Formular.
	''' </summary>
	''' <param name="frm">Zu öffnendes Formular</param>
	Private Sub OpenUmrechnerForm(ByVal frm As Form)

		If frmManagerUmrechner Is Nothing Then
			frmManagerUmrechner = New FormManager(frm)
		Else
			frmManagerUmrechner.ShowForm(frm)
		End If

	End Sub

	''' <summary>
	''' Delegierter Callback, falls ein Umrechner-Fenster geschlossen worden ist.
	''' </summary>
	Private Shared Sub frmManagerUmrechner_MessageLoopExit() Handles frmManagerUmrechner.MessageLoopExit
		' Same reset as for the pizza manager.
		frmManagerUmrechner = Nothing
	End Sub

	''' <summary>
	''' Öffnet das Einheitenumrechner-Formular.
	''' </summary>
	Public Sub OpenFormUmrechner()

		' Neues Formular instanzieren
		Dim frm As New frmEinheitenumrechner

		' Neues Formular öffnen
		OpenUmrechnerForm(frm)

	End Sub

#End Region

End Class
