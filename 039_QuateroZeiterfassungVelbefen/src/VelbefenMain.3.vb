' Part of the main form: the constructor builds the controls and shows the product version in the
' title bar, and the Load handler clears pending messages before calling LoadData.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms

Partial Public Class VelbefenMain
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Variablen"
    Dim dt As New DataTable
    Dim dt_Personal As New DataTable
    Dim dt_KstAuswahl As New DataTable
    Dim dt_AZModell As New DataTable
    Dim dt_Wochenint As New DataTable
    Dim dt_Tagesabw As New DataTable
    Private objVelbefenServiceProvider As New ServiceProvider
#End Region

#Region "Subs"
    Public Sub New()

        InitializeComponent()
        Me.Text = "Quatero Cloud - Version: " & Me.ProductVersion
    End Sub

    Private Sub VelbefenMain_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Processes any window messages already queued before LoadData starts.
        Application.DoEvents()
        LoadData()
    End Sub
#End Region

End Class
