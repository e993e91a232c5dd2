''' <summary>
''' Form whose Load creates a detail manager bound to the form and a tree manager over trvQuerys,
''' then builds the tree; each button hands its work to the detail manager.
''' </summary>
Public Class SQLQueryAusführen

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub SQLQueryAusführen_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.LoadData()
    End Sub

    Private Sub SQLQueryAusführen_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub LoadData()
        ' The detail manager is created first because the tree manager receives it in its
        ' constructor.
        Me.DetailManager = New SQLQueryDetailManager(Me)
        Me.BaumManager = New SQLQueryBaumManager(Me.trvQuerys, Me.DetailManager)

        Me.BaumManager.BaumAufbauen()
    End Sub

    Private Sub btnAusführen_Click(sender As System.Object, e As System.EventArgs) Handles btnAusführen.Click
        Me.DetailManager.ExecuteQuery()
    End Sub

    Private Sub btnErgebnisExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnErgebnisExcel.Click
        Me.DetailManager.ExcelExport()
    End Sub

    Private Sub btnVorschau_Click(sender As System.Object, e As System.EventArgs) Handles btnVorschau.Click
        ' Calls the same method as btnDrucken, differing only by passing True.
        Me.DetailManager.Drucken(True)
    End Sub

    Private Sub btnDrucken_Click(sender As System.Object, e As System.EventArgs) Handles btnDrucken.Click
        Me.DetailManager.Drucken(False)
    End Sub

    ''' <summary>
    ''' Both properties are assigned in LoadData on Load, and the button handlers depend on them.
    ''' </summary>
    Public Property BaumManager As SQLQueryBaumManager
    Public Property DetailManager As SQLQueryDetailManager
End Class
