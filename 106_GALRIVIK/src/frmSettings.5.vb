' Keeps a settings form's supplier connection data in step with its controls and runs connection
' tests against several book-trade services. Each TextChanged, CheckedChanged or
' SelectedIndexChanged handler writes its control's value straight into the matching
' Grunddaten.*Zugang object on every change, so the shared settings object always mirrors the
' form. The test buttons build a fresh API object and pass it to one of two helpers: testViaURL
' calls TestZugangsdaten late-bound and shows its own success or failure message, while
' TestViaWSDL hands the object on to objUtil.TestViaWSDL. For KNV, Bratavan and Köne, editing the
' FTP user also rewrites the dependent FTP folder boxes, whose own handlers then store those
' folders. Two form flags gate side effects: isInit suppresses those FTP-user rewrites, and
' Formloading keeps URL edits made while loading from setting URLchanged.
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.clsDB
Imports System.Windows.Forms
Imports System.Drawing
Imports Quatero.Basis.clsMandant
Imports System.Data.Sql
Imports System.Data.ODBC
Imports Microsoft.Win32
Imports Quatero.Artikel

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form



    'Umbreit ----------------------------------------------

    Private Sub btnUmbreitTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUmbreitTest.Click
        ' The credentials come from the text boxes, not from Grunddaten.UmbreitZugang, and they
        ' are passed untrimmed. A value typed as "user " is tested with its trailing space,
        ' although the handler at 391 stores it as "user".
        testViaURL(New clsUmbreitAPI, txt_Umbreit_Benutzername.Text, txt_Umbreit_Passwort.Text)
    End Sub


    ' VLB ----------------------------------------------

    Private Sub btnVLBTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVLBTest.Click
        Dim vlb = New clsVLBAPI

        ' The VLB test is bracketed by two VLB_WebService_logout(True) calls, one before and one
        ' after. The KNV and Bratavan tests call logout only afterwards, and the Köne and Libras
        ' tests never call it.
        vlb.VLB_WebService_logout(True)
        TestViaWSDL(vlb)
        vlb.VLB_WebService_logout(True)
        vlb = Nothing
    End Sub


    'KNV--------------------------------------------------------
    Private Sub btn_KNVTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_KNVTest.Click

        Dim KNV As New clsKNVAPI

        ' KNV and Bratavan log out only after the test, not before.
        TestViaWSDL(KNV)
        KNV.KNV_WebService_logout(True)

        KNV = Nothing
    End Sub

    'Bratavan----------------------------------------------------
    Private Sub btn_BratavanTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BratavanTest.Click

        ' The False passed here is the only difference from the Köne test at 61, which builds the
        ' same clsBratavanApi class with True.
        Dim Bratavan As New clsBratavanApi(False)

        ' No Try block surrounds the test, so an exception from TestViaWSDL leaves the method
        ' before Bratavan_WebService_Logout runs. The same holds for the KNV logout at 44.
        TestViaWSDL(Bratavan)
        Bratavan.Bratavan_WebService_Logout(True)

    End Sub

    'Köne--------------------------------------------------------
    Private Sub btn_KOETest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_KOETest.Click
        ' Köne reuses clsBratavanApi, constructed with True, and no logout follows the test.
        TestViaWSDL(New clsBratavanApi(True))
    End Sub

    Private Sub btnLibrasTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLibrasTest.Click
        ' The Libras API object is handed on directly, with no logout before or after.
        TestViaWSDL(New clsLibrasAPI)
    End Sub


    'ZVAB
    Private Sub btn_ZVABTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AbeBooksTest.Click
        ' The region is read from ObjectHandler.Grunddaten.ZVABZugang.Region when the button is
        ' clicked. Both credential arguments are empty strings, so the ZVAB user and password
        ' stored by the handlers at 511 and 515 play no part in this test.
        testViaURL(New clsAbeBooksAPI(ObjectHandler.Grunddaten.ZVABZugang.Region), "", "")
    End Sub


    'Connect--------------------------------------------------
    Private Sub testViaURL(ByVal tmp As Object, ByVal benutzername As String, ByVal passwort As String)
        Dim Success As Boolean

        ' The Catch covers the remote call, a missing member and a failed conversion of the result
        ' to Boolean. Every one of these ends in the same failure message, so the message cannot
        ' tell a wrong password from a network or type error.
        Try
            Success = CType(tmp.TestZugangsdaten(benutzername, passwort), Boolean)
        Catch ex As Exception
            Success = False
        End Try

        If Success Then
            objUtil.showMessageOK("Der Verbindungstest war erfolgreich")
        Else
            objUtil.showMessageOK("Der Verbindungstest ist fehlgeschlagen. Eventuell stimmen die Zugangsdaten nicht.", "Fehler")
        End If

        tmp = Nothing
    End Sub
    'Ende ZVAB

    Sub TestViaWSDL(ByVal tmp As Object)
        objUtil.TestViaWSDL(tmp, True)
    End Sub

    ''---------------------------------

    Private Sub cmb_KNV_UseDB_KNV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_KNV_UseDB_KNV.SelectedIndexChanged
        ' getDbArt converts the combo's visible Text, not its SelectedIndex, into the stored
        ' value. Renaming an item in the combo list therefore changes what getDbArt receives.
        Grunddaten.KNVZugang.propUseDB_KNV = getDbArt(cmb_KNV_UseDB_KNV.Text)
    End Sub

    Private Sub cmb_KNV_UseDB_KNVBG_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_KNV_UseDB_KNVBG.SelectedIndexChanged
        Grunddaten.KNVZugang.propUseDB_KNVBG = getDbArt(cmb_KNV_UseDB_KNVBG.Text)
    End Sub

    Private Sub txt_KNV_MaxHit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_MaxHit.TextChanged
        ' Handlers like this one write on every keystroke, so Grunddaten.KNVZugang holds each
        ' partial entry. Typing "250" stores "2", then "25", then "250", each after Trim.
        Grunddaten.KNVZugang.propMaxHits = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KNV_Verkehrsnummer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_Verkehrsnummer.TextChanged
        Grunddaten.KNVZugang.propVerkehrsnummer = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KNV_VerkehrsnummerLager_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_VerkehrsnummerLager.TextChanged
        Grunddaten.KNVZugang.propVerkehrsnummerLager = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_KNV_Passwort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_Passwort.TextChanged
        Grunddaten.KNVZugang.propPassword = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KNV_Benutzername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_Benutzername.TextChanged
        Grunddaten.KNVZugang.propBenutzer = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KNV_RecordsPerRead_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_RecordsPerRead.TextChanged
        Grunddaten.KNVZugang.propRecordsPerRead = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub check_KNV_OnlineBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_KNV_OnlineBenutzen.CheckedChanged
        Grunddaten.KNVZugang.propOnlineBenutzen = CType(sender, CheckBox).Checked
    End Sub

   
    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if attached elsewhere with AddHandler.
    ''' </summary>
    Private Sub check_KNV_CDBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Grunddaten.KNVZugang.propCDBenutzen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_KNV_URL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_URL.TextChanged
        ' The URL is stored untrimmed, unlike most other KNV fields.
        Grunddaten.KNVZugang.propURL = CType(sender, TextBox).Text
        ' URLchanged is raised only outside form loading. Filling the box from saved settings
        ' during load stores the URL but does not mark it as changed, while a user edit afterwards
        ' does.
        If Not Me.Formloading Then URLchanged = True
    End Sub

    Private Sub check_KNV_CoverDownloadOnDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_KNV_CoverDownloadOnDetail.CheckedChanged
        Grunddaten.KNVZugang.CoverDownloadOnlyOnDetail = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_KNV_LagerbestandManuell_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_KNV_LagerbestandManuell.CheckedChanged
        Grunddaten.KNVZugang.LagerbestandManuell = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_KNV_FTP_URL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_FTP_URL.TextChanged
        Grunddaten.KNVZugang.FTPURL = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KNV_FTP_User_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_FTP_User.TextChanged
        ' While isInit is set, the handler exits before storing anything. The FTP user is not
        ' written to Grunddaten, and the folder boxes keep whatever was loaded into them.
        If isInit Then Exit Sub
        Grunddaten.KNVZugang.FTPUser = Trim(CType(sender, TextBox).Text)
        ' The test uses the trimmed text, so a box holding only spaces counts as empty and gets
        ' the placeholder folders.
        If Trim(CType(sender, TextBox).Text) = "" Then
            txt_KNV_FTP_ReceiveFolder.Text = "~00?????/out"
            txt_KNV_FTP_SendFolder.Text = "~00?????/in"
        Else
            ' The folders are built from the stored, trimmed FTPUser. User " 12345 " gives receive
            ' folder "~12345/out" and send folder "~12345/in". Setting these Text properties fires
            ' the handlers at 187 and 175, which store the folders and overwrite any custom folder
            ' previously entered.
            txt_KNV_FTP_ReceiveFolder.Text = "~" & Grunddaten.KNVZugang.FTPUser & "/out"
            txt_KNV_FTP_SendFolder.Text = "~" & Grunddaten.KNVZugang.FTPUser & "/in"
        End If
    End Sub

    Private Sub txt_KNV_FTP_Passwort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_FTP_Passwort.TextChanged
        Grunddaten.KNVZugang.FTPPassword = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KNV_FTP_SendFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_FTP_SendFolder.TextChanged
        Grunddaten.KNVZugang.FTPSendFolder = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KNV_FTP_BSVerkehrsnummer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_FTP_BSVerkehrsnummer.TextChanged
        Grunddaten.KNVZugang.VKN_KNV_BS = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KNV_FTP_BestellanstaltVKN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_FTP_BestellanstaltVKN.TextChanged
        Grunddaten.KNVZugang.VKN_KNV_Bestellanstalt = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KNV_FTP_ReceiveFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNV_FTP_ReceiveFolder.TextChanged
        Grunddaten.KNVZugang.FTPReceiveFolder = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub check_KNV_AlteWarengruppensystematikAbrufen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_KNV_AlteWarengruppensystematikAbrufen.CheckedChanged
        Grunddaten.KNVZugang.AlteWarengruppensystematikAbrufen = CType(sender, CheckBox).Checked
    End Sub


    ''---------------------------------

    Private Sub cmb_Bratavan_UseDB_Bratavan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Bratavan_UseDB_Bratavan.SelectedIndexChanged
        Grunddaten.BratavanZugang.propUseDB_Bratavan = getDbArt(cmb_Bratavan_UseDB_Bratavan.Text)
    End Sub

    Private Sub txt_Bratavan_MaxHit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_MaxHit.TextChanged
        ' As with KNV, MaxHits, RecordsPerRead and the credentials are stored as trimmed text. No
        ' numeric check is made here.
        Grunddaten.BratavanZugang.propMaxHits = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Bratavan_Verkehrsnummer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_Verkehrsnummer.TextChanged
        Grunddaten.BratavanZugang.propVerkehrsnummer = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Bratavan_VerkehrsnummerLager_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_VerkehrsnummerLager.TextChanged
        Grunddaten.BratavanZugang.propVerkehrsnummerLager = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Bratavan_Passwort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_Passwort.TextChanged
        Grunddaten.BratavanZugang.propPassword = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Bratavan_Benutzername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_Benutzername.TextChanged
        Grunddaten.BratavanZugang.propBenutzer = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Bratavan_RecordsPerRead_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_RecordsPerRead.TextChanged
        Grunddaten.BratavanZugang.propRecordsPerRead = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub check_Bratavan_OnlineBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_Bratavan_OnlineBenutzen.CheckedChanged
        Grunddaten.BratavanZugang.propOnlineBenutzen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_Bratavan_FTP_SendFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_FTP_SendFolder.TextChanged
        Grunddaten.BratavanZugang.FTPSendFolder = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Bratavan_FTP_RueckmeldungFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_FTP_FeedbackFolder.TextChanged
        ' The handler name differs from the control it handles, txt_Bratavan_FTP_FeedbackFolder,
        ' whose value goes to FTPFeedbackFolder. That box is also filled automatically from the
        ' FTP user at 253 and 257.
        Grunddaten.BratavanZugang.FTPFeedbackFolder = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Bratavan_FTP_ReceiveFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_FTP_ReceiveFolder.TextChanged
        Grunddaten.BratavanZugang.FTPReceiveFolder = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Bratavan_FTP_URL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_FTP_URL.TextChanged
        Grunddaten.BratavanZugang.FTPURL = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Bratavan_FTP_User_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_FTP_User.TextChanged
        ' The isInit guard works as for KNV: during initialisation neither the user nor the three
        ' derived folders are written.
        If isInit Then Exit Sub
        Grunddaten.BratavanZugang.FTPUser = Trim(CType(sender, TextBox).Text)

        ' Three folders depend on the user here (receive, send and feedback), compared with two
        ' for KNV.
        If Trim(CType(sender, TextBox).Text) = "" Then
            txt_Bratavan_FTP_ReceiveFolder.Text = "/ELS/VXXXXX/BWA/"
            txt_Bratavan_FTP_SendFolder.Text = "/ORDER/VXXXXX/BWA/"
            txt_Bratavan_FTP_FeedbackFolder.Text = "/ERM/VXXXXX/BWA/"
        Else
            ' Only the paths are upper-cased; FTPUser itself keeps the case as typed. User
            ' "v12345" gives "/ELS/V12345/BWA/", "/ORDER/V12345/BWA/" and "/ERM/V12345/BWA/". Each
            ' assignment fires that box's handler, which stores the path.
            txt_Bratavan_FTP_ReceiveFolder.Text = "/ELS/" & UCase(Grunddaten.BratavanZugang.FTPUser) & "/BWA/"
            txt_Bratavan_FTP_SendFolder.Text = "/ORDER/" & UCase(Grunddaten.BratavanZugang.FTPUser) & "/BWA/"
            txt_Bratavan_FTP_FeedbackFolder.Text = "/ERM/" & UCase(Grunddaten.BratavanZugang.FTPUser) & "/BWA/"
        End If
    End Sub

    Private Sub txt_Bratavan_FTP_Passwort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_FTP_Passwort.TextChanged
        Grunddaten.BratavanZugang.FTPPassword = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_VerkehrsnummerVonBratavan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VerkehrsnummerVonBratavan.TextChanged
        ' Trimmed, unlike the Connect user and VKN that follow.
        Grunddaten.BratavanZugang.VerkehrsnummerVonBratavan = Trim(CType(sender, TextBox).Text)
    End Sub
    Private Sub txt_Bratavan_Connect_Benutzer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_Connect_Benutzer.TextChanged
        ' Connect user and VKN are stored untrimmed, unlike the other Bratavan fields.
        Grunddaten.BratavanZugang.ConnectBenutzer = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Bratavan_Connect_VKN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_Connect_VKN.TextChanged
        Grunddaten.BratavanZugang.ConnectVKN = CType(sender, TextBox).Text
    End Sub

    'Bratavan Ende ---------------------------------------------
    'Köne Anfang ---------------------------------------------

    Private Sub cmb_KOE_UseDB_KOE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_KOE_UseDB_KOE.SelectedIndexChanged
        ' The Köne selection goes to propUseDB_Koenemann through the same getDbArt conversion as
        ' the other suppliers.
        Grunddaten.KOEZugang.propUseDB_Koenemann = getDbArt(cmb_KOE_UseDB_KOE.Text)
    End Sub

    Private Sub txt_KOE_Verkehrsnummer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_Verkehrsnummer.TextChanged
        Grunddaten.KOEZugang.propVerkehrsnummer = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KOE_Verkehrsnummer_Lager_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_Verkehrsnummer_Lager.TextChanged
        ' Unlike the KNV, Bratavan and Umbreit stock numbers, the Köne one is trimmed before
        ' storing.
        Grunddaten.KOEZugang.propVerkehrsnummerLager = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KOE_Benutzername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_Benutzername.TextChanged
        Grunddaten.KOEZugang.propBenutzer = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KOE_MaxHit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_MaxHit.TextChanged
        Grunddaten.KOEZugang.propMaxHits = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KOE_RecordsPerRead_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_RecordsPerRead.TextChanged
        Grunddaten.KOEZugang.propRecordsPerRead = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KOE_Passwort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_Passwort.TextChanged
        Grunddaten.KOEZugang.propPassword = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub check_KOE_OnlineBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_KOE_OnlineBenutzen.CheckedChanged
        Grunddaten.KOEZugang.propOnlineBenutzen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_KOE_URL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_URL.TextChanged
        ' As for KNV, a URL edit flags URLchanged only once the form has finished loading.
        Grunddaten.KOEZugang.propURL = CType(sender, TextBox).Text
        If Not Me.Formloading Then URLchanged = True
    End Sub

    Private Sub txt_KOE_FTP_ReceiveFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_FTP_ReceiveFolder.TextChanged
        Grunddaten.KOEZugang.FTPReceiveFolder = Trim(CType(sender, TextBox).Text)
    End Sub
    Private Sub txt_KOE_FTP_ELSFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_FTP_ELSFolder.TextChanged
        ' The ELS folder exists only for Köne. Besides manual edits, it is set by the FTP user
        ' handler at 343 and 347.
        Grunddaten.KOEZugang.FTPELSFolder = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KOE_FTP_SendFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_FTP_SendFolder.TextChanged
        Grunddaten.KOEZugang.FTPSendFolder = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KOE_FTP_URL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_FTP_URL.TextChanged
        Grunddaten.KOEZugang.FTPURL = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_KOE_FTP_User_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_FTP_User.TextChanged
        ' Same isInit guard as KNV and Bratavan.
        If isInit Then Exit Sub
        ' FTPUser is stored before the paths are built, because the paths read it back from
        ' Grunddaten.KOEZugang rather than from the box.
        Grunddaten.KOEZugang.FTPUser = Trim(CType(sender, TextBox).Text)

        ' Köne paths keep the user's case, unlike Bratavan. Example: user "4711" gives
        ' "orders/4711/in", "orders/4711/out" and "orders/4711/els". Each box's own handler then
        ' stores the folder, replacing any custom value.
        If Trim(CType(sender, TextBox).Text) = "" Then
            txt_KOE_FTP_SendFolder.Text = "orders/?????/in"
            txt_KOE_FTP_ReceiveFolder.Text = "orders/?????/out"
            txt_KOE_FTP_ELSFolder.Text = "orders/?????/els"
        Else
            txt_KOE_FTP_SendFolder.Text = "orders/" & Grunddaten.KOEZugang.FTPUser & "/in"
            txt_KOE_FTP_ReceiveFolder.Text = "orders/" & Grunddaten.KOEZugang.FTPUser & "/out"
            txt_KOE_FTP_ELSFolder.Text = "orders/" & Grunddaten.KOEZugang.FTPUser & "/els"
        End If
    End Sub

    Private Sub txt_KOE_FTP_Passwort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_FTP_Passwort.TextChanged
        Grunddaten.KOEZugang.FTPPassword = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_VerkehrsnummerVonKOE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VerkehrsnummerVonKOE.TextChanged
        Grunddaten.KOEZugang.VerkehrsnummerVonKOE = Trim(CType(sender, TextBox).Text)
    End Sub
    Private Sub txt_KOE_Connect_Benutzer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_Connect_Benutzer.TextChanged
        ' Like the Bratavan Connect fields, the Köne Connect user and VKN are stored exactly as
        ' typed, including surrounding spaces.
        Grunddaten.KOEZugang.ConnectBenutzer = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_KOE_Connect_VKN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KOE_Connect_VKN.TextChanged
        Grunddaten.KOEZugang.ConnectVKN = CType(sender, TextBox).Text
    End Sub

    'Köne ender ---------------------------------------------
    'Umbreit ---------------------------------------------

    Private Sub cmb_Umbreit_UseDB_Umbreit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Umbreit_UseDB_Umbreit.SelectedIndexChanged
        ' Umbreit follows the same getDbArt mapping for its database choice.
        Grunddaten.UmbreitZugang.propUseDB_Umbreit = getDbArt(cmb_Umbreit_UseDB_Umbreit.Text)
    End Sub

    Private Sub txt_Umbreit_MaxHit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_MaxHit.TextChanged
        Grunddaten.UmbreitZugang.propMaxHits = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Umbreit_Verkehrsnummer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_Verkehrsnummer.TextChanged
        Grunddaten.UmbreitZugang.propVerkehrsnummer = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Umbreit_VerkehrsnummerLager_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_VerkehrsnummerLager.TextChanged
        ' Stored untrimmed, like the KNV and Bratavan stock numbers.
        Grunddaten.UmbreitZugang.propVerkehrsnummerLager = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Umbreit_Passwort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_Passwort.TextChanged
        Grunddaten.UmbreitZugang.propPassword = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Umbreit_Benutzername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_Benutzername.TextChanged
        Grunddaten.UmbreitZugang.propBenutzer = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Umbreit_RecordsPerRead_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_RecordsPerRead.TextChanged
        Grunddaten.UmbreitZugang.propRecordsPerRead = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub check_Umbreit_OnlineBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_Umbreit_OnlineBenutzen.CheckedChanged
        Grunddaten.UmbreitZugang.propOnlineBenutzen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_Umbreit_URL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_URL.TextChanged
        ' The Umbreit URL is stored untrimmed, and URLchanged is set only outside loading.
        Grunddaten.UmbreitZugang.propURL = CType(sender, TextBox).Text
        If Not Me.Formloading Then URLchanged = True
    End Sub

    Private Sub txt_Umbreit_OLA_Passwort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_OLA_Passwort.TextChanged
        ' The OLA fields (password, user, port, URL) are stored as trimmed text with no
        ' validation. A port typed as "80a" is kept as "80a".
        Grunddaten.UmbreitZugang.OLAPasswort = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Umbreit_OLA_User_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_OLA_User.TextChanged
        Grunddaten.UmbreitZugang.OLAUser = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Umbreit_OLA_Port_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_OLA_Port.TextChanged
        Grunddaten.UmbreitZugang.OLAPort = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Umbreit_OLA_URL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_OLA_URL.TextChanged
        Grunddaten.UmbreitZugang.OLAURL = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Umbreit_FTP_SendFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_FTP_SendFolder.TextChanged
        Grunddaten.UmbreitZugang.FTPSendFolder = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Umbreit_FTP_Passwort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_FTP_Passwort.TextChanged
        ' The Umbreit FTP password property is named FTPPasswort, whereas KNV, Bratavan and Köne
        ' use FTPPassword.
        Grunddaten.UmbreitZugang.FTPPasswort = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Umbreit_FTP_User_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_FTP_User.TextChanged
        ' Unlike KNV, Bratavan and Köne, the Umbreit FTP user has no isInit guard and derives no
        ' folders. The send and receive folders at 424 and 440 are set only by their own boxes.
        Grunddaten.UmbreitZugang.FTPUser = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Umbreit_FTP_URL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_FTP_URL.TextChanged
        Grunddaten.UmbreitZugang.FTPURL = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_Umbreit_FTP_ReceiveFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Umbreit_FTP_ReceiveFolder.TextChanged
        Grunddaten.UmbreitZugang.FTPReceiveFolder = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_VerkehrsnummerVonUmbreit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VerkehrsnummerVonUmbreit.TextChanged
        ' Trimmed before storing, like the Bratavan and Köne counterparts at 266 and 356.
        Grunddaten.UmbreitZugang.VerkehrsnummerVonUmbreit = Trim(CType(sender, TextBox).Text)
    End Sub

    'Umbreit Ende ---------------------------------------------

    Private Sub cmb_VLB_UseDB_VLB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_VLB_UseDB_VLB.SelectedIndexChanged
        ' VLB stores two separate database choices, one for VLB itself and one for the school-book
        ' source at 454. Each is converted from its combo's Text by getDbArt.
        Grunddaten.VLBZugang.propUseDB_VLB = getDbArt(cmb_VLB_UseDB_VLB.Text)
    End Sub

    Private Sub cmb_VLB_UseDB_Schulbuch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_VLB_UseDB_Schulbuch.SelectedIndexChanged
        Grunddaten.VLBZugang.propUseDB_Schulbuch = getDbArt(cmb_VLB_UseDB_Schulbuch.Text)
    End Sub

    Private Sub txt_VLB_Verkehrsnummer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VLB_Verkehrsnummer.TextChanged
        ' The VLB credentials and limits are trimmed like those of the other suppliers. VLB has no
        ' stock number, FTP or Connect fields in this form.
        Grunddaten.VLBZugang.propVerkehrsnummer = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_VLB_RecordsPerRead_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VLB_RecordsPerRead.TextChanged
        Grunddaten.VLBZugang.propRecordsPerRead = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_VLB_Passwort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VLB_Passwort.TextChanged
        Grunddaten.VLBZugang.propPassword = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_VLB_Benutzername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VLB_Benutzername.TextChanged
        Grunddaten.VLBZugang.propBenutzer = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_VLB_MaxHit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VLB_MaxHit.TextChanged
        Grunddaten.VLBZugang.propMaxHits = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub check_VLB_OnlineBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_VLB_OnlineBenutzen.CheckedChanged
        Grunddaten.VLBZugang.propOnlineBenutzen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_VLB_URL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VLB_URL.TextChanged
        ' URLchanged is set only outside loading, as for the other supplier URLs.
        Grunddaten.VLBZugang.propURL = CType(sender, TextBox).Text
        If Not Me.Formloading Then URLchanged = True
    End Sub

    ''' <summary>
    ''' This handler is wired to check_VLB_VerlagsdatenOnDetail and writes VerlagsdatenOnDetail,
    ''' whatever its own name says.
    ''' </summary>
    Private Sub check_VLB_VerlagsdatenManuell_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_VLB_VerlagsdatenOnDetail.CheckedChanged
        Grunddaten.VLBZugang.VerlagsdatenOnDetail = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_VLB_MedienOnDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_VLB_MedienOnDetail.CheckedChanged
        ' MediaOnDetail is set from check_VLB_MedienOnDetail in the same direct way.
        Grunddaten.VLBZugang.MediaOnDetail = CType(sender, CheckBox).Checked
    End Sub

    Private Sub cmb_ZVAB_UseDB_ZVAB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_ZVAB_UseDB_ZVAB.SelectedIndexChanged
        Grunddaten.ZVABZugang.propUseDB_ZVAB = getDbArt(cmb_ZVAB_UseDB_ZVAB.Text)
    End Sub

    Private Sub check_ZVAB_OnlineBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ZVAB_OnlineBenutzen.CheckedChanged
        ' ZVAB has an online flag but no URLchanged-style guard on it.
        Grunddaten.ZVABZugang.propOnlineBenutzen = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' As with the KNV CD checkbox at 138, no Handles clause attaches this handler here.
    ''' </summary>
    Private Sub check_ZVAB_CDBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Grunddaten.ZVABZugang.propCDBenutzen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_ZVAB_Verkehrsnummer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ZVAB_Verkehrsnummer.TextChanged
        ' The ZVAB handlers store the raw text with no Trim, so " 12345" keeps its leading space.
        ' This differs from every other supplier's number and credential fields.
        Grunddaten.ZVABZugang.propVerkehrsnummer = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_ZVAB_Benutzername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ZVAB_Benutzername.TextChanged
        Grunddaten.ZVABZugang.propBenutzer = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_ZVAB_Passwort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ZVAB_Passwort.TextChanged
        Grunddaten.ZVABZugang.propPassword = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_ZVAB_RecordsPerRead_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ZVAB_RecordsPerRead.TextChanged
        ' RecordsPerRead and MaxHits are kept as typed text; an empty box stores an empty string.
        Grunddaten.ZVABZugang.propRecordsPerRead = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_ZVAB_MaxHit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ZVAB_MaxHit.TextChanged
        Grunddaten.ZVABZugang.propMaxHits = CType(sender, TextBox).Text
    End Sub

    Private Sub check_ZVAB_Preis_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ZVAB_Preis_Percent.CheckedChanged
        ' Each price option is a checkbox plus a value box stored separately. Ticking the checkbox
        ' does not check or clear the matching value, and the percentage and fixed options are set
        ' independently of each other.
        Grunddaten.ZVABZugang.PreisanzeigeErhoehen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_ZVAB_PreisProzent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ZVAB_PreisProzent.TextChanged
        ' The percentage is stored as entered, so "10,5" stays the text "10,5". Any numeric
        ' reading happens wherever PreisProzentsatz is used, not here.
        Grunddaten.ZVABZugang.PreisProzentsatz = CType(sender, TextBox).Text
    End Sub

    Private Sub check_ZVAB_Preis_Fix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ZVAB_Preis_Fix.CheckedChanged
        Grunddaten.ZVABZugang.PreisanzeigeErhoehenFix = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_ZVAB_PreisFix_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ZVAB_PreisFix.TextChanged
        ' The fixed surcharge is also kept as raw text, alongside its own PreisanzeigeErhoehenFix
        ' flag from 535.
        Grunddaten.ZVABZugang.PreisFix = CType(sender, TextBox).Text
    End Sub

    Private Sub check_ZVAB_Portoaufschlag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ZVAB_Portoaufschlag.CheckedChanged
        Grunddaten.ZVABZugang.PortoAufschlagen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_ZVAB_Portoaufschlag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ZVAB_Portoaufschlag.TextChanged
        ' The postage surcharge text pairs with the PortoAufschlagen flag set at 543 and is stored
        ' untrimmed.
        Grunddaten.ZVABZugang.Portoaufschlag = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_ZVAB_URL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ZVAB_URL.TextChanged
        ' The ZVAB URL is stored untrimmed and raises URLchanged only once loading has finished,
        ' the same as the KNV, Köne, Umbreit and VLB URLs.
        Grunddaten.ZVABZugang.propURL = CType(sender, TextBox).Text
        If Not Me.Formloading Then URLchanged = True
    End Sub

End Class
