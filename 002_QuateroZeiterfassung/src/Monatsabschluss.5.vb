' Prints or previews the short and long hours lists and the detailed month-end report for the
' employee and date range currently held by the Monatsabschluss form, and handles some form-level
' layout, focus and painting details. Each print routine first checks the shared fields
' dtmZK_Datum_Min, dtmZK_Datum_Max, Mitarbeiter and Monat. It then builds a one-entry employee
' dictionary and hands it, with the dates and a month/year label from GetMonatsJahrString, to
' ZFDruckProvider. Leaving the form passes the selected employee number back to frmZeiterfMain.
Imports System.Drawing.Printing
Imports Quatero.Zeiterfassung.Velbefen
Imports Quatero.Adressen.Allgemein
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Zeiterfassung.Velbefen.StammDB
Imports DevExpress
Imports Quatero.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.CFG
Imports Microsoft
Imports Quatero.ProjektRegieauftrag

Partial Public Class Monatsabschluss
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private Delegate Sub MonatsabschlussErgAnz(ByVal Erg As String)

    Private Delegate Sub DelFelderLoeschen()
    Private Delegate Sub DelKeinMonatsabschluss()

    Private Delegate Sub DelMonatJanuarOrNot(ByVal wert As Boolean)
    Private Delegate Sub DelZAzuLSVisible(ByVal visible As Boolean)

#Region "Stundenliste Druck Button"
    ''' <summary>
    ''' Zeigt Monatsabschluss-Liste in der Kurzform als Vorschau an
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub StdListeKurzVorschau()
        ' Comparing with Nothing tests for default values: an unset Date equals DateTime.MinValue,
        ' a numeric Mitarbeiter equals 0, and Monat < Nothing means Monat is negative. Or does not
        ' short-circuit, so every comparison is evaluated, and any failing check skips printing
        ' without a message.
        If dtmZK_Datum_Min = Nothing Or dtmZK_Datum_Max = Nothing Then
            Exit Sub
        ElseIf Mitarbeiter = Nothing Or Mitarbeiter = -1 Or Mitarbeiter = 0 Then
            Exit Sub
        ElseIf Monat < Nothing Or Monat = Nothing Then
            Exit Sub
        End If

        'Druck Stundenliste
        Dim ZFDrucken As New ZFDruckProvider
        ' The provider takes a map from employee number to name; here it holds only the currently
        ' selected employee.
        Dim dictMitarbeiter As New Dictionary(Of Long, String)
        dictMitarbeiter.Add(Mitarbeiter, ZeitErfAllgemein.GetMitarbeiterName(Mitarbeiter))
        ' The first argument is True here and in the other Vorschau routines and False in the
        ' direct-print ones; only the .Date part of each bound is passed, so time of day is
        ' dropped.
        ZFDrucken.Drucken_StundenListeKurz(True, dtmZK_Datum_Min.Date, dtmZK_Datum_Max.Date, dictMitarbeiter, GetMonatsJahrString(dtmZK_Datum_Min))

    End Sub

    Private Sub StdListeLang()
        If dtmZK_Datum_Min = Nothing Or dtmZK_Datum_Max = Nothing Then
            Exit Sub
        ElseIf Mitarbeiter = Nothing Or Mitarbeiter = -1 Or Mitarbeiter = 0 Then
            Exit Sub
        ElseIf Monat < Nothing Or Monat = Nothing Then
            Exit Sub
        End If

        'Druck Stundenliste
        Dim ZFDrucken As New ZFDruckProvider
        Dim dictMitarbeiter As New Dictionary(Of Long, String)
        dictMitarbeiter.Add(Mitarbeiter, ZeitErfAllgemein.GetMitarbeiterName(Mitarbeiter))
        ' Same checks and data as StdListeLangVorschau, but the first argument is False, giving a
        ' direct print instead of a preview.
        ZFDrucken.Drucken_StundenListeLang(False, dtmZK_Datum_Min.Date, dtmZK_Datum_Max.Date, dictMitarbeiter, GetMonatsJahrString(dtmZK_Datum_Min))

    End Sub
    Private Sub StdListeLangVorschau()
        If dtmZK_Datum_Min = Nothing Or dtmZK_Datum_Max = Nothing Then
            Exit Sub
        ElseIf Mitarbeiter = Nothing Or Mitarbeiter = -1 Or Mitarbeiter = 0 Then
            Exit Sub
        ElseIf Monat < Nothing Or Monat = Nothing Then
            Exit Sub
        End If

        'Druck Stundenliste
        Dim ZFDrucken As New ZFDruckProvider
        Dim dictMitarbeiter As New Dictionary(Of Long, String)
        dictMitarbeiter.Add(Mitarbeiter, ZeitErfAllgemein.GetMitarbeiterName(Mitarbeiter))
        ZFDrucken.Drucken_StundenListeLang(True, dtmZK_Datum_Min.Date, dtmZK_Datum_Max.Date, dictMitarbeiter, GetMonatsJahrString(dtmZK_Datum_Min))

    End Sub

#End Region

