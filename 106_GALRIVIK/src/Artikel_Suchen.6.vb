' Runs the article detail search on background threads, one per enabled source, and feeds the
' cover and availability data into the finished articles while those threads run.
' DetailSucheAnstossen decides from each source's settings, the manual flag and the form's source
' checkboxes whether that source runs. It then gives a fresh API object the normalized term
' through checkSuchbegriff and registers and starts the thread through ThreadHandler.
' MediaDownload polls ArtikelHandler.fertigeArtikel while ThreadHandler.flgAllThreadsStopped is
' False, and DetailSucheAnstossen resets that flag before it starts any thread. The grid handlers
' move articles by drag and drop between the notepad grid and the cart, using either an internal
' article number or the marker text "NOTIZZETTEL" as the text payload.
Option Explicit On
Imports GALRIVIK.clsBaseFunctions
Imports System.Threading
Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Returns right after starting the threads and does not wait for them. For each source the
    ''' steps run in this order: build the API object, call checkSuchbegriff so it carries the
    ''' search term, open the database where the source has that step, then create and start the
    ''' thread. A source whose open returns False therefore gets no thread. loeschen clears the
    ''' grids first. manuell lets a source run when its UseDB setting is not Aktiv, but the source's
    ''' own checkbox or cmd_Alle must still be checked.
    ''' </summary>
    Private Sub DetailSucheAnstossen(ByVal Suchbegriff As String, Optional loeschen As Boolean = False, Optional manuell As Boolean = False)
        ' Starts as False and is passed to both VLB OpenDatabaseWithCheck calls, the general one
        ' and the Schulbuch one.
        Dim flgfreeTempDB As Boolean = False

        ' The shared LiBraSSQL connection is closed and its reference cleared before any search
        ' thread is started, so no new thread can pick up the old connection object through this
        ' field.
        ObjectHandler.LiBraSSQL.closeConnection()
        ObjectHandler.LiBraSSQL = Nothing

        Me.ThreadTimer.Start()

        ' MediaDownload keeps looping while this flag is False, so it has to be reset here, before
        ' the threads start, for the cover download to run during this search.
        ThreadHandler.flgAllThreadsStopped = False

        If loeschen = True Then
            ' Only clears when asked to; the Belletra Gesuche block further down clears the grids
            ' on its own whenever it runs, whatever loeschen is.
            clearDataGrids()
        End If

        ObjectHandler.WaitHandler.show(Me)

        '1. Die DetailSuche ist zu starten und die Ergebnisse sind 
        '   einzeln aufzuarbeiten ***************************************************
        If (ObjectHandler.Grunddaten.KOEZugang.propOnlineBenutzen And ObjectHandler.Grunddaten.KOEZugang.propUseDB_Koenemann = UseDBArt.Aktiv Or manuell Or cmd_KOE.Checked) And (cmd_KOE.Checked Or cmd_Alle.Checked) Then
            ' VB evaluates And before Or, so the enclosing condition reads (online And UseDB =
            ' Aktiv) Or manuell Or cmd_KOE, all And (cmd_KOE Or cmd_Alle). For example, with
            ' online off, manuell True and only cmd_Alle checked, KOE still runs. And and Or do
            ' not short-circuit, so every operand is evaluated.
            ObjectHandler.Searchhandler.BratavanKOE = New clsBratavanApi(True)
            ' KOE and Bratavan use the same clsBratavanApi class; only the constructor flag (True
            ' here, False for Bratavan) tells the two instances apart.
            Me.checkSuchbegriff(ObjectHandler.Searchhandler.BratavanKOE, Suchbegriff)
            If (ObjectHandler.Searchhandler.BratavanKOE.OpenDatabase = True) Then
                '22. Die in der Tabelle Articlemaster enthaltenen 
                '    Buchinformationen in die Datagridview einsetzen. Für jeden Artikel 
                '    wird der Nettopreis errechnet und die Warengruppe 
                '    automatisch eingepflegt
                Dim u As New KOEThread
                u.curObj = ObjectHandler.Searchhandler.BratavanKOE
                ' A new holder object is made for each search and given curObj before its method
                ' is bound as the thread start. The thread therefore works on this search's API
                ' object, even though later code replaces the Searchhandler field.
                ThreadHandler.KOEThread = New Thread(AddressOf u.KOE)
                ThreadHandler.startThread(ThreadHandler.KOEThread)
            End If
        End If

        ' Same grouping as the KOE condition: online together with Aktiv, or manuell, or the
        ' Bratavan checkbox, and in every case Bratavan or Alle must be checked. Here too manuell
        ' gets past a disabled online setting.
        If (ObjectHandler.Grunddaten.BratavanZugang.propOnlineBenutzen And ObjectHandler.Grunddaten.BratavanZugang.propUseDB_Bratavan = UseDBArt.Aktiv Or manuell Or cmd_Bratavan.Checked) And (cmd_Bratavan.Checked Or cmd_Alle.Checked) Then
            ' A Bratavan thread still running from an earlier search is killed before the field is
            ' replaced with the new one.
            ThreadHandler.killThread(ThreadHandler.BratavanThread)
            ObjectHandler.Searchhandler.Bratavan = New clsBratavanApi(False)
            Me.checkSuchbegriff(ObjectHandler.Searchhandler.Bratavan, Suchbegriff)
            If (ObjectHandler.Searchhandler.Bratavan.OpenDatabase = True) Then
                '22. Die in der Tabelle Articlemaster enthaltenen 
                '    Buchinformationen in die Datagridview einsetzen. Für jeden Artikel 
                '    wird der Nettopreis errechnet und die Warengruppe 
                '    automatisch eingepflegt
                Dim u As New BratavanThread
                u.curObj = ObjectHandler.Searchhandler.Bratavan
                ThreadHandler.BratavanThread = New Thread(AddressOf u.Bratavan)
                ThreadHandler.startThread(ThreadHandler.BratavanThread)
            End If
        End If

        ' Unlike KOE and Bratavan, the online setting is an outer gate here. With KNV offline,
        ' neither KNV nor KNVBG runs, even for a manual search.
        If ObjectHandler.Grunddaten.KNVZugang.propOnlineBenutzen = True Then

            If (ObjectHandler.Grunddaten.KNVZugang.propUseDB_KNV = UseDBArt.Aktiv Or manuell Or cmd_KNV.Checked) And (cmd_KNV.Checked Or cmd_Alle.Checked) Then

                ObjectHandler.Searchhandler.KNV = New clsKNVAPI
                Me.checkSuchbegriff(ObjectHandler.Searchhandler.KNV, Suchbegriff)
                ' The KNV and KNVBG searches use the same clsKNVAPI class; curDB is the only thing
                ' that tells them apart. It is set before OpenDatabase, so the open already knows
                ' which database it serves.
                ObjectHandler.Searchhandler.KNV.curDB = SuchArt.DB_KNV

                If (ObjectHandler.Searchhandler.KNV.OpenDatabase = True) Then
                    Dim u As New KNVThread
                    u.curObj = ObjectHandler.Searchhandler.KNV
                    ThreadHandler.KNVThread = New Thread(AddressOf u.KNV)
                    ThreadHandler.startThread(ThreadHandler.KNVThread)
                End If
            End If


            ' Takes its UseDB setting from propUseDB_KNVBG, which is separate from KNV's, so
            ' either search can run without the other.
            If (ObjectHandler.Grunddaten.KNVZugang.propUseDB_KNVBG = UseDBArt.Aktiv Or manuell Or cmd_KNVBG.Checked) And (cmd_KNVBG.Checked Or cmd_Alle.Checked) Then

                ObjectHandler.Searchhandler.KNVBG = New clsKNVAPI
                Me.checkSuchbegriff(ObjectHandler.Searchhandler.KNVBG, Suchbegriff)
                ObjectHandler.Searchhandler.KNVBG.curDB = SuchArt.DB_KNVBG

                If (ObjectHandler.Searchhandler.KNVBG.OpenDatabase = True) Then
                    Dim t As New KNVBGThread
                    t.curObj = ObjectHandler.Searchhandler.KNVBG
                    ThreadHandler.KNVBGTHREAD = New Thread(AddressOf t.KNVBG)
                    ThreadHandler.startThread(ThreadHandler.KNVBGTHREAD)
                End If

            End If

        End If


        If ObjectHandler.Grunddaten.VLBZugang.propOnlineBenutzen = True Then
            ' Deaktiviert is a hard stop for VLB. Neither manuell nor the checkbox can switch it
            ' back on, whereas Aktiv, manuell or the checkbox all pass the inner test.
            If ObjectHandler.Grunddaten.VLBZugang.propUseDB_VLB <> UseDBArt.Deaktiviert Then
                If (ObjectHandler.Grunddaten.VLBZugang.propUseDB_VLB = UseDBArt.Aktiv Or manuell Or cmd_VLB.Checked) And (cmd_VLB.Checked Or cmd_Alle.Checked) Then
                    ObjectHandler.Searchhandler.VLB = New clsVLBAPI()
                    Me.checkSuchbegriff(ObjectHandler.Searchhandler.VLB, Suchbegriff)
                    If (ObjectHandler.Searchhandler.VLB.OpenDatabaseWithCheck(flgfreeTempDB) = True) Then
                        Dim u As New VLBThread
                        u.curObj = ObjectHandler.Searchhandler.VLB
                        ThreadHandler.VLBThread = New Thread(AddressOf u.VLB)
                        ThreadHandler.startThread(ThreadHandler.VLBThread)
                    End If
                End If
            End If

            If ObjectHandler.Grunddaten.VLBZugang.propUseDB_Schulbuch <> UseDBArt.Deaktiviert Then
                If (ObjectHandler.Grunddaten.VLBZugang.propUseDB_Schulbuch = UseDBArt.Aktiv Or manuell Or cmd_VLB_Schulbuch.Checked) And (cmd_VLB_Schulbuch.Checked Or cmd_Alle.Checked) Then
                    ObjectHandler.Searchhandler.VLB_Schulbuch = New clsVLBAPI()
                    Me.checkSuchbegriff(ObjectHandler.Searchhandler.VLB_Schulbuch, Suchbegriff)

                    ' Only the Schulbuch instance sets loginWait, and it sets it before
                    ' OpenDatabaseWithCheck so the value is in place when the open runs.
                    ObjectHandler.Searchhandler.VLB_Schulbuch.loginWait = True
                    If (ObjectHandler.Searchhandler.VLB_Schulbuch.OpenDatabaseWithCheck(flgfreeTempDB) = True) Then
                        Dim u As New VLBSchulbuchThread
                        u.curObj = ObjectHandler.Searchhandler.VLB_Schulbuch
                        ThreadHandler.VLBSchulbuchThread = New Thread(AddressOf u.VLBSchulbuch)
                        ThreadHandler.startThread(ThreadHandler.VLBSchulbuchThread)
                    End If
                End If
            End If

        End If

        '2. Die Suche in der Datenbank Umbreit
        '   Systemdatenbank erfolgt natürlich nur, 
        '   wenn der User das auch 
        '   gefordert hat. Es erfolgt die Grobsuche in der Datenbank 
        '   von Umbreit, danach die Feinsortierung. Die Daten aus der 
        '   Datenbank Umbreit werden entsprechend der Query in die 
        '   Datagridview geladen. Die Daten aus der Datenbank von 
        '   Umbreit werden entprechend der Datenstruktur von Bratavan 
        '   umgewandelt und mit denen aus dieser Systemdatenbank 
        '   vereinigt, der Nettopreis ermittelt und die Warengruppe 
        '   eingepflegt
        If ObjectHandler.Grunddaten.UmbreitZugang.propOnlineBenutzen = True Then
            ' Here the use test and the checkbox test sit in two nested Ifs, so there is no mixed
            ' And/Or grouping. Aktiv, manuell or cmd_Umbreit passes the first; cmd_Umbreit or
            ' cmd_Alle must pass the second.
            If ObjectHandler.Grunddaten.UmbreitZugang.propUseDB_Umbreit = UseDBArt.Aktiv Or manuell Or cmd_Umbreit.Checked Then
                If cmd_Umbreit.Checked Or cmd_Alle.Checked Then
                    ' Umbreit, Libras, AbeBooks, Amazon, Booklooker, Buchfreund and Belletra start
                    ' their threads without an OpenDatabase step here.
                    ObjectHandler.Searchhandler.Umbreit = New clsUmbreitAPI()
                    Me.checkSuchbegriff(ObjectHandler.Searchhandler.Umbreit, Suchbegriff)
                    ' curDB is set only after checkSuchbegriff and before the thread starts, so
                    ' the thread sees both the term and the database kind.
                    ObjectHandler.Searchhandler.Umbreit.curDB = SuchArt.DB_UMBREIT
                    Dim u As New UmbreitThread
                    u.curObj = ObjectHandler.Searchhandler.Umbreit
                    ThreadHandler.UmbreitThread = New Thread(AddressOf u.Umbreit)
                    ThreadHandler.startThread(ThreadHandler.UmbreitThread)
                End If
            End If
        End If

        '3. Hersuchen der Daten aus der Datenbank BROCKHAUS
        '   in einem eigenen Thread. Dabei wird auch gleich der
        '   Preis aus der Datenbank Libras ermittelt
        If (ObjectHandler.Grunddaten.LibrasZugang.propUseDB_LiBras = UseDBArt.Aktiv Or manuell Or cmd_Libras.Checked) Then
            ' Libras has no online switch; AlleDatenVerorgtUndAktiv takes its place and is tested
            ' after the use test. manuell cannot get past it.
            If ObjectHandler.Grunddaten.LibrasZugang.AlleDatenVerorgtUndAktiv = True Then
                If cmd_Libras.Checked Or cmd_Alle.Checked Then
                    ObjectHandler.Searchhandler.Libras = New clsLibrasAPI
                    Me.checkSuchbegriff(ObjectHandler.Searchhandler.Libras, Suchbegriff)
                    Dim u As New LibrasThread
                    u.curObj = ObjectHandler.Searchhandler.Libras
                    ThreadHandler.LibrasThread = New Thread(AddressOf u.Libras)
                    ThreadHandler.startThread(ThreadHandler.LibrasThread)
                End If
            End If
        End If

        If ObjectHandler.Grunddaten.ZVABZugang.propOnlineBenutzen = True Then
            If ObjectHandler.Grunddaten.ZVABZugang.propUseDB_ZVAB = UseDBArt.Aktiv Or manuell Or cmd_AbeBooks.Checked Then
                If cmd_AbeBooks.Checked Or cmd_Alle.Checked Then
                    ' AbeBooks is configured from the ZVAB access settings, both for its online
                    ' gate and for the region passed to the constructor. The thread runs
                    ' AbeBooksAlle.
                    ObjectHandler.Searchhandler.AbeBooks = New clsAbeBooksAPI(ObjectHandler.Grunddaten.ZVABZugang.Region)
                    Me.checkSuchbegriff(ObjectHandler.Searchhandler.AbeBooks, Suchbegriff)
                    Dim u As New AbeBooksThread
                    u.curObj = ObjectHandler.Searchhandler.AbeBooks
                    ThreadHandler.AbeBooksThread = New Thread(AddressOf u.AbeBooksAlle)
                    ThreadHandler.startThread(ThreadHandler.AbeBooksThread)
                End If
            End If
        End If

        If ObjectHandler.Grunddaten.AmazonZugang.propOnlineBenutzen = True Then
            If ObjectHandler.Grunddaten.AmazonZugang.propUseDB_Amazon = UseDBArt.Aktiv Or manuell Or cmd_Amazon.Checked Then
                If cmd_Amazon.Checked Or cmd_Alle.Checked Then
                    ' The region from the Amazon settings is fixed at construction, and the thread
                    ' entry is AmazonAlle.
                    ObjectHandler.Searchhandler.Amazon = New clsAmazonAPI(ObjectHandler.Grunddaten.AmazonZugang.Region)
                    Me.checkSuchbegriff(ObjectHandler.Searchhandler.Amazon, Suchbegriff)
                    Dim u As New AmazonThread
                    u.curObj = ObjectHandler.Searchhandler.Amazon
                    ThreadHandler.AmazonThread = New Thread(AddressOf u.AmazonAlle)
                    ThreadHandler.startThread(ThreadHandler.AmazonThread)
                End If
            End If
        End If

        If ObjectHandler.Grunddaten.BooklookerZugang.propOnlineBenutzen = True Then
            If ObjectHandler.Grunddaten.BooklookerZugang.propUseDB_Booklooker = UseDBArt.Aktiv Or manuell Or cmd_Booklooker.Checked Then
                If cmd_Booklooker.Checked Or cmd_Alle.Checked Then
                    ObjectHandler.Searchhandler.Booklooker = New clsBooklookerAPI()
                    Me.checkSuchbegriff(ObjectHandler.Searchhandler.Booklooker, Suchbegriff)
                    Dim u As New BooklookerThread
                    u.curObj = ObjectHandler.Searchhandler.Booklooker
                    ThreadHandler.BooklookerThread = New Thread(AddressOf u.Booklooker)
                    ThreadHandler.startThread(ThreadHandler.BooklookerThread)
                End If
            End If
        End If

        If ObjectHandler.Grunddaten.BuchfreundZugang.propOnlineBenutzen = True Then
            If ObjectHandler.Grunddaten.BuchfreundZugang.propUseDB_Buchfreund = UseDBArt.Aktiv Or manuell Or cmd_Buchfreund.Checked Then
                If cmd_Buchfreund.Checked Or cmd_Alle.Checked Then
                    ObjectHandler.Searchhandler.Buchfreund = New clsBuchfreundAPI()
                    Me.checkSuchbegriff(ObjectHandler.Searchhandler.Buchfreund, Suchbegriff)
                    Dim u As New BuchfreundThread
                    u.curObj = ObjectHandler.Searchhandler.Buchfreund
                    ThreadHandler.BuchfreundThread = New Thread(AddressOf u.Buchfreund)
                    ThreadHandler.startThread(ThreadHandler.BuchfreundThread)
                End If
            End If
        End If

        ' The Belletra online switch gates all three webservice searches below. Each search has
        ' its own UseDB setting and its own checkbox.
        If ObjectHandler.Grunddaten.BelletraZugang.propOnlineBenutzen = True Then

            ' FOLGENDE SUCHEN MÜSSEN ALLE DIREKT MITEINANDER VERBUNDEN SEIN!
            ' ANGEBOTE
            If ObjectHandler.Grunddaten.BelletraZugang.propUseDB_GratiaArtis = UseDBArt.Aktiv Or manuell Or cmd_BelletraWebserviceBelletra.Checked Then
                If cmd_BelletraWebserviceBelletra.Checked Or cmd_Alle.Checked Then
                    ' This Angebote search and the general one below both store their thread in
                    ' ThreadHandler.BelletraAngeboteThread. When both run, the field holds the one
                    ' started later.
                    ObjectHandler.Searchhandler.BelletraLibrasAngebote = New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Angebote, SuchArt.DB_BELLETRA_LIBRASANGEBOTE, False, False)
                    Me.checkSuchbegriff(ObjectHandler.Searchhandler.BelletraLibrasAngebote, Suchbegriff)

                    Dim u As New BelletraAngeboteThread
                    u.curObj = ObjectHandler.Searchhandler.BelletraLibrasAngebote
                    ThreadHandler.BelletraAngeboteThread = New Thread(AddressOf u.BelletraAngebote)
                    ThreadHandler.startThread(ThreadHandler.BelletraAngeboteThread)
                End If
            End If

            If ObjectHandler.Grunddaten.BelletraZugang.propUseDB_Gesuche = UseDBArt.Aktiv Or manuell Or cmd_BelletraWebserviceGesuche.Checked Then
                If cmd_BelletraWebserviceGesuche.Checked Or cmd_Alle.Checked Then
                    ' Empties the Gesuche result list and the grids before the new Gesuche object
                    ' is built, regardless of loeschen. Grid content from threads started earlier
                    ' in this method can be cleared by this call.
                    ArtikelHandler.GefundeneArtikel_BelletraGesuche.Clear()
                    Me.clearDataGrids()
                    ObjectHandler.Searchhandler.BelletraGesuche = New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Gesuche, SuchArt.DB_BELLETRA_GESUCHE, False, loadEigeneAngeboteGesuche)
                    Me.checkSuchbegriff(ObjectHandler.Searchhandler.BelletraGesuche, Suchbegriff)

                    Dim u As New BelletraGesucheThread
                    u.curObj = ObjectHandler.Searchhandler.BelletraGesuche
                    ThreadHandler.BelletraGesucheThread = New Thread(AddressOf u.BelletraGesuche)
                    ThreadHandler.startThread(ThreadHandler.BelletraGesucheThread)
                End If
            End If

            If ObjectHandler.Grunddaten.BelletraZugang.propUseDB_AngeboteAllgemein = UseDBArt.Aktiv Or manuell Or cmd_BelletraWebserviceAngebote.Checked Then
                If cmd_BelletraWebserviceAngebote.Checked Or cmd_Alle.Checked Then
                    ObjectHandler.Searchhandler.BelletraAngebote = New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Angebote, SuchArt.DB_BELLETRA_ANGEBOTE, False, loadEigeneAngeboteGesuche)
                    Me.checkSuchbegriff(ObjectHandler.Searchhandler.BelletraAngebote, Suchbegriff)

                    Dim u As New BelletraAngeboteThread
                    u.curObj = ObjectHandler.Searchhandler.BelletraAngebote
                    ThreadHandler.BelletraAngeboteThread = New Thread(AddressOf u.BelletraAngebote)
                    ThreadHandler.startThread(ThreadHandler.BelletraAngeboteThread)
                End If
            End If
        End If

        ' Called only after every selected thread has been started, so the check covers the whole
        ' set for this search.
        ThreadHandler.checkAllThreadsStopped()
        ' Reset after the two Belletra constructors have read it, so the flag applies to this one
        ' search only unless it is set again.
        loadEigeneAngeboteGesuche = False
    End Sub

    ''' <summary>
    ''' Normalizes the search term and writes it to the API object. The value handed over is
    ''' Me.Suchbegriff.Text, the text box, not the parameter of the same name; the parameter is
    ''' ByVal, so rewriting it changes nothing outside. The manual branches compute the box text
    ''' from the parameter, not from the box, so calling this once per source with the same term
    ''' gives every source the same text. obj must be a clsBaseBibliographieAPI, or the CType at the
    ''' end throws.
    ''' </summary>
    Private Sub checkSuchbegriff(ByRef obj As Object, ByVal Suchbegriff As String)
        Dim objSuchString As New clsSuchString(objUtil)
        ' manuelleSuche is a form field and is separate from the manuell parameter of
        ' DetailSucheAnstossen. When it is False, only StichwortBasteln prepares the term.
        If manuelleSuche Then
            ' A term that already starts with a double quote is left as a phrase; only the ISBN
            ' prefix is stripped.
            If Mid(Suchbegriff, 1, 1) <> Chr(34) Then
                If check_Volltext.Checked = True Then
                    'Wenn es keine Isbn ist, dann Anführugnszeichen ergänzen, das ist schlicht besser um die 
                    'Suchergebnisse einzudampfen
                    If objStrings.IsISBN(Trim(Replace(Suchbegriff, SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, "").Replace("-", ""))) = False Then
                        ' Removes any inner quotes and wraps the whole term once, so Harry "Potter
                        ' becomes "Harry Potter".
                        Me.Suchbegriff.Text = Chr(34) & Replace(Suchbegriff, Chr(34), "") & Chr(34)
                    Else
                        'Suchbegriff verändern und ISBN-Kriterium voranstellen, sowei Leerzeichen entfernen...
                        Suchbegriff = Trim(Suchbegriff.Replace(SuchArt.kritISBN, "").Replace("-", ""))

                        ' Counted after dashes and the ISBN prefix are removed. For example,
                        ' 978-3-16-148410-0 becomes 9783161484100, 13 characters, and gets the EAN
                        ' prefix; a 10-character ISBN gets the ISBN prefix instead.
                        If Suchbegriff.Length = 13 Then
                            Suchbegriff = SuchArt.kritEAN & Trim(Suchbegriff.Replace(SuchArt.kritISBN, ""))
                        Else
                            Suchbegriff = SuchArt.kritISBN & Trim(Suchbegriff.Replace(SuchArt.kritISBN, ""))
                        End If
                        Me.Suchbegriff.Text = Suchbegriff
                    End If
                Else
                    'nur bei richtiger Isbn WildCard einsetzen 
                    Dim tmpSuchbegriff As String = Replace(Trim(Suchbegriff), "-", "")
                    ' Outside full-text mode, only a valid ISBN or EAN is rewritten; any other
                    ' term is left to StichwortBasteln.
                    If objStrings.IsISBN(nz(tmpSuchbegriff, "").Replace(SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, "")) = True Then
                        'Suchbegriff verändern und ISBN-Kriterium voranstellen, sowei Leerzeichen entfernen...
                        Suchbegriff = Trim(Suchbegriff.Replace(SuchArt.kritISBN, "").Replace("-", "").Replace(SuchArt.kritEAN, ""))
                        If Suchbegriff.Length = 13 Then
                            ' The bare number in quotes is kept as the full-text string, so
                            ' SucheVolltext gets the digits without any prefix. For example,
                            ' 3-16-148410-X gives "316148410X", while the box shows the ISBN
                            ' prefix followed by 316148410X.
                            Me.SuchstringVolltext = Chr(34) & Suchbegriff & Chr(34)
                            Suchbegriff = SuchArt.kritEAN & Trim(Suchbegriff.Replace(SuchArt.kritISBN, ""))
                        Else
                            Me.SuchstringVolltext = Chr(34) & Suchbegriff & Chr(34)
                            Suchbegriff = SuchArt.kritISBN & Trim(Suchbegriff.Replace(SuchArt.kritISBN, ""))
                        End If
                        Me.Suchbegriff.Text = Suchbegriff
                    Else
                        ' SuchstringVolltext is not assigned in this method's other branches, so
                        ' SucheVolltext receives whatever value the field already holds, trimmed.
                        objSuchString.StichwortBasteln()
                    End If
                End If
            Else
                Suchbegriff = Suchbegriff.Replace(SuchArt.kritISBN, "")
                Me.Suchbegriff.Text = Suchbegriff
            End If
        Else
            objSuchString.StichwortBasteln()
        End If

        ' Both values are read after all the branches, so whatever the branch left in the text box
        ' and in SuchstringVolltext is what the source searches for.
        CType(obj, clsBaseBibliographieAPI).SucheStichwort = Me.Suchbegriff.Text
        CType(obj, clsBaseBibliographieAPI).SucheVolltext = Trim(SuchstringVolltext)
    End Sub

    ''' <summary>
    ''' Each filter box's KeyDown goes to CheckKeyForSearch, so every filter field, from Autor to
    ''' AlterBis, shares one key rule for starting a search.
    ''' </summary>
    Private Sub Autor_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub


    Private Sub Stichwort_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub
    Private Sub Schlagwort_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub Verlag_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub Reihe_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub Titel_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub Sprache_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub ISBN_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub EAN_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub Sachgruppe_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub Warengruppe_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub PreisVon_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub PreisBis_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub JahrVon_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub JahrBis_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub AlterVon_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Private Sub AlterBis_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        CheckKeyForSearch(e)
    End Sub

    Public Sub MediaDownload()

        '4. Holen der Buchcover aus dem Netz!
        While Not ThreadHandler.flgAllThreadsStopped
            ' Any exception in a pass, including one from walking fertigeArtikel, ends only that
            ' pass; the While then starts a fresh walk over the list until the stop flag is set.
            Try
                If ArtikelHandler.fertigeArtikel.Count > 0 Then
                    For Each artikel As clsBaseArtikel In ArtikelHandler.fertigeArtikel
                        ' An article without a URL gets the built-in book picture and is never
                        ' downloaded.
                        If artikel.ImageURL = String.Empty Then
                            artikel.Image = My.Resources.Buch
                        Else
                            Try
                                If Not artikel.Image Is Nothing Then
                                    ' An image of width or height 1 or less counts as not yet
                                    ' loaded and is fetched again. An image larger than that is
                                    ' kept, so repeated passes do not download it twice.
                                    If artikel.Image.Width <= 1 Or artikel.Image.Height <= 1 Then
                                        ' The second argument is True only for articles whose
                                        ' DatenbankHerkunft contains DB_VLB. A failed download is
                                        ' swallowed and tried again on the next pass.
                                        artikel.Image = objStrings.DownloadPicture(artikel.ImageURL, artikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB))
                                    End If
                                Else
                                    artikel.Image = objStrings.DownloadPicture(artikel.ImageURL, artikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB))
                                End If
                            Catch ex As Exception

                            End Try
                        End If

                        If artikel.DatenbankHerkunft.Contains("KNV") Then
                            ' Availability is queried only while MengeLieferbar is empty, so once
                            ' a query has filled it the article is skipped on later passes.
                            If artikel.MengeLieferbar = "" Then
                                Try
                                    Dim tmpBack As KNVWebserviceV2.OLAResponseType = Nothing
                                    If artikel.ISBN <> "" Then
                                        ' Asks for quantity 99 as a plain query (Anfrage) through
                                        ' the shared Searchhandler KNV object.
                                        tmpBack = objSearchHandler.KNV.StartQuickOla(artikel, 99, "Anfrage", "ISBN", "", "", "", "", False)
                                    ElseIf artikel.EAN <> "" Then
                                        tmpBack = objSearchHandler.KNV.StartQuickOla(artikel, 99, "Anfrage", "ISBN", "", "", "", "", False)
                                    End If
                                    ' Only the first response record is used. If the article has
                                    ' neither ISBN nor EAN, tmpBack stays Nothing and this line
                                    ' throws; the Catch swallows it and the article is left
                                    ' unchanged.
                                    Dim tmpRecord As KNVWebserviceV2.OLAResponseRecordType = tmpBack.OLAResponseRecord(0)
                                    artikel.MengeLieferbar = tmpRecord.Lieferbaremenge
                                    If tmpRecord.Meldetext <> "" Then artikel.MeldeText = tmpRecord.Meldetext
                                    If tmpRecord.MeldenummerSpecified Then
                                        artikel.Meldenummer = tmpRecord.Meldenummer
                                    End If
                                    artikel.Erscheinungsdatum = tmpRecord.Erscheinungstermin
                                    tmpRecord = Nothing
                                    ' Lieferbar is only ever set to True here; a quantity of 0
                                    ' leaves it at whatever value it already had.
                                    If artikel.MengeLieferbar > 0 Then
                                        artikel.Lieferbar = True
                                    End If
                                Catch ex As Exception

                                End Try
                            End If
                        End If

                    Next
                End If
            Catch ex As Exception

            End Try
        End While

        Try
            ' Runs once after the loop exits, which happens only when flgAllThreadsStopped has
            ' become True.
            ThreadHandler.checkAllThreadsStopped()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The text payload is either an internal article number from a result grid or the marker
    ''' NOTIZZETTEL, sent when a drag starts from the notepad grid itself. Dropping the notepad's
    ''' own marker here does nothing.
    ''' </summary>
    Private Sub grdNotizZettel_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles grdNotizZettel.DragDrop
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim s As String = DirectCast(e.Data.GetData(DataFormats.Text), String)
            If s <> "" And s <> "NOTIZZETTEL" Then
                ' The article is looked up in fertigeArtikel by its internal number and added with
                ' quantity 1.
                ArtikelHandler.addNotizzettelArtikel(ArtikelHandler.getArtikelViaInterneNummer(s, ArtikelHandler.fertigeArtikel, True), 1)
                ' The grid is disabled while RefreshNotizzettel rebuilds it and enabled again
                ' afterwards. The temporary article store is then saved, so the notepad contents
                ' are kept.
                grdNotizZettel.Enabled = False
                Me.RefreshNotizzettel(True, -1)
                grdNotizZettel.Enabled = True
                objXML.tempArtikelSpeichern(False)
            ElseIf s <> "NOTIZZETTEL" Then
                objUtil.showMessageOK("Der übergebene Artikel hat keine ISBN und kann nicht übernommen werden.", "Fehler")
            End If
        End If
    End Sub

    Private Sub grdNotizZettel_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles grdNotizZettel.DragEnter
        ' Always accepts a copy. The format and payload are checked only in the DragDrop handler.
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub grdWarenkorb_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles grdWarenkorb.DragDrop
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim s As String = DirectCast(e.Data.GetData(DataFormats.Text), String)
            If s <> "" Then
                ObjectHandler.MainForm.grdWarenkorb.Enabled = False
                ' The notepad marker moves the notepad contents into the cart. Any other non-empty
                ' text goes through addToWarenkorb, and the cart grid on the main form stays
                ' disabled until that returns.
                If s = "NOTIZZETTEL" Then
                    Me.NotizInWarenkorb()
                Else
                    objUtil.addToWarenkorb(False)
                End If
                ObjectHandler.MainForm.grdWarenkorb.Enabled = True
            Else
                objUtil.showMessageOK("Der übergebene Artikel hat keine ISBN und kann nicht übernommen werden.", "Fehler")
            End If
        End If
    End Sub

    Private Sub grdNotizZettel_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdNotizZettel.CellMouseMove
        Try
            If (e.Button = MouseButtons.Left) Then
                ' Lets pending window messages run before the drag starts.
                Application.DoEvents()
                ' RowIndex -1 is the header row and never starts a drag. A column index outside
                ' the grid makes the cell access throw, and the Catch swallows that.
                If e.RowIndex >= 0 Then
                    If Not (Me.grdNotizZettel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Is Nothing) Then
                        ' Dragging is not started from the Menge1 column, so a quantity cell can
                        ' be worked with the mouse without starting a drag.
                        If e.ColumnIndex <> Me.grdNotizZettel.Columns("Menge1").Index Then
                            Me.grdNotizZettel.DoDragDrop("NOTIZZETTEL", DragDropEffects.Copy)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is attached to grdWarenkorb.DragEnter and lets any drag onto
    ''' the cart show the copy effect.
    ''' </summary>
    Private Sub grdArtikelÜbernehmen_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles grdWarenkorb.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub

End Class
