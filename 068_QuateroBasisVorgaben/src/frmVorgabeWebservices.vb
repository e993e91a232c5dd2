' Dialog for choosing a server number for each of eight web service interfaces. On load, every
' combo box gets the same server list, and then the current values from WebserviceConfig are
' selected in it. The shared flag VorgabeFormSaveValues is set by the two buttons and read in
' FormClosed. Only when it is True are the combo values written into a new WebserviceConfigEdit as
' the form closes.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls

Public Class frmVorgabeWebservices

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmVorgabeWebservices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' LoadFormular must run before LoadValues, because WertSetzen needs each combo box's
        ' DataSource to already be a DataTable.
        LoadFormular()
        LoadValues()

    End Sub

    Private Sub frmVorgabeWebservices_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Any close that is not the save button's OK, such as the window's close box, is reported
        ' as Cancel.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If

        ' Saving happens here rather than in the button handler, so the flag must be set before
        ' Close is called.
        If VorgabeFormSaveValues Then
            Dim WebserviceConfigEdit As New WebserviceConfigEdit
            WebserviceConfigEdit.ServerNr_Onlineaufträge = GetValue(cmbOnlineaufträgeServerNr)
            WebserviceConfigEdit.ServerNr_DatanormSHKConnect = GetValue(cmbSHKConnectServerNr)
            WebserviceConfigEdit.ServerNr_IDSWarenkorb = GetValue(cmbIDSWarenkorbServerNr)
            WebserviceConfigEdit.ServerNr_MareonSchnittstelle = GetValue(cmbMareonServerNr)
            WebserviceConfigEdit.ServerNr_GoogleKalenderSchnittstelle = GetValue(cmbGoogleKalenderServerNr)
            WebserviceConfigEdit.ServerNr_GoogleMapsSchnittstelle = GetValue(cmbGoogleMapsServerNr)
            WebserviceConfigEdit.ServerNr_MobileZeitErf = GetValue(cmbMobileZeitErfServerNr)
            WebserviceConfigEdit.ServerNr_NachrichtenAbgleich = GetValue(cmbNachrichtenAbgleichServerNr)
        End If


    End Sub

    Private Sub LoadFormular()

        Dim ServerListe As String
        ' A flat semicolon-separated sequence alternating a value and its display text, e.g. "20"
        ' then "20 Produktiv-Server".
        ServerListe = "20;20 Produktiv-Server" & Chr(59) _
        & "22;22 Entwicklungs-Server" & Chr(59) _
        & "23;23 Produktiv-Server" & Chr(59) _
        & "24;24 Entwicklungs-Server" & Chr(59) _
        & "27;27 Produktiv-Server" & Chr(59) _
        & "28;28 Entwicklungs-Server" & Chr(59) _
        & "30;30 Produktiv-Server" & Chr(59) _
        & "31;31 Produktiv-Server" & Chr(59) _
        & "32;32 Produktiv-Server" & Chr(59) _
        & "33;33 Produktiv-Server" & Chr(59) _
        & "34;34 Entwicklungs-Server" & Chr(59) _
        & "36;36 Produktiv-Server"

        cmbOnlineaufträgeServerNr.SetWerteliste(ServerListe)
        cmbSHKConnectServerNr.SetWerteliste(ServerListe)
        cmbIDSWarenkorbServerNr.SetWerteliste(ServerListe)
        cmbMareonServerNr.SetWerteliste(ServerListe)
        cmbGoogleKalenderServerNr.SetWerteliste(ServerListe)
        cmbGoogleMapsServerNr.SetWerteliste(ServerListe)
        cmbMobileZeitErfServerNr.SetWerteliste(ServerListe)
        cmbNachrichtenAbgleichServerNr.SetWerteliste(ServerListe)

    End Sub

    Private Sub LoadValues()

        WertSetzen(cmbOnlineaufträgeServerNr, WebserviceConfig.ServerNr_Onlineaufträge)
        WertSetzen(cmbSHKConnectServerNr, WebserviceConfig.ServerNr_DatanormSHKConnect)
        WertSetzen(cmbIDSWarenkorbServerNr, WebserviceConfig.ServerNr_IDSWarenkorb)
        WertSetzen(cmbMareonServerNr, WebserviceConfig.ServerNr_MareonSchnittstelle)
        WertSetzen(cmbGoogleKalenderServerNr, WebserviceConfig.ServerNr_GoogleKalenderSchnittstelle)
        WertSetzen(cmbGoogleMapsServerNr, WebserviceConfig.ServerNr_GoogleMapsSchnittstelle)
        WertSetzen(cmbMobileZeitErfServerNr, WebserviceConfig.ServerNr_MobileZeitErf)
        WertSetzen(cmbNachrichtenAbgleichServerNr, WebserviceConfig.ServerNr_NachrichtenAbgleich)

    End Sub

    ''' <summary>
    ''' If nothing is selected, the typed text is used instead, so typing "25" yields 25 even when
    ''' 25 is not in the list.
    ''' </summary>
    Private Function GetValue(ByVal ComboBox As EvrovanComboBox) As Integer
        If (ComboBox.SelectedValue Is Nothing) Then
            Return UtilInt.NZ(ComboBox.Text)
        End If
        Return UtilInt.NZ(ComboBox.SelectedValue)
    End Function

    Private Sub WertSetzen(ByVal ComboBox As EvrovanComboBox, ByVal Wert As Integer)

        Dim Tabelle As DataTable

        ' Does nothing, and selects nothing, unless the data source is a DataTable with at least
        ' two columns; column 0 is taken as the value and column 1 as the display text.
        Tabelle = TryCast(ComboBox.DataSource, DataTable)
        If (Tabelle Is Nothing OrElse Tabelle.Columns.Count <= 1) Then Exit Sub
        Dim ExistsRow As Boolean = False
        ' The loop scans every row without stopping early and only records whether the value
        ' occurs.
        For Each Row As DataRow In Tabelle.Rows
            If UtilInt.NZ(Row(0)) = Wert Then
                ExistsRow = True
            End If
        Next
        ' A stored value missing from the list gets its own row, so it can still be shown and
        ' selected. For example, a value of 25 adds the row 25 / "25".
        If Not ExistsRow Then
            Dim Row As DataRow
            Row = Tabelle.NewRow
            Row.Item(0) = Wert
            Row.Item(1) = UtilString.NZ(Wert)
            Tabelle.Rows.Add(Row)
        End If
        ComboBox.SelectedValue = Wert

    End Sub

    ''' <summary>
    ''' Turns typed text into the selected value, e.g. "31" selects 31. Senders that are not a
    ''' VorgabeComboBox are ignored.
    ''' </summary>
    Private Sub cmbServerNr_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim VComboBox As VorgabeComboBox
        VComboBox = TryCast(sender, VorgabeComboBox)
        If (VComboBox Is Nothing) Then Exit Sub
        VComboBox.SelectedValue = UtilInt.NZ(VComboBox.Text)
    End Sub

    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        VorgabeFormSaveValues = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        VorgabeFormSaveValues = False
        Me.Close()
    End Sub

    Private Sub frmVorgabeWebservices_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
    End Sub

End Class 'frm
