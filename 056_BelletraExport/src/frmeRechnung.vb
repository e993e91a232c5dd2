' A Windows form that shows summary data of the first invoice in a list, lets the user pick up to
' two attachment files and, on the send button, transmits the electronic invoice file to a federal
' web service. The constructor chooses the service endpoint from the debug flag. The send path
' runs from the click handler through eRechnungAbsenden, which builds the request with
' getDeliverInvoice and getAttachments and hands it to clsDeliver. The result property tells the
' caller whether the form ended after a completed or skipped send.
Imports System.IO
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Belletra.Export.eRechnung
Imports Belletra.Export.eRechnung.USP_AT_WS

Public Class frmeRechnung
    Private lstRechnung As List(Of KleinteilKopf)
    Private FilePath As String
    Private Webservice_Endpoint As String = ""
    ''' <summary>
    ''' Stays False if the form is closed without pressing send; otherwise holds the value of the
    ''' last send attempt.
    ''' </summary>
    Private m_Result As Boolean = False
    ''' <summary>
    ''' Selects the test endpoint and also sets the test flag in the delivery settings.
    ''' </summary>
    Private isDebugModus As Boolean
    ReadOnly Property result As Boolean
        Get
            Return m_Result
        End Get
    End Property

    Public Sub New(lstRechnung As List(Of KleinteilKopf), File As String, isDebugModus As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.lstRechnung = lstRechnung
        FilePath = File
        Me.isDebugModus = isDebugModus

        If isDebugModus Then
            Me.Webservice_Endpoint = "https://txm.portal.at/at.gv.bmf.erb.test/V2"
        Else
            Me.Webservice_Endpoint = "https://txm.portal.at/at.gv.bmf.erb/V2"
        End If
    End Sub

    Private Sub frmeRechnung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the first invoice of the list is shown; an empty list throws here.
        lblAnzahlPositionen.Text = lstRechnung(0).KleinteilElemente.Count.ToString
        lblGesamtbetrag.Text = lstRechnung(0).RechnungsBetrag.ToString + " " + lstRechnung(0).DruckWährung.ToString
        lblLieferscheinNr.Text = UtilString.NZ(lstRechnung(0).LieferscheinNummer)
        lblRechnungsNr.Text = UtilString.NZ(lstRechnung(0).RechnungNummer)
        lblVorgangsNr.Text = UtilString.NZ(lstRechnung(0).Nummer)
        txt_eRechnung.Text = FilePath
    End Sub


    ''' <summary>
    ''' Returns False only when the service replied with an item that is not a success. Declining
    ''' the question, a missing response and success all return True, so the click handler then
    ''' closes the form.
    ''' </summary>
    Private Function eRechnungAbsenden() As Boolean
        If EvrovanMsgBox.Show("Soll die eRechnung nun elektronisch an den Bund übertragen werden?", EvrovanMsgBoxStyle.ButtonYesNoCustum,
                            "eRechnung jetzt übertragen", "eRechnung nicht übertragen", "") Then
            Dim IW As USP_AT_WS.DeliveryType
            IW = getDeliverInvoice(txt_eRechnung.Text, lstRechnung)

            Dim SendResponse As USP_AT_WS.DeliveryResponseType

            Dim User As String = VorgabeStr.GetVorgabewert("eRechnung_Webservice_Username")
            Dim Password As String = VorgabeStr.GetVorgabewert("eRechnung_Webservice_Passwort")

            Dim clXML = New clsXML

            ' The request is written to a local XML file before sending, so the exact payload can
            ' be inspected afterwards.
            clXML.XMLSerialize(Of DeliveryType)(IW, "C:\Temp\ebinterface.xml")

            Dim objClsDeliver = New clsDeliver
            SendResponse = objClsDeliver.Send(IW, Me.Webservice_Endpoint, User, Password)
            If Not SendResponse Is Nothing Then

                ' The reply item is told apart by its runtime type name rather than by a type
                ' check.
                If SendResponse.Item.GetType.Name = "DeliverySuccessType" Then
                    MsgBox("Die eRechnung wurde erfolgreich an den Bund übermittelt. Übermittlungs-Nummer: " + CType(SendResponse.Item, USP_AT_WS.DeliverySuccessType).SupplierInvoiceNumber)
                    Return True
                Else
                    ' Shows the first error detail; if the item is not an error type or has no
                    ' details, the exception is swallowed and False is still returned.
                    Try
                        MsgBox(CType(SendResponse.Item, USP_AT_WS.DeliveryErrorType).ErrorDetail(0).Message)
                    Catch ex As Exception

                    End Try
                    Return False
                End If
            Else
                Return True
            End If

        Else
            Return True

        End If
    End Function


    ''' <summary>
    ''' Reads the invoice file when called, so a missing or locked file raises an exception out of
    ''' the send path.
    ''' </summary>
    Private Function getDeliverInvoice(ByVal Filename As String, ByVal lstRechnung As List(Of KleinteilKopf)) As USP_AT_WS.DeliveryType
        Dim ReturnItem = New USP_AT_WS.DeliveryType
        Dim Setting = New USP_AT_WS.DeliverySettingsType
        Dim Emailsettings = New USP_AT_WS.DeliveryEmailSettingsType
        Dim PropertyData As USP_AT_WS.DeliveryPropertyType = New USP_AT_WS.DeliveryPropertyType()
        Dim InvoiceData As USP_AT_WS.DeliveryInvoiceType = New USP_AT_WS.DeliveryInvoiceType()

        Setting.language = "de"
        Setting.test = isDebugModus  '*****************   Testmodus ggf. ausschalten. *****************

        ' The customer gets a blind copy only when the first address of the first invoice has a
        ' non-empty email and the user agrees.
        If lstRechnung(0).Adressen(0).eMail IsNot Nothing AndAlso lstRechnung(0).Adressen(0).eMail <> "" Then
            If EvrovanMsgBox.Show("Soll die Bestätigungs-Email auch an die Email-Adresse des Kunden versendet werden?", EvrovanMsgBoxStyle.ButtonYesNo,
                                                                            "Bestätigungsmail an Kunden versenden",
                                                                            "Kunde braucht keine Bestätigungs-Email", "Email senden?") = EvrovanMsgBoxResult.EvrovanYes Then
                Emailsettings.ResponseEmailBCC = {lstRechnung(0).Adressen(0).eMail}
            End If
        End If
        Setting.TechnicalContact = "support@softwarehaus.example"
        Setting.EmailSettings = Emailsettings

        InvoiceData.encoding = "UTF-8"
        Dim utf8Encoding As New System.Text.UTF8Encoding(False)
        ' The file bytes are sent unchanged; the encoding field only declares them as UTF-8.
        InvoiceData.Value = System.IO.File.ReadAllBytes(Filename)

        ReturnItem.Settings = Setting
        ReturnItem.Invoice = InvoiceData
        ReturnItem.EmbeddedAttachment = getAttachments()

        Return ReturnItem
    End Function

    ''' <summary>
    ''' Returns Nothing when both fields are empty, so no attachment element is sent; otherwise one
    ''' or two elements. Example: only field two filled gives intcount 0, the array is sized to
    ''' index 0 and that element holds file two, so the length is 1.
    ''' </summary>
    Private Function getAttachments() As USP_AT_WS.DeliveryEmbeddedAttachmentType()
        Dim utf8Encoding As New System.Text.UTF8Encoding(False)

        Dim Attachment(0) As USP_AT_WS.DeliveryEmbeddedAttachmentType
        Dim intcount As Integer = 0
        If txt_Attachment1.Text = "" And txt_Attachment2.Text = "" Then
            Return Nothing
        End If

        If txt_Attachment1.Text <> "" Then
            ' ReDim Preserve grows the array to intcount + 1 elements and keeps the elements
            ' already filled.
            ReDim Preserve Attachment(intcount)
            Attachment(intcount) = New USP_AT_WS.DeliveryEmbeddedAttachmentType
            Attachment(intcount).Value = System.IO.File.ReadAllBytes(txt_Attachment1.Text)
            Attachment(intcount).name = System.IO.Path.GetFileName(txt_Attachment1.Text)
            Attachment(intcount).encoding = "UTF-8"
            intcount += 1
        End If
        If txt_Attachment2.Text <> "" Then
            ReDim Preserve Attachment(intcount)
            Attachment(intcount) = New USP_AT_WS.DeliveryEmbeddedAttachmentType
            Attachment(intcount).Value = System.IO.File.ReadAllBytes(txt_Attachment2.Text)
            Attachment(intcount).name = System.IO.Path.GetFileName(txt_Attachment2.Text)
            Attachment(intcount).encoding = "UTF-8"
        End If
        Return Attachment
    End Function

    Private Sub cmd_eRechnungSenden_Click(sender As Object, e As EventArgs) Handles cmd_eRechnungSenden.Click
        ' Keeps the outcome for the result property; on False the form stays open so the user can
        ' retry.
        m_Result = eRechnungAbsenden()
        If m_Result Then Me.Close()
    End Sub

    Private Sub cmd_ChoseAttachment1_Click(sender As Object, e As EventArgs) Handles cmd_ChoseAttachment1.Click
        ' Both choose buttons share one dialog, which starts from whatever file was chosen last.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txt_Attachment1.Text = OpenFileDialog1.FileName
        End If


    End Sub

    Private Sub cmd_ChoseAttachment2_Click(sender As Object, e As EventArgs) Handles cmd_ChoseAttachment2.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txt_Attachment2.Text = OpenFileDialog1.FileName
        End If
    End Sub
End Class
