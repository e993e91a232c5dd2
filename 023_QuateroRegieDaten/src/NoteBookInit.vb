' Reloads a device's master data from the web service once the user confirms. The constructor
' reads the global defaults and creates one notebook-type basket. Start wraps that basket in a
' Stammdaten for each data type and passes it to a receiver object in a fixed order:
' configuration, Monteure, addresses, articles, text blocks, logo and AGB. It then opens the user
' settings and rereads the defaults.
Imports Quatero.RegieDaten.EvrovanWarenKorb.Stammdaten
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.WebService.TelbeNia.NotebookAbgleich

Public Class SharedSubs

End Class

Public Class NoteBookInit

    ''' <summary>
    ''' Every Stammdaten built in Start wraps this single basket.
    ''' </summary>
    Private m_WarenKorb As EvrovanWarenKorb

    Sub New()
        VorgabenVerwalten.globalVorgaben.VorgabenLesen()
        m_WarenKorb = New EvrovanWarenKorb(AuftragsTyp.Notebook)

    End Sub

    Public Sub Start()
        ' Only a Yes answer continues. Any other result leaves Start without loading anything.
        If EvrovanMsgBox.Show("Achtung - diese Funktion nur auf Ihrem Notebook ausführen. Alle benötigten Daten werden gelöscht und dann vom quatero Webservice geladen", EvrovanMsgBoxStyle.ButtonYesNo, "Initialisieren", "Abbrechen", "Mobiles Gerät vorbereiten") = EvrovanMsgBoxResult.EvrovanYes Then


            Try

                ' Each step pairs the shared basket with one StammdatenTyp and calls that
                ' receiver's receive method. Configuration is loaded first.
                Dim stdTypKonfiguration As New EvrovanWarenKorb.Stammdaten(m_WarenKorb, WebService.TelbeNia.NotebookAbgleich.StammdatenTyp.iPadConfig)
                Dim ipadkonfig As New iPadKonfiguration(stdTypKonfiguration)
                ipadkonfig.KonfigurationEmpfangen()

                Dim stdTypMonteur As New EvrovanWarenKorb.Stammdaten(m_WarenKorb, WebService.TelbeNia.NotebookAbgleich.StammdatenTyp.Monteure)
                Dim monteure As New NotebookMonteure(stdTypMonteur)
                monteure.MonteurDatenEmpfangen()


                Dim stdTypAdresse As New EvrovanWarenKorb.Stammdaten(m_WarenKorb, WebService.TelbeNia.NotebookAbgleich.StammdatenTyp.Adressen)
                Dim adressen As New NotebookAdressen(stdTypAdresse)
                adressen.AdressenDatenEmpfangen()

                Dim stdTypArtikel As New EvrovanWarenKorb.Stammdaten(m_WarenKorb, WebService.TelbeNia.NotebookAbgleich.StammdatenTyp.Artikel)
                Dim artikel As New NotebookArtikel(stdTypArtikel)
                artikel.ArtikelDatenEmpfangen()

                Dim stdTypText As New EvrovanWarenKorb.Stammdaten(m_WarenKorb, WebService.TelbeNia.NotebookAbgleich.StammdatenTyp.Textbausteine)
                Dim weiteredaten As New NotebookWeitereDaten(stdTypText)
                weiteredaten.TextDatenEmpfangen()

                Dim stdTypLogo As New EvrovanWarenKorb.Stammdaten(m_WarenKorb, WebService.TelbeNia.NotebookAbgleich.StammdatenTyp.Logo)
                ' The variable is reused for logo and AGB, each time with a new instance bound to
                ' its own type.
                weiteredaten = New NotebookWeitereDaten(stdTypLogo)
                weiteredaten.LogoEmpfangen()

                Dim stdTypAGB As New EvrovanWarenKorb.Stammdaten(m_WarenKorb, WebService.TelbeNia.NotebookAbgleich.StammdatenTyp.AGB)
                weiteredaten = New NotebookWeitereDaten(stdTypAGB)
                weiteredaten.AGBEmpfangen()

                Quatero.Basis.Forms.EvrovanMsgBox.Show("Bitte weisen Sie jetzt dem Programmbenutzer noch den entsprechenden Monteur zu", EvrovanMsgBoxStyle.ButtonOKOnly)

                VorgabeApp.OpenVorgabewerte("Allgemein", "Benutzer", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)

                VorgabenVerwalten.globalVorgabenNachlesen()

            Catch ex As Exception

                ' An exception ends the remaining steps and shows the full exception text. Steps
                ' already finished are not undone here.
                MsgBox(ex.ToString)

            End Try

        End If

    End Sub

End Class
