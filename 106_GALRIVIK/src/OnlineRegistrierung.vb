' A Windows Forms dialog that registers the installation online. It opens on a notice text, and
' its OK button stays disabled until the confirmation box is ticked. OK then swaps in the email,
' company and phone inputs. The register button validates them, sends them as query parameters
' over HTTP, and on a non-blank reply saves them as XML to Path before closing. Callers set Path
' first and read Result and RegData after the dialog closes. Both cancel paths end the whole
' application instead of returning.
Imports System.Net
Public Class OnlineRegistrierung
    Dim objxml As New clsXML
    Dim objutil As New clsUtils
#Region "Konstruktor"
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
#End Region
#Region "Variablen"
    ''' <summary>
    ''' Target file for the XML serialization on success, so it must be set before the user can
    ''' press register.
    ''' </summary>
    Private m_path As String = ""
    ''' <summary>
    ''' Trimmed server reply; it stays empty if the reply was blank or the user never registered.
    ''' </summary>
    Private m_result As String = ""
    ''' <summary>
    ''' Filled only after a non-blank server reply; otherwise it remains Nothing.
    ''' </summary>
    Private m_RegData As clsRegData = Nothing
#End Region
#Region "Eigenschaften"
    Public Property Path() As String
        Get
            Return m_path
        End Get
        Set(ByVal value As String)
            m_path = value
        End Set
    End Property
    Public ReadOnly Property Result() As String
        Get
            Return m_result
        End Get
    End Property
    Public ReadOnly Property RegData() As clsRegData
        Get
            Return m_RegData
        End Get
    End Property
