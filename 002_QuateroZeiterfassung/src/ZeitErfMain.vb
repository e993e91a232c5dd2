' Hosts the time-tracking module's main window: a single shared instance is created through
' CreateZeiterfMain, which reads the licence tier and sets the window title. A left-hand button
' bar swaps content panels into SubMain.SubForm. Each panel switch records the active panel in
' objZeitErfSubForm and highlights its button through CheckMenu. That recorded panel decides what
' is refreshed after the settings dialog and what is saved on closing. The selected employee
' number is read from the registry on Load and written back on FormClosing.
Imports Quatero.Zeiterfassung.ZeitErfConnect
Imports Quatero.Basis.Forms
Imports System.ComponentModel
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Public Class ZeitErfMain
  Inherits EvrovanForm


  ''' <summary>
  ''' Shared single instance. CreateZeiterfMain builds a new one only when this is Nothing or
  ''' already disposed.
  ''' </summary>
  Shared m_ZeitErfMain As ZeitErfMain
  ''' <summary>
  ''' Tracks which panel is shown in SubMain, so FormClosing and AktCurrentSubForm know which type
  ''' to cast SubMain.SubForm to.
  ''' </summary>
  Dim objZeitErfSubForm As ZeitErfSubForm
  ''' <summary>
  ''' Selected employee number. It is restored from the registry on Load (default -1 when nothing is
  ''' stored) and saved again on FormClosing.
  ''' </summary>
  Property PersonalNr As Integer
  ''' <summary>
  ''' Shared provider handed to the MobileZeiten panel. CreateZeiterfMain replaces it on every call,
  ''' even when it returns the existing form.
  ''' </summary>
  Protected Friend Shared Property MobileZEProvider As MobileZeiterfassungApp.Allgemein.ZFAppAustauschProvider

  ''' <summary>
  ''' Returns the existing open form unchanged, or builds a new one whose licence count and title
  ''' come from ZeiterfFreigeschalten.
  ''' </summary>
  Public Shared Function CreateZeiterfMain(ByVal intlizenz As Integer) As ZeitErfMain
    Dim intTmpLizenzAnzahl As Integer
    Dim blnFreigeschaltet As Boolean = ZeiterfFreigeschalten(intTmpLizenzAnzahl)
    MobileZEProvider = New MobileZeiterfassungApp.Allgemein.ZFAppAustauschProvider(False)

    If m_ZeitErfMain Is Nothing OrElse m_ZeitErfMain.IsDisposed Then
      m_ZeitErfMain = New ZeitErfMain
      If Not blnFreigeschaltet Then
        m_ZeitErfMain.Close()
        Return Nothing
      Else
        ' A negative tier becomes 5 users. For example, -5 gives LizenzAnz 5 and the test title,
        ' 20 gives the title "lizenziert für 20 Mitarbeiter", and 99 keeps the designer's title.
        m_ZeitErfMain.LizenzAnz = IIf(intTmpLizenzAnzahl < 0, 5, intTmpLizenzAnzahl)
        If Not intTmpLizenzAnzahl = 99 Then
          If intTmpLizenzAnzahl < 0 Then
            m_ZeitErfMain.Text = "Zeiterfassung - zum Testen mit 5 Mitarbeitern lizenziert"
          Else
            m_ZeitErfMain.Text = String.Format("Zeiterfassung - lizenziert für {0} Mitarbeiter", intTmpLizenzAnzahl)
          End If
        End If

        Return m_ZeitErfMain
      End If
    Else
      Return m_ZeitErfMain
    End If
  End Function

  ''' <summary>
  ''' Checks the registration modules from the largest tier down, so the first unlocked one wins.
  ''' The user count comes back through the ByRef argument. When no module matches it falls back to
  ''' -5, and every branch returns True.
  ''' </summary>
  Private Shared Function ZeiterfFreigeschalten(ByRef intZeitErf_Lizenz As Integer) As Boolean
    If Basis.Registrierung.SubModulFreigeschalten(Basis.Registrierung.Modul.Zeiterfassung_UnbegrenztUser, False) Then
      intZeitErf_Lizenz = 99
      Return True
    ElseIf Basis.Registrierung.SubModulFreigeschalten(Basis.Registrierung.Modul.Zeiterfassung_75User, False) Then
      intZeitErf_Lizenz = 75
      Return True
    ElseIf Basis.Registrierung.SubModulFreigeschalten(Basis.Registrierung.Modul.Zeiterfassung_50User, False) Then
      intZeitErf_Lizenz = 50
      Return True
    ElseIf Basis.Registrierung.SubModulFreigeschalten(Basis.Registrierung.Modul.Zeiterfassung_20User, False) Then
      intZeitErf_Lizenz = 20
      Return True
    ElseIf Basis.Registrierung.SubModulFreigeschalten(Basis.Registrierung.Modul.Zeiterfassung_10User, False) Then
      intZeitErf_Lizenz = 10
      Return True
    ElseIf Basis.Registrierung.SubModulFreigeschalten(Basis.Registrierung.Modul.Zeiterfassung_5User, False) Then
      intZeitErf_Lizenz = 5
      Return True
    Else
      intZeitErf_Lizenz = -5
      Return True
    End If
  End Function

  ''' <summary>
  ''' The mobile button appears only when the provider returns a non-empty password. The
  ''' deleteOldLogs(90) call runs on each construction of the form.
  ''' </summary>
  Sub New()
    ' This call is required by the Windows Form Designer.
    InitializeComponent()
    If Not UtilString.IsStringLeer(MobileZeiterfassungApp.Allgemein.ZFAppAustauschProvider.GetPWD) Then
      btnMobileZE.Visible = True
    End If
    ZeitErfAllgemein.deleteOldLogs(90)
    ' Add any initialization after the InitializeComponent() call.
  End Sub

  ''' <summary>
  ''' Runs the address check, restores the last selected employee, and opens the bookings panel as
  ''' the starting view. Any exception here is swallowed.
  ''' </summary>
  Private Sub ZeitErfMain_Load(sender As Object, e As EventArgs) Handles Me.Load
    Try

      ZeitErfKonfMonteure.CheckAdressenForNewAdress()

      PersonalNr = Basis.Registry.RegistryInt.GetSetting(Basis.Registry.RegistrySection.Zeiterfassung, "SelectedMitarbeiterNr", -1)


      Dim objSubForm As New ZeitErfBuchungen(Me)
      Me.SubMain.SubForm = objSubForm
      Me.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfBuchungen
      objZeitErfSubForm = ZeitErfSubForm.Buchungen

    Catch exx As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Holding Ctrl+Shift while clicking opens the program log list instead of the options dialog. In
  ''' both cases AktCurrentSubForm runs afterwards, so the bookings panel reloads once the modal
  ''' dialog closes.
  ''' </summary>
  Private Sub btnEinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEinstellungen.Click
    Try
      Cursor.Current = Cursors.AppStarting

      If My.Computer.Keyboard.ShiftKeyDown And My.Computer.Keyboard.CtrlKeyDown Then
        Dim ProgLog As New ZeitErfProglogList()
        ProgLog.ShowDialog()
      Else
        Basis.Vorgaben.ProgramOptionsAufruf.OpenProgramOptions("Zeiterfassung", "", "", "", True, Nothing, Basis.Vorgaben.ProgramOptionsNavBaum.Evrovan)
      End If
      AktCurrentSubForm()

    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Cursor.Current = Nothing
    End Try

  End Sub

  ''' <summary>
  ''' Opens the options dialog directly on the working-time-model page. It does not change the panel
  ''' or the button highlighting.
  ''' </summary>
  Private Sub btnArbeitszeitmodell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArbeitszeitmodell.Click
    Try
      Quatero.Basis.Vorgaben.ProgramOptionsAufruf.OpenProgramOptions("Zeiterfassung", "Arbeitszeiten", "Arbeitszeitmodelle", "", True, Nothing)
    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Cursor.Current = Nothing
    End Try

  End Sub

  ''' <summary>
  ''' Every panel button follows the same steps: build a fresh panel instance, place it in SubMain,
  ''' set the help context, record the panel kind, and highlight the button.
  ''' </summary>
  Private Sub btnBuchung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuchung.Click
    Try
      Cursor.Current = Cursors.AppStarting

      Dim objSubForm As New ZeitErfBuchungen(Me)
      Me.SubMain.SubForm = objSubForm
      Me.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfBuchungen

      objZeitErfSubForm = ZeitErfSubForm.Buchungen
      CheckMenu(1)

    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Cursor.Current = Nothing
    End Try
  End Sub

  Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

    Try
      Cursor.Current = Cursors.AppStarting

      Dim objSubForm As New ZeitErfImport
      Me.SubMain.SubForm = objSubForm
      Me.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfZeitenImport


      objZeitErfSubForm = ZeitErfSubForm.Import
      CheckMenu(3)

    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Cursor.Current = Nothing
    End Try
  End Sub

  ''' <summary>
  ''' The permission check runs before the panel is created, so an unauthorised click leaves the
  ''' current panel and highlighting untouched.
  ''' </summary>
  Private Sub btnMonatsabschluss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonatsabschluss.Click
    If Not Basis.ZugriffRecht.Berechtigt(Basis.ZugriffRecht.ZurgriffsRechtTyp.ArbeitszeitenAbschluss, True) Then
      Exit Sub
    End If


    Try
      Cursor.Current = Cursors.AppStarting

      Dim objSubForm As New Monatsabschluss(Me)
      Me.SubMain.SubForm = objSubForm
      Me.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfMonatsabschluss

      objZeitErfSubForm = ZeitErfSubForm.Moatsabschluss
      CheckMenu(4)

    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Cursor.Current = Nothing
    End Try
  End Sub

  Private Sub btnEvrovanCloud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEvrovanCloud.Click
    Try
      Cursor.Current = Cursors.AppStarting

      Dim objSubForm As New Velbefen.VelbefenMain()
      Me.SubMain.SubForm = objSubForm
      Me.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfEvrovanCloud

      objZeitErfSubForm = ZeitErfSubForm.EvrovanCloud
      CheckMenu(5)

    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Cursor.Current = Nothing
    End Try
  End Sub

  Private Sub btnMobilezeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMobilezeiten.Click

    Try
      Cursor.Current = Cursors.AppStarting


      ' The panel receives the shared provider created in CreateZeiterfMain, not a new one.
      Dim objSubForm As New MobileZeiten(MobileZEProvider)
      Me.SubMain.SubForm = objSubForm
      Me.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfMobileZeiten

      objZeitErfSubForm = ZeitErfSubForm.Mobile
      CheckMenu(6)

    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Cursor.Current = Nothing
    End Try

  End Sub

  Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
    Try
      Cursor.Current = Cursors.AppStarting


      Dim objSubForm As New ZeitErfExport
      Me.SubMain.SubForm = objSubForm
      Me.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfZeitenExport

      objZeitErfSubForm = ZeitErfSubForm.Export
      CheckMenu(8)

    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Cursor.Current = Nothing
    End Try
  End Sub
  Private Sub btnListenDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListenDrucken.Click
    Try
      Cursor.Current = Cursors.AppStarting


      Dim objSubForm As New ZeitErfListDruck
      Me.SubMain.SubForm = objSubForm
      Me.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfListenDrucken

      objZeitErfSubForm = ZeitErfSubForm.Export
      CheckMenu(9)

    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Cursor.Current = Nothing
    End Try
  End Sub


  Private Sub btnSollIstAnsicht_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSollIstAnsicht.Click
    Try
      Cursor.Current = Cursors.AppStarting


      Dim objSubForm As New ZeitErfSollIstMain(Me)
      Me.SubMain.SubForm = objSubForm
      Me.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfSollIst

      objZeitErfSubForm = ZeitErfSubForm.SollIst
      CheckMenu(10)

    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Cursor.Current = Nothing
    End Try
  End Sub
  ''' <summary>
  ''' Does not switch panels. When PersonalNr names an existing address in the personnel group, that
  ''' address is shown. Otherwise, including the default -1, the address list is opened with
  ''' argument 4.
  ''' </summary>
  Private Sub btnPersonal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPersonal.Click
    Try
      Cursor.Current = Cursors.AppStarting
      If Adresse.Exists(PersonalNr, AdrGruppe.Personal) Then
        Basis.App.AccessApplication.Run("ShowAdresse", PersonalNr, AdrGruppe.Personal)
      Else
        Basis.App.AccessApplication.Run("OpenAdressen", 4)
      End If


    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Cursor.Current = Nothing
    End Try
  End Sub

  ''' <summary>
  ''' Clears every toggle button except btnPersonal, then checks the one matching the number.
  ''' Callers use 1, 3, 4, 5, 6, 8, 9 and 10. A number with no Case leaves all cleared buttons
  ''' unchecked.
  ''' </summary>
  Private Sub CheckMenu(ByVal menu As Integer)

    Me.btnBuchung.Checked = False
    Me.btnArbeitszeitmodell.Checked = False
    Me.btnImport.Checked = False
    Me.btnMonatsabschluss.Checked = False
    Me.btnEvrovanCloud.Checked = False

    Me.btnMobilezeiten.Checked = False
    Me.btnEinstellungen.Checked = False
    Me.btnExport.Checked = False
    Me.btnListenDrucken.Checked = False
    Me.btnSollIstAnsicht.Checked = False


    Select Case menu
      Case 1
        Me.btnBuchung.Checked = True
      Case 2
        Me.btnArbeitszeitmodell.Checked = True
      Case 3
        Me.btnImport.Checked = True
      Case 4
        Me.btnMonatsabschluss.Checked = True
      Case 5
        Me.btnEvrovanCloud.Checked = True
      Case 6
        Me.btnMobilezeiten.Checked = True
      Case 7
        Me.btnEinstellungen.Checked = True
      Case 8
        Me.btnExport.Checked = True
      Case 9
        Me.btnListenDrucken.Checked = True
      Case 10
        Me.btnSollIstAnsicht.Checked = True
      Case 11
        Me.btnPersonal.Checked = True


    End Select
  End Sub
  ''' <summary>
  ''' Reads the ProgID from a new Globals instance. It shows a message when the value is empty but
  ''' still returns it.
  ''' </summary>
  Function GetProgID() As Object
    Dim objGlobal As New Basis.Globals
    Dim strProgID As String = objGlobal.ProgID

    If UtilString.IsStringLeer(strProgID) Then
      MsgBox("ProgID ist leer")
    End If
    Return strProgID
  End Function

  ''' <summary>
  ''' Licence user count set by CreateZeiterfMain, using 5 for trial mode and 99 for the unlimited
  ''' tier. Its backing field is declared below.
  ''' </summary>
  Property LizenzAnz() As Integer
    Get
      Return intLizenzAnzahl
    End Get
    Set(ByVal value As Integer)
      intLizenzAnzahl = value
    End Set
  End Property

  Dim intLizenzAnzahl As Integer


  ''' <summary>
  ''' Deletes each ZeitErf_ZeitenWerte row that no day deviation and no week model references. For
  ''' example, an ID with 0 day references and 2 week references is kept, while one with 0 and 0 is
  ''' deleted. The check runs one query pair per row. It is reached only through the
  ''' Ctrl+right-click popup.
  ''' </summary>
  Private Sub TabellenReinigung()
    Dim tblWerte As DataTable = SqlConnector.GetData("SELECT ZeitenWerteID FROM ZeitErf_ZeitenWerte")
    For Each rowWert As DataRow In tblWerte.Rows
      Dim intRefTag As Integer = SqlConnector.DCount("TagesAbweichungID", "ZeitErf_TagesAbweichung", "ZeitenWerteID = " & rowWert("ZeitenWerteID"))
      Dim intRefWoch As Integer = SqlConnector.DCount("WochenModellID", "ZeitErf_WochenModell", "ZeitenWerteID = " & rowWert("ZeitenWerteID"))
      If intRefTag <= 0 And intRefWoch <= 0 Then
        SqlConnector.RunSql("DELETE FROM ZeitErf_ZeitenWerte WHERE ZeitenWerteID = " & rowWert("ZeitenWerteID"))
      End If
    Next
  End Sub
  ''' <summary>
  ''' Lets the active panel save its state before the form closes. The cast matches the type
  ''' recorded in objZeitErfSubForm, and a failed cast or save is ignored so closing continues. The
  ''' employee number is saved on every close.
  ''' </summary>
  Private Sub ZeitErfMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Select Case objZeitErfSubForm
      Case ZeitErfSubForm.Buchungen
        Try
          Dim objSubForm As ZeitErfBuchungen = CType(Me.SubMain.SubForm, ZeitErfBuchungen)
          objSubForm.FilterEingrSpeichern()
        Catch ex As Exception
        End Try
      Case ZeitErfSubForm.Export
        Try
          Dim objExportForm As ZeitErfExport = CType(Me.SubMain.SubForm, ZeitErfExport)
          objExportForm.AllesSpeichern()
        Catch ex As Exception
        End Try

    End Select

    Basis.Registry.RegistryInt.SaveSetting(Basis.Registry.RegistrySection.Zeiterfassung, "SelectedMitarbeiterNr", PersonalNr, -1)

  End Sub
  ''' <summary>
  ''' Only the bookings panel reacts. For any other recorded panel this does nothing.
  ''' </summary>
  Private Sub AktCurrentSubForm()

    Select Case objZeitErfSubForm
      Case ZeitErfSubForm.Buchungen
        Try
          Dim objSubForm As ZeitErfBuchungen = CType(Me.SubMain.SubForm, ZeitErfBuchungen)
          objSubForm.AktBuchungen()
        Catch ex As Exception

        End Try

    End Select
  End Sub
  ''' <summary>
  ''' Ctrl+right-click opens a popup offering the table cleanup. A plain right-click starts a copy
  ''' drag with the button itself as the data.
  ''' </summary>
  Private Sub btnArbeitszeitmodell_MouseDown(sender As Object, e As MouseEventArgs) Handles btnArbeitszeitmodell.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right And My.Computer.Keyboard.CtrlKeyDown Then
      Dim objPopup As New PopUp(Me)
      objPopup.AddItem("Tabellen bereinigen", "Bearbeiten", AddressOf TabellenReinigung)
      objPopup.Show()
    ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
      btnArbeitszeitmodell.DoDragDrop(sender, DragDropEffects.Copy)
    End If
  End Sub

  ''' <summary>
  ''' Loads the starter type at run time by assembly name and file path. If the instance cannot be
  ''' cast to MobileZeStarter, TryCast yields Nothing and nothing opens. Load errors are shown in a
  ''' message box.
  ''' </summary>
  Private Sub btnMobileZE_Click(sender As Object, e As EventArgs) Handles btnMobileZE.Click
    Try
      Cursor.Current = Cursors.AppStarting
      Dim starter As New ClassLoader("Quatero.MobileZeiterfassungApp.Starter, Version=1.0.0.0, PublicKeyToken=b7fcddc8f98d499a",
                                     "C:\quatero.net\DLLs\Quatero.MobileZeiterfassungApp.Starter.dll",
                                     "Quatero.MobileZeiterfassungApp.Starter.MobileZeStarter")
      Dim starterInstance As MobileZeiterfassungApp.Starter.MobileZeStarter = TryCast(starter.GetInctance(), MobileZeiterfassungApp.Starter.MobileZeStarter)

      If starterInstance IsNot Nothing Then
        starterInstance.OpenMobileZeiterfassung()
      End If

    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Cursor.Current = Nothing
    End Try
  End Sub
End Class
