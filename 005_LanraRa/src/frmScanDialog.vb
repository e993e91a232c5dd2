' Dialog for choosing batch or single-page scanning and a scan profile, then starting the scan
' with Elo.ELO_StartScan using two integer codes read from its controls. The two option buttons
' are kept as a pair by their change handlers, and two properties turn control state into codes
' and back. The flags blnScanDialogIsOpen and blnScanDialogAbbruch live outside this class; they
' are set on load, on cancel and on closing.
Imports System.ComponentModel

Partial Public Class frmScanDialog

	Public Sub New()
		MyBase.New()

        PureComponents.EntrySet.Extenders.Licensing.RunTimeLicenseKey = "XXXX-XXXX-XXXX-XXXX-XXXX-XXXX-XXXX-XXXX"

		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
	End Sub
	
	''' <summary>
	''' Sets the cancel flag, waits one second, then closes. Errors are ignored, so the close still
	''' runs if the wait fails.
	''' </summary>
	Private Sub btnAbbruch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbruch.Click
		
		On Error Resume Next
		
		blnScanDialogAbbruch = True
		SecondsWait((1))
		Me.Close()
		
	End Sub
	
	''' <summary>
	''' Both properties are read at click time, so the scan gets the codes for what is currently
	''' selected. The form closes even if the call fails.
	''' </summary>
	Private Sub btnScannen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScannen.Click
		
		On Error Resume Next
		
        Elo.ELO_StartScan(intStapelOderEinzel, intScanProfil)

		Me.Close()
		
	End Sub
	
	''' <summary>
	''' Setting the other button raises its handler, which writes back a value this button already
	''' holds, so the chain ends after one round.
	''' </summary>
	Private Sub optEinzelseitenscan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEinzelseitenscan.CheckedChanged
		
		On Error Resume Next
		
		If optEinzelseitenscan.Checked = True Then
			optStapelscan.Checked = False
		Else
			optStapelscan.Checked = True
		End If
		
	End Sub
	
	Private Sub optStapelscan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStapelscan.CheckedChanged
		
		On Error Resume Next
		
		If optStapelscan.Checked = True Then
			optEinzelseitenscan.Checked = False
		Else
			optEinzelseitenscan.Checked = True
		End If
		
	End Sub
	
	''' <summary>
	''' Shows the Elo window normally so the scanner-selection click can be made, then minimizes it
	''' again.
	''' </summary>
	Private Sub btnScannerAuswahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScannerAuswahl.Click
		
		On Error Resume Next
		
        Elo.ELO_BringToFront()
        Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.NORMAL)
        Elo.ELO_ClickOn(Elo.TypeELO_ClickOn.SelScanner)
        Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.MINIMIZE)
		
	End Sub
	
	''' <summary>
	''' Returns 0 to 4 from the combo text, for example "mit Profil 3 scannen" gives 3. Unmatched
	''' text returns the default 0, the same as preview. The setter leaves the text unchanged for
	''' values outside 0 to 4.
	''' </summary>
	Public Property intScanProfil() As Integer
		Get
			
            Select Case cboScanProfil.Text
                Case "mit Vorschau scannen"
                    intScanProfil = 0
                Case "mit Profil 1 scannen"
                    intScanProfil = 1
                Case "mit Profil 2 scannen"
                    intScanProfil = 2
                Case "mit Profil 3 scannen"
                    intScanProfil = 3
                Case "mit Profil 4 scannen"
                    intScanProfil = 4
            End Select
			
		End Get
		Set(ByVal Value As Integer)
			
            Select Case Value
                Case 0
                    cboScanProfil.Text = "mit Vorschau scannen"
                Case 1
                    cboScanProfil.Text = "mit Profil 1 scannen"
                Case 2
                    cboScanProfil.Text = "mit Profil 2 scannen"
                Case 3
                    cboScanProfil.Text = "mit Profil 3 scannen"
                Case 4
                    cboScanProfil.Text = "mit Profil 4 scannen"
            End Select
			
		End Set
	End Property
	
	Public Property intStapelOderEinzel() As Integer
		Get
			
			' Batch is checked first, so it takes precedence if both buttons are on.
			If optStapelscan.Checked = True Then
				intStapelOderEinzel = 1 'Stapel scannen
			ElseIf optEinzelseitenscan.Checked = True Then 
				intStapelOderEinzel = 2 'Einzelseiten scannen
			Else
				intStapelOderEinzel = 0
			End If
			
		End Get
		Set(ByVal Value As Integer)
			
            Select Case Value
                Case 1
                    optStapelscan.Checked = True
                    optEinzelseitenscan.Checked = False
                Case 2
                    optStapelscan.Checked = False
                    optEinzelseitenscan.Checked = True
                Case 0
                    optStapelscan.Checked = False
                    optEinzelseitenscan.Checked = False
            End Select
			
		End Set
	End Property
	
	
	''' <summary>
	''' Clears any earlier cancel so it does not carry into this session.
	''' </summary>
	Private Sub frmScanDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		blnScanDialogIsOpen = True
		blnScanDialogAbbruch = False
		
	End Sub
	
	Private Sub frmScanDialog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		
		blnScanDialogIsOpen = False
		
	End Sub
	
	Private Sub frmScanDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
		
		' Gives the dialog focus once it is visible.
		Me.Activate()
		
	End Sub
End Class
