Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.Basis

''' <summary>
''' Dialog for entering the access code. The caller checks DialogResult for OK and then reads
''' AuthCode.
''' </summary>
Public Class tpGKalenderAuthCodeEingabe

#Region "Konstanten"
    '****************************************************************************************************************************************************************
    'Konstanten
    '****************************************************************************************************************************************************************
    Private Const DEFAULT_CODE_TEXT As String = "Hier Google Code eingeben!"
    '****************************************************************************************************************************************************************

#End Region


#Region "Properties"
    '****************************************************************************************************************************************************************
    'Properties
    '****************************************************************************************************************************************************************

    ''' <summary>
    ''' enthält den Google API Authentifikationscode, der nach Anmeldung im Browser per Hand 
    ''' in die Eingabemaske eingetragen wird.
    ''' </summary>
    Public Property AuthCode() As String
        Get
            Return m_AuthCode
        End Get
        Set(ByVal value As String)
            m_AuthCode = value
        End Set
    End Property
    ''' <summary>
    ''' Stays Nothing on a new instance. In this form only btnOK_Click assigns it, so after a cancel
    ''' it keeps its earlier value.
    ''' </summary>
    Private m_AuthCode As String
    '****************************************************************************************************************************************************************
#End Region


#Region "Methoden"

    '********************************************************************************************************************************** 
    'Konstruktor
    '**********************************************************************************************************************************
    ''' <summary>
    ''' Erzeugt eine neue Instanz von tpGKalenderAuthCodeEingabe.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        'die Begruessungstext
        txtAuthCode.Text = DEFAULT_CODE_TEXT

    End Sub
    '**********************************************************************************************************************************

    '********************************************************************************************************************************** 
    'Fensterschließen
    '**********************************************************************************************************************************
    ''' <summary>
    ''' haendelt das vorzeitige Schließen des Fensters ohne Autgabe des AuthCode 
    ''' </summary>
    Private Sub tpGKalenderAuthCodeEingabe_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This runs after every close, whether from OK, Abbrechen or the title bar. Any result
        ' other than OK is reported as Cancel, so callers only need to test for OK.
        If Not (Me.DialogResult = Windows.Forms.DialogResult.OK) Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
    '**********************************************************************************************************************************

    '********************************************************************************************************************************** 
    'OK BUTTON Klick
    '**********************************************************************************************************************************
    ''' <summary>
    ''' uebernimmt den AuthCode aus dem Eingabefeld
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'Wenn der Defaulttext drinsteht, soll dies als Fehler gemeldet werden
        If txtAuthCode.Text = DEFAULT_CODE_TEXT Then

            ' Only the unchanged prompt text is rejected, and the dialog stays open. An emptied or
            ' blank field is still accepted as the code.
            MsgBox("Bitte Google Code in das Eingabefeld eintragen", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Eingabefeld ausfüllen!")
        Else
            'Authentifkationscode setzen
            AuthCode = UtilString.NZ(txtAuthCode.Text)
            'hier den Closeabfang ausschalten
            Me.DialogResult = Windows.Forms.DialogResult.OK
            ' DialogResult must be set before Close. Otherwise the FormClosed handler would see a
            ' non-OK result and report Cancel.
            Me.Close()
        End If


    End Sub
    '**********************************************************************************************************************************
    '********************************************************************************************************************************** 
    'ABBRECHEN BUTTON Klick
    '**********************************************************************************************************************************
    ''' <summary>
    ''' haendelt das Schließen des Fensters ohne Autgabe des AuthCode 
    ''' </summary>
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' No result is set here. FormClosed turns this close into Cancel and AuthCode is left
        ' unchanged.
        Me.Close()
    End Sub
    '**********************************************************************************************************************************


#End Region

End Class