#End Region
#Region "Controlevents"
    Private Sub btn_registrieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_registrieren.Click
        ' Whitespace-only input counts as empty because each value is trimmed before the
        ' comparison.
        If Trim(txt_email.Text).Equals("") Or Trim(txt_firmenname.Text).Equals("") Or Trim(txt_telefonnummer.Text).Equals("") Then
            lbl_meldung.Text = "Es müssen alle Felder ausgefüllt werden."
        ElseIf Not txt_email.Text.Contains("@") Or Not txt_email.Text.Contains(".") Then
            lbl_meldung.Text = "Die angegebene Email Adresse hat ein ungültiges Format."
        Else
            Dim client As New WebClient

            Dim objRegData As New clsRegData
            ' This local shadows the field of the same name, which is why the field is later
            ' written through Me.
            Dim m_result As String = ""
            Dim formatter As New clsString
            ' The converted values go both into the request and into the saved object, so the XML
            ' file holds the converted text rather than the raw input.
            objRegData.EMail_Adresse = formatter.UmlauteErsetzenXML(txt_email.Text)
            objRegData.Firmenname = formatter.UmlauteErsetzenXML(txt_firmenname.Text)
            objRegData.Telefonnummer = formatter.UmlauteErsetzenXML(txt_telefonnummer.Text)
            ' Both flags are sent as 1 or 0 from the global state. DownloadString blocks the UI
            ' thread until the server answers.
            m_result = client.DownloadString("http://www.registrierung.example/galrivik/registryMechanism/authentification.php?pass=REGISTRATION_PASSWORD&email=" & objRegData.EMail_Adresse & "&firmenname=" & objRegData.Firmenname & "&elledex=" & IIf(ObjectHandler.GlobaleVariablen.isElledexModus(), 1, 0) & "&telefon=" & objRegData.Telefonnummer & "&istVollversion=" & IIf(ObjectHandler.GlobaleVariablen.isRegistred(), "1", "0"))

            ' Any non-blank reply counts as success; its content is not inspected here.
            If Not Trim(m_result) = "" Then
                objxml.XMLSerialize(objRegData, Path)
                m_RegData = objRegData
                Me.m_result = m_result.Trim
                Me.Close()
            Else
                ' The form closes either way, so the caller has to tell success from failure by an
                ' empty Result and RegData being Nothing.
                Me.m_result = ""
                Me.Close()
            End If
        End If
    End Sub
    Private Sub btn_galrivik_beenden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_galrivik_beenden.Click
        closeMe()
    End Sub
    ''' <summary>
    ''' End terminates the whole process after the message box, so cancelling never returns control
    ''' to the code that opened this dialog.
    ''' </summary>
    Private Sub closeMe()
        objutil.showMessageOK("Sie haben die Registrierung nicht abgeschlossen. GALRIVIK wird nun beendet", "Registrierung abgebrochen")
        End
    End Sub
    Private Sub OnlineRegistrierung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lbl_meldung.Text = ""
        txt_Hinweis.Text = "Sehr geehrter Kunde, " & vbNewLine & vbNewLine & _
            "GALRIVIK setzt ab sofort eine Online-Registrierung voraus." & vbNewLine & _
            "Die Online-Registrierung soll uns dabei helfen, die Übersicht über alle GALRIVIK-Kunden zu behalten. " & _
            "Damit Sie Ihre persönliche GALRIVIK-Version registrieren können, benötigen wir von Ihnen eine gültige Email-Adresse, auf der GALRIVIK aktiviert werden soll. " & _
            "Die E-Mail-Adresse dient als offizielles Erkennungsmerkmal Ihrer Version und muss bei Mehrplatzkunden einheitlich eingetragen sein." & _
            vbNewLine & vbNewLine & "Bei allen Kunden, bei denen GALRIVIK bereits installiert, eingerichtet und registriert ist, werden die Registrierungsdaten beim Übertragen an DORDEREL automatisch gesetzt. " & vbNewLine & _
            "Neukunden erhalten nach erfolgreicher Übermittlung der Daten Zugang zur 30 Tage Testversion von GALRIVIK. Diese Testversion ist nicht mit einem Abo gekoppelt, es entstehen nach Ablauf der " & _
            "30 Tage keine weiteren Kosten. GALRIVIK ist während dieser 30 Tage in vollem Umfang nutzbar." & vbNewLine & _
            vbNewLine & "Weiterhin erklären Sie sich damit einverstanden, dass DORDEREL Sie im Rahmen des allgemeinen Supports unter der hier hinterlegten Email-Adresse " & _
            "sowie Telefonnummer kontaktieren darf." & vbNewLine & vbNewLine & "Bitte bestätigen Sie, dass Sie die oben beschriebenen Informationen gelesen und akzeptiert haben."
        ' Each field is prefilled from the base data only when that value is non-blank, so an
        ' empty stored value leaves the text box as designed.
        If Not Trim(ObjectHandler.Grunddaten.Allgemein.Firma_Email) = "" Then
            Me.txt_email.Text = ObjectHandler.Grunddaten.Allgemein.Firma_Email
        End If
        If Not Trim(ObjectHandler.Grunddaten.Allgemein.Firma_Name) = "" Then
            txt_firmenname.Text = ObjectHandler.Grunddaten.Allgemein.Firma_Name
        End If
        If Not Trim(ObjectHandler.Grunddaten.Allgemein.Firma_Telefonnummer) = "" Then
            txt_telefonnummer.Text = ObjectHandler.Grunddaten.Allgemein.Firma_Telefonnummer
        End If
    End Sub
    ''' <summary>
    ''' Tying Enabled to the checkbox means the input view can only be reached after the notice is
    ''' confirmed.
    ''' </summary>
    Private Sub check_OK_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles check_OK.CheckedChanged
        If DirectCast(sender, CheckBox).Checked = True Then
            cmd_OK.Enabled = True
        Else
            cmd_OK.Enabled = False
        End If
    End Sub
    Private Sub cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OK.Click
        ' zusammengehörigen controls sichtbar machen
        setVisibility()
    End Sub
    ''' <summary>
    ''' Public so the notice step can also be skipped from outside. The form height is cut to end 10
    ''' pixels below the register button, which hides everything laid out beneath it.
    ''' </summary>
    Public Sub setVisibility()
        check_OK.Visible = False
        cmd_OK.Visible = False
        txt_Hinweis.Visible = False
        lbl_Info.Visible = False

        lbl_Email.Visible = True
        lbl_Firmenname.Visible = True
        lbl_meldung.Visible = True
        lbl_Telefonnummer.Visible = True
        txt_email.Visible = True
        txt_firmenname.Visible = True
        txt_telefonnummer.Visible = True
        Me.cmd_registrieren.Visible = True
        Me.cmd_galrivik_beenden.Visible = True
        Me.Height = cmd_registrieren.Top + cmd_registrieren.Height + 10

    End Sub
    ''' <summary>
    ''' Closing the window this way also goes through closeMe and therefore ends the application.
    ''' </summary>
    Private Sub btn_close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_close.Click
        closeMe()
    End Sub
#End Region
End Class
