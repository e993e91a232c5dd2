' Opens the program's sub-modules when a main-menu button is chosen. OpenModul picks a module by
' the button key, checks its license and/or access right, and passes the created form to
' FormularÖffnen. FormularÖffnen either makes the form an MDI child of the stored MainForm or
' leaves it as a free window, then shows, restores and activates it. The main form's
' OpenModulInNewWindow flag is read on every placement, so it must be set before any module is
' opened. WPF windows get the same show, restore and activate steps through FormularÖffnenWPF.
Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datenbank

Public Class ModulAufrufe

#Region "Member"

  Private Delegate Sub DelFormSetMDIParent(ByVal frm As Form, ByVal MdiParent As Form)

#End Region

#Region "Properties"

  ''' <summary>
  ''' Must not be Nothing when a form is opened, because both FormularÖffnen overloads dereference
  ''' it.
  ''' </summary>
  Public Property MainForm As MainFormProg

#End Region

#Region "Contructor"

  Public Sub New(ByVal nMainForm As MainFormProg)
    MainForm = nMainForm
  End Sub


#End Region

#Region "Public Methods"

  ' SHA-269 Methode: OpenModul
  ' Zweck: Öffnen Sie jeweils ein Subprogramm
  Public Sub OpenModul(hmButton As HauptmenüButton)
    Dim FileName = RegistryStr.GetSetting(RegistrySection.Global, "ProgrammMDE", "")

    ' A key with no matching case opens nothing.
    Select Case hmButton.ButtonKey

      Case "Adressen"
        If RegistrierungOnline.ModulFreigeschalten(Registrierung.Modul.Adressen, True) Then
          If ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Adreß_Kundendatei, True) Then
            FormularÖffnen(Adressen.AdrMain.CreateAdressen(), hmButton)
          End If
        End If

      Case "Personal"
        ' Staff needs only the right to view staff; no module license is checked.
        If ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Personal_ansehen, True) Then
          FormularÖffnen(Adressen.AdrMain.CreatePersonal(), hmButton)
        End If

      Case "Terminplaner"
        If RegistrierungOnline.ModulFreigeschalten(Registrierung.Modul.Terminplaner, True) Then
          If ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Terminplaner, True) Then
            FormularÖffnen(Terminplaner.tpMain.Create(), hmButton)
          End If
        End If

      Case "Onlineaufträge"
        If RegistrierungOnline.ModulFreigeschalten(Registrierung.Modul.Onlineaufträge, True) Then
          FormularÖffnen(ABA_Online.AuftragFuerWebService.Create(), hmButton)
        End If

      Case "Kundendienst"
        If RegistrierungOnline.ModulFreigeschalten(Registrierung.Modul.Kundendienst, True) Then
          If ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Zusatzmodul_Kundendienst, True) Then
            FormularÖffnen(Kundendienst.KDMain.Create(), hmButton)
          End If
        End If

      Case "Auftragsannahme"
        If RegistrierungOnline.ModulFreigeschalten(Registrierung.Modul.Auftragsannahme, True) Then
          ' This module starts through a new interop object instead of a form, so the window
          ' placement rules do not apply and no access right is checked.
          StarteAuftragsannahmeInterop().OpenAuftragsannahmeMain()
        End If

      Case "Kreditoren"
        ' Uses the overload without a button, so only the main form's flag decides placement;
        ' neither a license nor an access right is checked here.
        FormularÖffnen(Kreditoren.KrediVerw.Create())

      Case "Bugliste"
        FormularÖffnen(Adressen.AdrBugListe.Create(), hmButton)

    End Select
  End Sub

  Public Sub FormularÖffnen(frm As Form, hmButton As HauptmenüButton)
    ' A Create call that yields Nothing ends here without any message.
    If frm Is Nothing Then Exit Sub

    If InNeuemFensterÖffnen(hmButton) Then
      ' With no MDI parent the form opens as its own top-level window.
      frm.MdiParent = Nothing
    Else ' Option 1: Öffne Form im gleichen MDI Parent-Container

      frm.MdiParent = MainForm

    End If

    ' Öffne Form anzeigen
    ShowForm(frm)
  End Sub

  Public Sub FormularÖffnen(frm As Form)
    If frm Is Nothing Then Exit Sub

    If MainForm.OpenModulInNewWindow Then
      frm.MdiParent = Nothing
    Else ' Option 1: Öffne Form im gleichen MDI Parent-Container

      frm.MdiParent = MainForm

    End If

    ' Öffne Form anzeigen
    ShowForm(frm)
  End Sub

  Public Sub FormularÖffnenWPF(win As System.Windows.Window)

    If win Is Nothing Then Exit Sub

    win.Show()

    ' StartUp: Immer initialisieren
    If win.WindowState = System.Windows.WindowState.Minimized Then
      win.WindowState = System.Windows.WindowState.Normal
    End If

    win.Activate()

  End Sub

#End Region

#Region "Private Methods"

  Private Sub SetMDIParent(frm As Form, MdiParent As Form)
    frm.MdiParent = MdiParent
  End Sub

  Private Sub ShowForm(frm As Form)
    frm.Show()

    ' StartUp: Immer initialisieren
    If frm.WindowState = FormWindowState.Minimized Then frm.WindowState = FormWindowState.Normal

    frm.Activate()

  End Sub

  Private Function InNeuemFensterÖffnen(hmButton As HauptmenüButton) As Boolean
    ' Neues Fenster durch Übergabeparameter
    If MainForm.OpenModulInNewWindow Then Return True

    ' Neues Fenter durch Button-Parmaeter
    If hmButton.NeuesFenster Then Return True

    Return False
  End Function

  Private Function StarteAuftragsannahmeInterop() As Auftragsannahme.Access.InteropStart
    ' Each call creates a new interop instance; none is kept between calls.
    Dim AuftragsannahmeInterop As New Auftragsannahme.Access.InteropStart
    Return AuftragsannahmeInterop
  End Function

#End Region

End Class
