' Hosts a calendar manager window that shows one of four views in a sub-form holder, with toolbar
' buttons choosing the view. Callers obtain the window through Create, which reuses a live
' instance kept in a shared field instead of building a second one. When shown, the window checks
' planner access and closes itself if access is denied. On closing, it empties the holder.
Imports Quatero.Basis

Public Class tpGKalenderManager

#Region "Member"

  ''' <summary>
  ''' Last instance returned by Create; a disposed form here counts as absent, so the next Create
  ''' builds a fresh one.
  ''' </summary>
  Private Shared _ManagerForm As tpGKalenderManager
  Private _AnsichtOption As Quatero.Terminplaner.tpGKalenderManager.AnsichtOption

#End Region

#Region "PublicEnums"

  Public Enum AnsichtOption
    KalenderUndMonteure = 0
    Termine = 1
    Historie = 2
    Konfiguration = 3
  End Enum

#End Region

#Region "Konstruktoren"

  Public Shared Function Create() As tpGKalenderManager

    If _ManagerForm Is Nothing OrElse _ManagerForm.IsDisposed Then
      _ManagerForm = New tpGKalenderManager()
      Return _ManagerForm
    Else
      ' An existing window is restored from minimized and brought to the front rather than
      ' recreated.
      If _ManagerForm.WindowState = FormWindowState.Minimized Then
        _ManagerForm.WindowState = FormWindowState.Normal
      End If
      _ManagerForm.Activate()
      Return _ManagerForm
    End If

  End Function

  Public Sub New()

    ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
    InitializeComponent()

  End Sub

#End Region

#Region "Control-Ereignisse"

  Private Sub tpGKalenderManager_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    ' The check runs on Shown, which fires after the form is first displayed, so a denied user
    ' sees the window open and then close at once.
    If ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Terminplaner, True) = False Then
      Me.Close()
    End If

  End Sub

  Private Sub tpGKalenderManager_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Me.SubFormHolder1.SubForm = Nothing
  End Sub

#End Region

#Region "Methoden"

  Public Sub SetAnsicht(nAnsichtOption As tpGKalenderManager.AnsichtOption)
    ' All four buttons are unchecked first so that at most one ends up checked. A value outside
    ' the enum leaves none checked and keeps the current sub-form, though the stored option still
    ' changes.
    _AnsichtOption = nAnsichtOption
    btnKalenderMonteure.Checked = False
    btnTerminliste.Checked = False
    btnHistorie.Checked = False
    btnKonfiguration.Checked = False
    If nAnsichtOption = AnsichtOption.KalenderUndMonteure Then
      btnKalenderMonteure.Checked = True
      Me.SubFormHolder1.SubForm = New tpGKalenderMonteureKal
    ElseIf nAnsichtOption = AnsichtOption.Termine Then
      btnTerminliste.Checked = True
      Me.SubFormHolder1.SubForm = Nothing
      Me.SubFormHolder1.SubForm = New tpGKalenderTermine
    ElseIf nAnsichtOption = AnsichtOption.Historie Then
      btnHistorie.Checked = True
      Me.SubFormHolder1.SubForm = New tpGKalenderHistorie
    ElseIf nAnsichtOption = AnsichtOption.Konfiguration Then
      btnKonfiguration.Checked = True
      Me.SubFormHolder1.SubForm = New tpGKalenderKonfiguration
    End If
  End Sub

#End Region

#Region "Private"

  Private Sub btnKalenderMonteure_Click(sender As Object, e As System.EventArgs) Handles btnKalenderMonteure.Click
    SetAnsicht(AnsichtOption.KalenderUndMonteure)
  End Sub

  Private Sub btnTerminliste_Click(sender As Object, e As System.EventArgs) Handles btnTerminliste.Click
    SetAnsicht(AnsichtOption.Termine)
  End Sub

  Private Sub btnHistorie_Click(sender As Object, e As System.EventArgs) Handles btnHistorie.Click
    SetAnsicht(AnsichtOption.Historie)
  End Sub

  Private Sub btnKonfiguration_Click(sender As Object, e As System.EventArgs) Handles btnKonfiguration.Click
    SetAnsicht(AnsichtOption.Konfiguration)
  End Sub

#End Region

End Class
