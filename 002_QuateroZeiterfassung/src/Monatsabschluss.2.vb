' Builds a form whose constructor creates the designer controls, turns on double buffering for
' three layout panels, keeps the passed main window and hides the hour fields for Urlaub and Krank
' when the matching settings say they are counted in days. When the form loads, it calls
' LoadMitarbeiter and then SetMitarbeiter, and sets the year picker to the current date.
Imports System.ComponentModel
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Controls
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen


Partial Public Class Monatsabschluss
    Inherits Quatero.Basis.Forms.EvrovanForm

    Dim zvLblNormal As String = "Normalstunden"

    Private Property SqlReMA As SqlConnectResult
    Private Property SqlReDatum As SqlConnectResult

    Private Property SollAZ_Sum As Double
    Private Property IstAZ_Sum As Double
    Private Property dblUrlaub As Double
    Private Property dblKrank As Double
    Private Property dblArbZeit As Double
    Private Property dblZA As Double
    Private Property dblBez As Double
    Private Property dtmZK_Datum_Min As Date
    Private Property dtmZK_Datum_Max As Date
    Private Property AvgWAZ As Double
    Private Property Mitarbeiter As Integer
    Public BlnNeuerAbschluss As Boolean = False
    Private Property UrlaubTageweise As Boolean
    Private Property KrankTageweise As Boolean

    ''' <summary>
    ''' Shows or hides the Zeitausgleich label pair and its text box as one group, so they always
    ''' share the same visibility.
    ''' </summary>
    Private Sub ZAzuLSVisible(ByVal visible As Boolean)
        lbZeitausgleich.Visible = visible
        lbPZeitausgleich.Visible = visible
        txtZeitAusgleich.Visible = visible
    End Sub

    Public Sub New(ByVal _ZeiterfMain As ZeitErfMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        SetDoubleBuffered(TableLayoutPanel1)
        SetDoubleBuffered(TableLayoutPanel2)
        SetDoubleBuffered(TableLayoutPanel3)
        frmZeiterfMain = _ZeiterfMain

        ' The two settings are read only here, so a setting changed while the form is open has no
        ' effect until a new form is created.
        UrlaubStdEinAusblenden(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkUrlaubTageweise"))
        KrankStdEinAusblenden(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkKrankTageweise"))

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' When tageweise is True, the five Urlaub hour boxes and their five labels are hidden; when it
    ''' is False, they are shown.
    ''' </summary>
    Private Sub UrlaubStdEinAusblenden(ByVal tageweise As Boolean)
        txtUrlaubVM.Visible = Not tageweise
        txtUrlaubNeu.Visible = Not tageweise
        txtUrlaubAM.Visible = Not tageweise
        txtUrlaubMan.Visible = Not tageweise
        txtUrlaubÜ.Visible = Not tageweise
        EvrovanLabel57.Visible = Not tageweise
        EvrovanLabel34.Visible = Not tageweise
        EvrovanLabel58.Visible = Not tageweise
        EvrovanLabel24.Visible = Not tageweise
        EvrovanLabel59.Visible = Not tageweise
    End Sub
    ''' <summary>
    ''' Same rule as for Urlaub, but only three hour boxes and three labels are affected.
    ''' </summary>
    Private Sub KrankStdEinAusblenden(ByVal tageweise As Boolean)
        txtKrankVM.Visible = Not tageweise
        txtKrankAM.Visible = Not tageweise
        txtKrankÜ.Visible = Not tageweise
        EvrovanLabel62.Visible = Not tageweise
        EvrovanLabel61.Visible = Not tageweise
        EvrovanLabel60.Visible = Not tageweise
    End Sub
    ''' <summary>
    ''' Runs after the constructor, so the Urlaub and Krank visibility is already set.
    ''' </summary>
    Private Sub Monatsabschluss_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        LoadMitarbeiter()
        SetMitarbeiter()

        NUDJahr.DateTime = Date.Now

    End Sub

End Class
