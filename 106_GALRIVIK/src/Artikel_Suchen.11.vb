' Handles the article search window's menu bar and a few of its buttons. It opens and closes the
' auto-import form, opens dialogs for e-book sales history, new requests, new offers and the log,
' and loads the user's own requests or offers through the normal search path. Both load routines
' hide the search bar, write a customer-number and customer-group criterion into it, toggle the
' matching search source and run the search before restoring the bar. A timer starts a background
' search for stored requests whenever all search threads have stopped, first removing the previous
' results of that search from the finished-article list.
Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Menüleiste"

    Private Sub AutoimportStartenToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoimportStartenToolStripMenuItem.Click
        AutoImport.show()
    End Sub

    Private Sub AutoimportBeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoimportBeendenToolStripMenuItem.Click
        closeAutoImport()
    End Sub

    ''' <summary>
    ''' Any exception from Close is swallowed, for example when the form is already closed, and the
    ''' reference is cleared whether or not closing succeeded.
    ''' </summary>
    Private Sub closeAutoImport()
        Try
            AutoImport.close()
        Catch ex As Exception

        End Try
        AutoImport = Nothing
    End Sub

    Private Sub EbookVerkaufshistorieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EbookVerkaufshistorieToolStripMenuItem.Click
        Dim frm As New frmOrderEbookHistory
        objUtil.setlocation(frm, Me)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Menüleiste: Gesuch einstellen
    ''' </summary>
    Private Sub GesuchEinstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GesuchEinstellenToolStripMenuItem.Click
        Dim frmAddGesuch As New frmAddGesuch
        objUtil.setlocation(frmAddGesuch, Me)
        frmAddGesuch.Show()
    End Sub

    ''' <summary>
    ''' Öffnet die Liste aller angelegten Gesuche
    ''' </summary>
    Private Sub MeineGesucheToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeineGesucheToolStripMenuItem.Click
        loadEigeneGesuche()
    End Sub

    ''' <summary>
    ''' Lädt die eigenen Gesuche
    ''' </summary>
    Private Sub loadEigeneGesuche()
        setHighlight(cmd_BelletraWebserviceGesuche, 0)
        ClearAndFocusSearchbar()
        ' The flag is set before the search runs and is not reset in this routine.
        loadEigeneAngeboteGesuche = True
        ' The bar is hidden while it holds the raw criterion string, which the search reads, and
        ' is shown again only after the search has run.
        Suchbegriff.Visible = False
        ' The criterion joins the customer-number criterion with the online customer ID, then "
        ' UND ", then the customer-group criterion with value 2; with ID 4711 the number part
        ' reads "4711 UND ".
        Suchbegriff.Text = SuchArt.kritKundenNr & ObjectHandler.GlobaleVariablen.Online_KundenID.ToString & " UND " & SuchArt.kritKundengruppe & 2
        ToogleSuche(cmd_BelletraWebserviceGesuche, New EventArgs, False, True)
        ' This must run while Suchbegriff still holds the criterion, because it is overwritten on
        ' the next line.
        NachArtikelSuchen(True, False)
        Suchbegriff.Text = "Eigene Gesuche"
        Suchbegriff.Visible = True
    End Sub

    ''' <summary>
    ''' Öffnet die Liste aller angelegten Angebote
    ''' </summary>
    Private Sub MeineAngeboteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeineAngeboteToolStripMenuItem.Click
        loadEigeneAngebote()
    End Sub

    Private Sub loadEigeneAngebote()
        setHighlight(cmd_BelletraWebserviceAngebote, 0)
        ClearAndFocusSearchbar()
        loadEigeneAngeboteGesuche = True
        Suchbegriff.Visible = False
        Suchbegriff.Text = SuchArt.kritKundenNr & ObjectHandler.GlobaleVariablen.Online_KundenID.ToString & " UND " & SuchArt.kritKundengruppe & 2
        ToogleSuche(cmd_BelletraWebserviceAngebote, New EventArgs, False, True)
        NachArtikelSuchen(True, False)
        ' Unlike the request loader, this clears the bar instead of showing a label.
        Suchbegriff.Text = ""
        Suchbegriff.Visible = True
    End Sub


    ''' <summary>
    ''' Prüft eingestellten Gesuche auf neue hinzugekommene Titel
    ''' </summary>
    ''' <param name="sender"> Das Objekt welches das Ereignis aufruft </param>
    ''' <param name="e"> Ereignisparameter </param>
    Private Sub timer_Gesuche_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_Gesuche.Tick
        ' A tick does nothing while an automatic request search is already running or while the
        ' request source is selected manually.
        If AutoGesucheAktiv = True Then Exit Sub
        If cmd_BelletraWebserviceGesuche.Checked = True Then Exit Sub

        ' A new run starts only when no search thread is active; the next check then follows after
        ' 15 minutes, otherwise after one minute.
        If ThreadHandler.checkAllThreadsStoppedBool = True Then
            timer_Gesuche.Interval = 900000 '15 min
            AutoGesucheAktiv = True
            ThreadTimer.Start()
            ' Results of the previous automatic run are removed from the finished articles one by
            ' one, and a failed Remove for one item does not stop the loop.
            If fertigeArtikel.Count > 0 Then
                For x = 0 To GefundeneArtikel_BelletraGesuche.Count - 1
                    Try
                        fertigeArtikel.Remove(GefundeneArtikel_BelletraGesuche.Item(x))
                    Catch ex As Exception

                    End Try
                Next
            End If

            ' The list is emptied so that the new run collects only fresh results.
            GefundeneArtikel_BelletraGesuche.Clear()
            If objSearchHandler Is Nothing Then objSearchHandler = New clsSearchHandler

            'Gesuchs-Suchanfrage für eingestellte Gesuche
            objSearchHandler.BelletraGesuche = New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Gesuche, SuchArt.DB_BELLETRA_GESUCHE, True, False)
            ' Each run gets a new API object and a new thread that executes its SucheStarten
            ' method.
            ThreadHandler.BelletraGesucheThread = New Threading.Thread(AddressOf objSearchHandler.BelletraGesuche.SucheStarten)
            ThreadHandler.startThread(ThreadHandler.BelletraGesucheThread)
        Else
            timer_Gesuche.Interval = 60000 '1min
        End If
    End Sub

    ''' <summary>
    ''' Öffnet das Menü für selektive Suche für Eigene Angebote
    ''' </summary>
    Private Sub cmd_BelletraWebserviceAngebote_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmd_BelletraWebserviceAngebote.MouseDown
        ' Only the right mouse button builds the popup, whose single entry calls
        ' loadEigeneAngebote.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pop As New Quatero.Basis.Forms.PopUp(SuchAnbieter)
            pop.AddItem("Eigene Angebote laden", AddressOf loadEigeneAngebote)
        End If
    End Sub

    ''' <summary>
    ''' Öffnet das Menü für selekitve Suche für eigene Gesuche
    ''' </summary>
    Private Sub cmd_BelletraWebserviceGesuche_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmd_BelletraWebserviceGesuche.MouseDown
        ' Right-click counterpart for requests, whose single entry calls loadEigeneGesuche.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pop As New Quatero.Basis.Forms.PopUp(SuchAnbieter)
            pop.AddItem("Eigene Gesuche laden", AddressOf loadEigeneGesuche)
        End If
    End Sub

    Private Sub AngebotEinstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AngebotEinstellenToolStripMenuItem.Click
        Dim frm As New frmAddAngebot
        frm.Show()
    End Sub

    Private Sub LOGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LOGToolStripMenuItem.Click
        Dim frmLOG As New frmLOG
        frmLOG.ShowDialog()
    End Sub

    Private Sub grdNotizZettel_AutoSizeRowsModeChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewAutoSizeModeEventArgs) Handles grdNotizZettel.AutoSizeRowsModeChanged

    End Sub

    Private Sub EdelweissWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EdelweissWebsiteToolStripMenuItem.Click
        objweb.showEdelweissWebsite()
    End Sub

    ''' <summary>
    ''' Wechselt in den Slideshow-Modus und lädt die Titel aus dem Warenkorb
    ''' </summary>
    Private Sub cmd_ShowWarenkorbSlideShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ShowWarenkorbSlideShow.Click
        ' A missing or empty basket only produces a push notice; otherwise the view is switched
        ' first, the basket articles are loaded, and then basket mode is activated.
        If Not ArtikelHandler.Warenkorb Is Nothing AndAlso ArtikelHandler.Warenkorb.Count > 0 Then
            setAnsicht_SlideShow()
            fertigeArtikelLaden(ArtikelHandler.Warenkorb)
            propArtikel_Suche_SlideShow.ActivateWarenkorbModus()
        Else
            objUtil.showPushInfo("Im Warenkorb sind keine Artikel zum anzeigen vorhanden.", 5)
        End If
    End Sub

    Private Sub cmd_AbeBooks_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmd_AbeBooks.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click opens the AbeBooks region selection for the SuchAnbieter control.
            objUtil.AbebooksRegionAuswahlAnzeigen(SuchAnbieter)
        End If
    End Sub

#End Region

End Class
