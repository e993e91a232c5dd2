' Provides the settings window that loads the base data from XML, shows it in the controls and
' writes it back when the window closes. The constructor takes the shared base data before the
' designer controls are built, then reloads it from the XML file and fills the controls. Closing
' the form always runs the save path, which first persists custom pages, the blacklist and the
' e-book signature and then the XML file. The shared base data is replaced only if the XML save
' succeeds.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports GALRIVIK.ArtikelDaten
Imports GALRIVIK.frmSettings

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    Private objXML As New clsXML
    Private objUtil As New clsUtils
    Private strTest As String = "4Pit"
    Private listLieferanten As New List(Of String)
    Private URLchanged As Boolean = False
    ''' <summary>
    ''' Stays True until the constructor has finished loadOptions, so it marks the initial fill of
    ''' the controls.
    ''' </summary>
    Private Formloading As Boolean = True
    Private beimSchliessenSpeichern As Boolean = True
    ''' <summary>
    ''' True only while initSettings runs, set and reset around that call.
    ''' </summary>
    Private isInit As Boolean = False

    Public Sub New()
        Me.Grunddaten = ObjectHandler.Grunddaten
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.loadOptions()
        Me.Formloading = False
    End Sub

    Private Sub SetObjectReferences()
        ' Reloads from the XML file, so the form starts from the saved state rather than from the
        ' values in memory.
        ObjectHandler.Grunddaten = objXML.getPropertiesFromXML(clsGrunddaten.SaveXMLPath)
        Me.Grunddaten = ObjectHandler.Grunddaten
        Me.isInit = True
        Me.initSettings()
        Me.isInit = False
        ObjectHandler.Grunddaten.checkFirstStart(False)
    End Sub

    Public Sub loadOptions()
        Me.SetObjectReferences()
        Me.UpdateStandardsuche()
    End Sub

    Private Sub frmSettings_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.save()
        ' Clears the form reference so that a later request can build a new settings form.
        objFrmSettings = Nothing
    End Sub

    Private Sub save()
        Me.checkBenutzerVerwaltung()

        ObjectHandler.GlobaleVariablen.CustomPages.SaveToFile()
        ObjectHandler.GlobaleVariablen.BlackList.SaveToFile()

        Me.Grunddaten.UmbreitZugang.setEbookEmailSignatur(Me.txt_Umbreit_EbookEmailSignatur.Text)
        Me.Grunddaten.UmbreitZugang.saveEbookEmailSignatur()

        If Me.objXML.SavePropertiesToXML(Grunddaten, clsGrunddaten.SaveXMLPath, ObjectHandler.GlobalPath.GlobalPath) = False Then
            'Speichern ist fehlgeschlagen, daher den ursprünglichen Zustand wiederherstellen
            ObjectHandler.MainForm.InfoLeisteSetzen("Die Einstellungen konnten nicht gespeichert werden. Damit keine Daten verloren gehen, wird der vorherige Zustand nun wiederhergestellt", HinweisTyp.Bad)
            ' On failure the shared base data, which is reassigned only in the success branch, is
            ' written back to restore the previous file.
            objXML.SavePropertiesToXML(ObjectHandler.Grunddaten, clsGrunddaten.SaveXMLPath, ObjectHandler.GlobalPath.GlobalPath)
        Else
            'Speichern hat funktioniert, aktuelle Einstellungen laden
            ObjectHandler.Grunddaten = Me.Grunddaten
            ObjectHandler.MainForm.InfoLeisteSetzen("Die Einstellungen wurden erfolgreich gespeichert", HinweisTyp.Ok)
            ObjectHandler.showPushInfo("Die Einstellungen von GALRIVIK wurden erfolgreich gespeichert", 3)
            ' A changed server path also requires the application configuration to be saved, and
            ' takes effect only after a restart.
            If URLchanged Then
                Dim Appsettings As New clsApplicationSettings
                Appsettings.SaveApplicationConfig()
                'Fenster öffnen
                If Me.objUtil.showMessageYesNo("Sie haben einen Serverpfad geändert. GALRIVIK muss neu gestartet werden um die Änderungen übernehmen zu können. GALRIVIK jetzt neu starten?", "Achtung", "GALRIVIK neu starten", "Ohne Neustart fortfahren", MessageBoxStyle.PictureExclamation) = MsgBoxResult.Yes Then
                    ObjectHandler.MainForm.blnRestartApp = True
                End If
            End If
        End If
    End Sub

    Private Sub checkBenutzerVerwaltung()
        If Me.Grunddaten.Benutzergruppenmodus.Activated Then
            ' An enabled user management with an empty admin password is switched off before
            ' saving.
            If Me.Grunddaten.Benutzergruppenmodus.Admin_Kennwort = "" Then
                objUtil.showMessageOK("Die Benutzerverwaltung wurde aktiviert ohne ein Administrator kennwort zu hinterlegen. Bentzerverwaltung wurde deaktiviert", "Datenfehler")
                Me.Grunddaten.Benutzergruppenmodus.Activated = False
            End If
        End If
    End Sub

    Private Function getDbArt(ByVal dbArt As String) As UseDBArt
        Select Case dbArt
            Case "Aktiv"
                Return UseDBArt.Aktiv
            Case "Deaktiviert"
                Return UseDBArt.Deaktiviert
            Case "Manuell"
                Return UseDBArt.Manuell
            ' Any text other than the three exact values, for example "aktiv", maps to
            ' Deaktiviert.
            Case Else
                Return UseDBArt.Deaktiviert
        End Select
    End Function
End Class