#Region "Drucken Monatsabschl. Detail"

    Private Sub MonatsabschlDetail()
        If dtmZK_Datum_Min = Nothing Or dtmZK_Datum_Max = Nothing Then
            Exit Sub
        ElseIf Mitarbeiter = Nothing Or Mitarbeiter = -1 Or Mitarbeiter = 0 Then
            Exit Sub
        ElseIf Monat < Nothing Or Monat = Nothing Then
            Exit Sub
        End If


        Dim ZFDrucken As New ZFDruckProvider
        Dim dictMitarbeiter As New Dictionary(Of Long, String)
        dictMitarbeiter.Add(Mitarbeiter, ZeitErfAllgemein.GetMitarbeiterName(Mitarbeiter))
        ' The trailing False and 1 are passed identically by both detail routines; only the first
        ' flag differs from MonatsabschlDetailVorschau.
        ZFDrucken.Drucken_MonatsabschlussDetail(False, dtmZK_Datum_Min.Date, dtmZK_Datum_Max.Date, dictMitarbeiter, GetMonatsJahrString(dtmZK_Datum_Min), False, 1)

    End Sub

    Private Sub MonatsabschlDetailVorschau()
        If dtmZK_Datum_Min = Nothing Or dtmZK_Datum_Max = Nothing Then
            Exit Sub
        ElseIf Mitarbeiter = Nothing Or Mitarbeiter = -1 Or Mitarbeiter = 0 Then
            Exit Sub
        ElseIf Monat < Nothing Or Monat = Nothing Then
            Exit Sub
        End If


        Dim ZFDrucken As New ZFDruckProvider
        Dim dictMitarbeiter As New Dictionary(Of Long, String)
        dictMitarbeiter.Add(Mitarbeiter, ZeitErfAllgemein.GetMitarbeiterName(Mitarbeiter))
        ZFDrucken.Drucken_MonatsabschlussDetail(True, dtmZK_Datum_Min.Date, dtmZK_Datum_Max.Date, dictMitarbeiter, GetMonatsJahrString(dtmZK_Datum_Min), False, 1)

    End Sub
#End Region

#Region "Monat/Jahr String"
    ''' <summary>
    ''' Datum in Form für Stundenliste: 01/2016
    ''' </summary>
    ''' <param name="datum"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetMonatsJahrString(datum As Date) As String

        ' This start value is always replaced on the next line.
        Dim Monatsjahr As String = "01/2016"

        ' Whether a leading zero is added depends on datum.Month, while the digits come from the
        ' Monat field; e.g. a datum in March 2016 with Monat = 3 gives "0" & 3 & "/" & 2016 =
        ' "03/2016". IIf evaluates both branches and returns Object, which is joined as text.
        Monatsjahr = IIf(datum.Month < 10, "0" & Monat, Monat) & "/" & datum.Year

        Return Monatsjahr
    End Function
#End Region

    Private Sub NeuLaden()
        ' loadMonatsabschluss is called with True, and the close button is made visible only after
        ' loading returns.
        Dim Abgeschlossen As Boolean = True

        loadMonatsabschluss(Abgeschlossen)
        btnAbschließen.Visible = True
    End Sub

#Region "Adresse für ZK anzeigen"

    Private Sub TableLayoutPanel1_SizeChanged(sender As Object, e As System.EventArgs) Handles TableLayoutPanel1.SizeChanged

        ' Resetting the minimum scroll size to the panel's current size on every resize keeps the
        ' auto-scroll extent in step with the panel.
        TableLayoutPanel1.AutoScrollMinSize = New Size(TableLayoutPanel1.Width, TableLayoutPanel1.Height)

    End Sub

    ''' <summary>
    ''' Setzt den Fokus, um den KeyPress als Scrollen zu verwenden
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TableLayoutPanel1_SetFocus(sender As Object, e As EventArgs) Handles EvrovanSplitContainer1.Enter
        ' Focus moves to the panel whenever the split container is entered, so key presses scroll
        ' it.
        TableLayoutPanel1.Focus()
    End Sub


    Private Sub Monatsabschluss_Leave(sender As Object, e As EventArgs) Handles MyBase.Leave
        ' Reads the Nummer cell of the first selected grid row; only when an address with that
        ' number exists in the personnel group is it copied to frmZeiterfMain.PersonalNr, so the
        ' main form keeps the same employee.
        If Adresse.Exists(CInt(dgvMitarbeiter.SelectedRows(0).Cells("Nummer").Value), AdrGruppe.Personal) Then
            frmZeiterfMain.PersonalNr = CInt(dgvMitarbeiter.SelectedRows(0).Cells("Nummer").Value)
        End If
    End Sub


#End Region


#Region "DoubleBuffered/Flackern vermeiden"

    Public Shared Sub SetDoubleBuffered(ByVal c As Control)
        ' In a terminal server session the control is left unchanged.
        If System.Windows.Forms.SystemInformation.TerminalServerSession Then
            Return
        End If

        ' DoubleBuffered is protected on Control, so reflection with NonPublic and Instance flags
        ' is used to set it on any control from outside.
        Dim aProp As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
        aProp.SetValue(c, True, Nothing)
    End Sub

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is the Win32 WS_EX_COMPOSITED extended style, which paints the form and
            ' its child controls together in one buffered pass to reduce flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

#End Region

End Class
