' A preview form for the parent export that shows the generated text in a rich text box and keeps
' a copy in ExportText. The caller drives a toolbar progress bar: setMaxTSPB starts it and
' plusOneTSPB advances it. The refresh button and the "all or 10" button pass their actions to the
' parent.
Imports Quatero.Basis.Lizenz
Imports Quatero.Basis.Meldung
Public Class ZeitErfExportVorschau

#Region "Fields"
    Private Property Main As ZeitErfExport

    Private _ExportText As String
    Private _ExportBln As Boolean = False
#End Region

#Region "Properties"
    Public Property ExportText() As String
        Get
            Return _ExportText
        End Get
        Set(ByVal Value As String)
            _ExportText = Value
        End Set
    End Property
    Public Property ExportBln() As Boolean
        Get
            Return _ExportBln
        End Get
        Set(ByVal Value As Boolean)
            _ExportBln = Value
        End Set
    End Property
#End Region
   
#Region "Sub New"
    Public Sub New(ByVal Parent As ZeitErfExport)
        ' Dieser Aufruf ist für Windows Form-Designer erforderlich.
        InitializeComponent()
        Main = Parent
    End Sub

#End Region

#Region "Methods"


    Private Sub cmdAktualisieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAktualisieren.Click
        Main.Aktualisieren()
    End Sub
    Public Sub SetVorschauText(ByVal str As String)
        rtbVorschau.Clear()
        rtbVorschau.Text = str
        ' The shown text is also kept in ExportText so it can be read without going through the
        ' control.
        Me.ExportText = str
    End Sub
    Public Sub CFGAktiviert(ByVal blnCFGAktiviert As Boolean)
        rtbVorschau.Visible = Not blnCFGAktiviert
        SBNVorschau.Visible = Not blnCFGAktiviert
    End Sub
    ''' <summary>
    ''' Resets the bar and makes it visible; for example, setMaxTSPB(3) followed by three
    ''' plusOneTSPB calls hides it again.
    ''' </summary>
    Public Sub setMaxTSPB(ByVal Max As Integer)
        Me.TSPBVorschau.Value = 0
        Me.TSPBVorschau.Maximum = Max
        Me.TSPBVorschau.Visible = True
    End Sub
    Public Sub plusOneTSPB()
        Me.TSPBVorschau.Value += 1
        ' When Value reaches Maximum, the bar is hidden and set back to 0, ready for the next run.
        If Me.TSPBVorschau.Maximum = Me.TSPBVorschau.Value Then
            Me.TSPBVorschau.Visible = False
            Me.TSPBVorschau.Value = 0
        End If
    End Sub
    Private Sub btnAlleO10Anzeigen_Click(sender As System.Object, e As System.EventArgs) Handles btnAlleO10Anzeigen.Click
        Main.AlleAnzeigenAendern()
        ' The caption also holds the state: after the parent switches the mode, it changes to name
        ' the other choice.
        If btnAlleO10Anzeigen.Text.Equals("Alle anzeigen") Then
            btnAlleO10Anzeigen.Text = "10 anzeigen"
        Else
            btnAlleO10Anzeigen.Text = "Alle anzeigen"
        End If
    End Sub

#End Region

    
End Class
