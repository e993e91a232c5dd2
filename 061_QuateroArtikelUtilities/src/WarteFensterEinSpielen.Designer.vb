<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WarteFensterEinSpielen
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WarteFensterEinSpielen))
        Me.lblWarten = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblAnzahl = New System.Windows.Forms.Label()
        Me.tbxProtokoll = New Quatero.Controls.EvrovanTextBox()
        Me.SuspendLayout()
        '
        'lblWarten
        '
        resources.ApplyResources(Me.lblWarten, "lblWarten")
        Me.lblWarten.Name = "lblWarten"
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        '
        'lblAnzahl
        '
        resources.ApplyResources(Me.lblAnzahl, "lblAnzahl")
        Me.lblAnzahl.Name = "lblAnzahl"
        '
        'tbxProtokoll
        '
        resources.ApplyResources(Me.tbxProtokoll, "tbxProtokoll")
        Me.tbxProtokoll.Name = "tbxProtokoll"
        Me.tbxProtokoll.EvrovanDataBoundProzentBox = False
        Me.tbxProtokoll.EvrovanFormatEnabled = False
        Me.tbxProtokoll.EvrovanFormatString = "#,##0.00"
        Me.tbxProtokoll.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxProtokoll.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxProtokoll.EvrovanOnFocusTextSelected = False
        Me.tbxProtokoll.EvrovanProzentAusgabeAktivieren = False
        Me.tbxProtokoll.EvrovanProzentText = "0,00000"
        Me.tbxProtokoll.EvrovanWinContextMenuEnabled = True
        '
        'WarteFensterEinSpielen
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tbxProtokoll)
        Me.Controls.Add(Me.lblAnzahl)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblWarten)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "WarteFensterEinSpielen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblWarten As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblAnzahl As System.Windows.Forms.Label
    Friend WithEvents tbxProtokoll As Quatero.Controls.EvrovanTextBox
End Class
