' Menu command handlers for the register's main screen, all working against the main UI object
' passed to the constructor. Commands that book money or change receipts (payout, deposit, payment
' type change, cancellation) first check KasseMussNeuGestartetWerden and stop with a message once
' the day is closed. Admin functions (daily sales comparison, DSFinV-K export, register overview,
' finance report) run only after DiverseFunktionen.AdminPasswortOK succeeds. Receipt tools share
' clsUiBelegeTools, differing only by call mode, and each gets the main form's register number
' before Start. The GoTo methods forward a named function with arguments through
' EvrovanWpfAccessAufruf.
Imports Quatero.Kasse.Daten
Imports Belletra.POS.Dsfinvk
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF
Imports System.Windows.Forms

Public Class KasseMain_MenüAufrufe

    Public Sub ExecDoAuszahlung()
        '****************************************************************************************************************
        If m_Hauptform.KasseMussNeuGestartetWerden Then
            EvrovanMsgBox.Show("Der aktuelle Tag wurde bereits abgeschlossen, es sind keine Buchungen mehr möglich",
                            EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If
        '****************************************************************************************************************

        Dim objAuszahlung As New Auszahlung
        ' Any earlier payout handler on the main form is dropped and replaced by a fresh one bound
        ' to the main form, so the window does not reuse old state.
        m_Hauptform.objAuszahlung = Nothing
        m_Hauptform.objAuszahlung = New clsUiAuszahlungen(m_Hauptform)

        If Not m_Hauptform.objAuszahlung Is Nothing = True Then
            ' The payout window binds to the main UI object itself, not to the handler just
            ' created.
            objAuszahlung.DataContext = m_Hauptform
            objAuszahlung.Show()
        End If

    End Sub

    Public Sub ExecDoAbschluss()
        ' The checks and the closing run inside the main UI object; this only passes the call
        ' label and a True flag.
        m_Hauptform.AbschlussBelegeChecken("AbschlussAufruf", True)
    End Sub

    Public Sub ExecDoEinzahlung()
        '****************************************************************************************************************
        If m_Hauptform.KasseMussNeuGestartetWerden Then
            EvrovanMsgBox.Show("Der aktuelle Tag wurde bereits abgeschlossen, es sind keine Buchungen mehr möglich",
                            EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If
        '****************************************************************************************************************

        Dim objEinzahlung As New Einzahlung
        m_Hauptform.objEinzahlung = Nothing
        If Not m_Hauptform.objEinzahlung Is Nothing = True Then
            objEinzahlung.DataContext = m_Hauptform
            objEinzahlung.ShowDialog()
        End If

    End Sub

    Public Sub ExecDoListeBelegeDrucken()

        Dim objBelegTools As New clsUiBelegeTools(clsUiBelegeTools.eAufrufArt_Tools.ListeDrucken)
        ' The register number has to be assigned before Start so the tool already has it when it
        ' runs.
        objBelegTools.AktKassenNr = m_Hauptform.KassenNr
        objBelegTools.Start()

    End Sub

    Public Sub ExecDoBelegeDrucken()

        Dim objBelegTools As New clsUiBelegeTools(clsUiBelegeTools.eAufrufArt_Tools.BonDrucken)
        objBelegTools.AktKassenNr = m_Hauptform.KassenNr
        objBelegTools.Start()

    End Sub

    Public Sub ExecTagesUmsatzCheck()

        If DiverseFunktionen.AdminPasswortOK Then

            Dim objTagesUmsatzParameter As New TagesUmsatzImVergleich
            ' Values are loaded before the window appears; Show is non-modal, so this method
            ' returns while the window stays open.
            objTagesUmsatzParameter.WerteAnzeigen()
            objTagesUmsatzParameter.Show()

        End If

    End Sub

    Public Sub ExecDsfinvkExport()

        If DiverseFunktionen.AdminPasswortOK Then
            Dim DSFinVK_Export_Form As New DSFinVK_Export_Form
            ' ShowDialog blocks until the export window is closed.
            DSFinVK_Export_Form.ShowDialog()

        End If
    End Sub

    Public Sub ExecdoKasseÜbersicht()

        If DiverseFunktionen.AdminPasswortOK Then

            Dim objAbschlussÜbersicht As New clsUIKassenAbschlussÜbersicht
            objAbschlussÜbersicht.KassenNr = m_Hauptform.KassenNr
            objAbschlussÜbersicht.Start()

        End If

    End Sub

    Public Sub ExecDoZahlArtÄndern()

        '****************************************************************************************************************
        If m_Hauptform.KasseMussNeuGestartetWerden Then
            EvrovanMsgBox.Show("Der aktuelle Tag wurde bereits abgeschlossen, es sind keine Buchungen mehr möglich", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If
        '****************************************************************************************************************

        Dim objBelegTools As New clsUiBelegeTools(clsUiBelegeTools.eAufrufArt_Tools.ZahlartÄndern)
        objBelegTools.AktKassenNr = m_Hauptform.KassenNr
        objBelegTools.Start()

    End Sub

    Public Sub ExecDoKasseÖffnen()

        ' No day-closed check applies here, so the drawer can be opened after the day is closed.
        DiverseFunktionen.KassenSchubladeÖffnen()

    End Sub

    Public Sub ExecDoBelegeAddieren()

        m_Hauptform.BelegeAddierenFormÖffnen()

    End Sub

    Public Sub ExecDoBelegRueckgabe()

        ' Unlike cancellation and payment type change, returns are started without the day-closed
        ' check.
        Dim objBelegTools As New clsUiBelegeTools(clsUiBelegeTools.eAufrufArt_Tools.BonRueckgabe)
        objBelegTools.AktKassenNr = m_Hauptform.KassenNr
        objBelegTools.Start()

    End Sub

    Public Sub ExecDoBelegStorno()
        Dim lngAbschluss As Integer

        '****************************************************************************************************************
        If m_Hauptform.KasseMussNeuGestartetWerden Then
            EvrovanMsgBox.Show("Der aktuelle Tag wurde bereits abgeschlossen, es sind keine Buchungen mehr möglich", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If
        '****************************************************************************************************************

        lngAbschluss = 0
        Dim dateÖltestesBelegdatum As Date
        Dim intKassenNr As Integer = m_Hauptform.KassenNr

        ' The cancellation tool starts only if the data layer returns True for this register,
        ' queried with lngAbschluss 0 and True; the date it may fill is not used afterwards.
        If m_Hauptform.objBelegeDaten.Get_BelegDatumOhneAbschluss_Min(intKassenNr, lngAbschluss, dateÖltestesBelegdatum, True) Then
            Dim objBelegTools As New clsUiBelegeTools(clsUiBelegeTools.eAufrufArt_Tools.Storno)
            objBelegTools.AktKassenNr = m_Hauptform.KassenNr
            objBelegTools.Start()
        Else
            ' Reached when the query returns False, so the cancellation tool is never opened.
            EvrovanMsgBox.Show("Für den aktuellen Tag sind noch keine Buchungen vorhanden", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

    End Sub

    Public Sub ExecDoArtikelStart()

        ' Forwards to ExecGoToLibrasSortiment, so both commands run "ArtikelÖffnen".
        ExecGoToLibrasSortiment()

    End Sub


    Public Sub ExecDoGutscheinErstellen()


    End Sub

    Public Sub ExecDoGutscheinEinlösen()


    End Sub

    Public Sub ExecDoAnzahlungHistorie()

        Dim objSucheAnzeige As New clsUiAnzahlung_Historie
        ' Both history commands pass -1 to their display method; the Gutschein handler also
        ' receives the main UI object, this one does not.
        objSucheAnzeige.GefundeneAnzahlungAnzeigen(-1)

    End Sub

    Public Sub ExecDoGutscheinHistorie()

        Dim objSucheAnzeige As New clsUiGutschein_Historie(m_Hauptform)
        objSucheAnzeige.GefundeneGutscheinAnzeigen(-1)

    End Sub

    Public Sub ExecDoFinanzbericht()

        If DiverseFunktionen.AdminPasswortOK Then

            Dim objFinanzbericht As New Finanzbericht
            ' Unlike payout and deposit, this window gets its own new UI object as DataContext
            ' rather than the main form.
            objFinanzbericht.DataContext = New clsUIFinanzbericht
            objFinanzbericht.ShowDialog()
        End If

    End Sub
    Public Sub ExecDoEcCashAbschluss()

        ' Card terminal functions run only when EasyZVT_Konf_KasseDruck is set; otherwise the
        ' command does nothing and shows no message.
        If VorgabenVerwalten.globalVorgaben.EasyZVT_Konf_KasseDruck = True Then


            Dim erg = EvrovanWpfMsgBox.Show(NameOf(KasseMain_MenüAufrufe), "EC Abschluss starten", "Soll der Abschluss des EC Cash Gerätes gestartet werden?",
                   "Abschluss EC-Gerät",
                   "EC Abschluss starten",
                   "Abbrechen")
            ' Only the start button (vbYes) begins the closing; cancel leaves the terminal
            ' untouched.
            If erg = vbYes Then

                Dim EasyZVT As New EasyZVT
                EasyZVT.StarteTagesAbschluss()

            End If
        End If

    End Sub

    Public Sub ExecdoEcCashAbschlussNachdrucken()

        ' Reprint and diagnosis start without the confirmation that the closing asks for.
        If VorgabenVerwalten.globalVorgaben.EasyZVT_Konf_KasseDruck Then

            Dim objEasyZVT As New EasyZVT
            objEasyZVT.StarteTagesAbschlussNachdrucken()

        End If

    End Sub

    Public Sub ExecDoEcCashDiagnoseDrucken()

        If VorgabenVerwalten.globalVorgaben.EasyZVT_Konf_KasseDruck Then

            Dim objEasyZVT As New EasyZVT
            objEasyZVT.StarteDiagnose()

        End If

    End Sub

    Public Sub ExecDoArtikelSuche()



    End Sub

    Public Sub ExecDoMakroInBeleg()

    End Sub


    Public Sub ExecDoEinstellungen()

        ' Any exception from building, Init or the dialog is shown as full text in a message box
        ' instead of reaching the caller.
        Try
            Dim objKasseVorgaben As Vorgaben = New Vorgaben
            Dim objKasseVorgabenUi As clsUIVorgaben = New clsUIVorgaben
            objKasseVorgaben.DataContext = objKasseVorgabenUi
            ' DataContext is assigned before Init, so Init runs with the settings UI object
            ' already attached.
            objKasseVorgaben.Init()
            objKasseVorgaben.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub



    Public Sub ExecGoToLiBraS()

        Dim blnAccessStarten As Boolean = True

        Dim objAccessAufruf As New EvrovanWpfAccessAufruf

        ' The first argument names the function to run; further arguments, as in the methods
        ' below, are passed along to it.
        objAccessAufruf.RunFunctionWithArgs("COM_OpenLiBraSWPF")

    End Sub

    Public Sub ExecGoToLibrasAbo()

        Dim blnAccessStarten As Boolean = True

        Dim objAccessAufruf As New EvrovanWpfAccessAufruf

        objAccessAufruf.RunFunctionWithArgs("COM_OpenAbo")

    End Sub

    Public Sub ExecGoToLibrasRechnung()

        Dim blnAccessStarten As Boolean = True

        Dim objAccessAufruf As New EvrovanWpfAccessAufruf

        objAccessAufruf.RunFunctionWithArgs("COM_OpenRechnung")

    End Sub

    Public Sub ExecGoToLibrasSortiment()

        Dim blnAccessStarten As Boolean = True

        Dim objAccessAufruf As New EvrovanWpfAccessAufruf

        objAccessAufruf.RunFunctionWithArgs("ArtikelÖffnen")

    End Sub

    Public Sub ExecGoToLibrasKunden()

        Dim blnAccessStarten As Boolean = True

        Dim objAccessAufruf As New EvrovanWpfAccessAufruf

        ' Customers and suppliers use the same function; only the second argument, "Kunde" or
        ' "Lieferant", differs.
        objAccessAufruf.RunFunctionWithArgs("AdrFormularOeffnen", "Kunde")

    End Sub

    Public Sub ExecGoToLibrasLieferanten()

        Dim blnAccessStarten As Boolean = True

        Dim objAccessAufruf As New EvrovanWpfAccessAufruf

        objAccessAufruf.RunFunctionWithArgs("AdrFormularOeffnen", "Lieferant")

    End Sub

    Public Sub ExecGoToLibrasBestellungen()

        Dim blnAccessStarten As Boolean = True

        Dim objAccessAufruf As New EvrovanWpfAccessAufruf

        ' The orders view is opened with the arguments "0" and False.
        objAccessAufruf.RunFunctionWithArgs("VorgängeBeiEinemLieferanten", "0", False)

    End Sub

    ''' <summary>
    ''' Set once in the constructor; every command reads the main form's state and register number
    ''' through it.
    ''' </summary>
    Private Property m_Hauptform As clsUiKasseMain

    Public Sub New(HauptForm As clsUiKasseMain)
        m_Hauptform = HauptForm
    End Sub

End Class
