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

    ' Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    ' Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    ' Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(WarteFensterEinSpielen))
        lblWarten = New Label()
        Timer1 = New Timer(components)
        BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        ProgressBar1 = New ProgressBar()
        lblAnzahl = New Label()
        SuspendLayout()
        ' 
        ' lblWarten
        ' 
        resources.ApplyResources(lblWarten, "lblWarten")
        lblWarten.Name = "lblWarten"
        ' 
        ' ProgressBar1
        ' 
        resources.ApplyResources(ProgressBar1, "ProgressBar1")
        ProgressBar1.Name = "ProgressBar1"
        ProgressBar1.Style = ProgressBarStyle.Marquee
        ' 
        ' lblAnzahl
        ' 
        resources.ApplyResources(lblAnzahl, "lblAnzahl")
        lblAnzahl.Name = "lblAnzahl"
        ' 
        ' WarteFensterEinSpielen
        ' 
        resources.ApplyResources(Me, "$this")
        Controls.Add(lblAnzahl)
        Controls.Add(ProgressBar1)
        Controls.Add(lblWarten)
        FormBorderStyle = FormBorderStyle.Fixed3D
        MaximizeBox = False
        Name = "WarteFensterEinSpielen"
        EvrovanFormBackupLeft = 15
        EvrovanFormBackupTop = 15
        TopMost = True
        ResumeLayout(False)

    End Sub

    Friend WithEvents lblWarten As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents lblAnzahl As Windows.Forms.Label
End Class
