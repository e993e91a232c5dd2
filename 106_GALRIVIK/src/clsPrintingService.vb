' Runs List & Label print and designer jobs for article lists, order lists, single-article detail
' sheets and an order confirmation for an app purchase. Each public method configures the lazily
' created LL instance (data binding, project file, export target, variables) and then calls Print
' or Design. The print methods set LL to Nothing once a print has been attempted, so the next
' access builds a fresh licensed instance with no leftover variables or export options. The
' designer methods bind sample articles and sample values so templates can be edited without real
' data. printBestellListe puts header variables into LL before handing off to printArtikelList,
' which adds its own variables, prints and discards the instance.
Imports combit.ListLabel25
Public Class clsPrintingService
    Private m_AktPage As Long
    Private m_Artikel As clsBaseArtikel
    Private lHorizontal As Long
    Private lVertikal As Long
    ''' <summary>
    ''' Supplies the yes/no and OK dialogs, the push info messages and the file removal used before
    ''' a PDF export.
    ''' </summary>
    Private objutil As New clsUtils

    ''' <summary>
    ''' Creates the List &amp; Label instance on first access and licenses it, so callers never see
    ''' Nothing. Assigning Nothing discards the current instance, and the next read starts from a
    ''' clean one.
    ''' </summary>
    Public Property LL() As ListLabel
        Get
            If objLL Is Nothing Then
                objLL = New ListLabel
                ' Licensing happens only here, so each new instance is licensed before any method
                ' configures it.
                Me.setLicenseInfo(objLL)
            End If
            Return objLL
        End Get
        Set(ByVal value As ListLabel)
            objLL = value
        End Set
    End Property
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Opens the designer for the article list template, bound to the four sample articles from
    ''' GetGenericList so fields and the total have preview data.
    ''' </summary>
    Public Sub editArtikelListeVorlage(ByVal pfadLST As String)
        ' The same sample list feeds both the binding and the total, so the total shown in the
        ' designer matches the rows. For example, if each Preis converts to its number: 9.99·1 +
        ' 29.49·2 + 119·3 + 1299·10 = 13415.97.
        Dim lstArtikel As List(Of clsArtikelKlein) = Me.GetGenericList
        LL.SetDataBinding(lstArtikel, String.Empty)
        LL.AutoProjectFile = pfadLST
        LL.AutoShowPrintOptions = True
        LL.AutoShowSelectFile = False

        LL.Variables.Add("Ueberschrift", "Listenüberschrift")

        ' Gesamtpreis und wkz bestimmen
        LL.Variables.Add("Preis_Gesamt", Me.getGesamtPreis(lstArtikel))
        ' Company data from the master settings is added as unprefixed variables (Name, Ort, PLZ,
        ' …), next to the list variables.
        Me.InsertFirmenDaten(LL)
        Try
            ' Design opens the designer on AutoProjectFile. A ListLabelException is reported and
            ' swallowed, so the caller carries on as normal.
            LL.Design()
        Catch ex As ListLabelException
            MessageBox.Show("Fehler beim Bearbeiten der Vorlage. Bitte informieren Sie den dordeRel Support")
        End Try
    End Sub

    ''' <summary>
    ''' Prints or previews a list of articles through a list template. When the template is not the
    ''' order-list template, it can switch to the full-text template. Articles are converted to the
    ''' smaller bound type, and a total is computed. Nothing happens for a Nothing or empty list,
    ''' and in that case the LL instance is also kept, with any variables a caller already added.
    ''' </summary>
    Public Sub printArtikelList(ByVal pfadLST As String, ByVal artikellist As List(Of clsBaseArtikel), Optional ByVal aPrintFormat As Printformat = Printformat.A4, Optional ByVal Vorschau As Boolean = False, Optional ByVal Ueberschrift As String = "", Optional ByVal showPrintOptions As Boolean = True, Optional ByVal QuickPrint As Boolean = False)

        ' Zwischendurch prüfen ob Umbreit Klappentexte eingefügt werden müssen 
        If pfadLST <> ObjectHandler.Grunddaten.Allgemein.PfadBestellliste Then
            ' QuickPrint skips the question and keeps the passed template. Only a Yes answer
            ' switches to the full-text template; No keeps pfadLST.
            If Not QuickPrint Then
                ' Soll normale Artikelliste oder Artikelliste mit allen Informationen gedruckt werden?
                Dim mBox As MsgBoxResult = objutil.showMessageYesNo("Soll eine erweiterte(mit Zusatztext,...) ooder die normale Artikelliste gedruckt werden?", "Drucken", "Erweiterte Liste Drucken", "Normal drucken", MessageBoxStyle.Standard)
                If mBox = MsgBoxResult.Yes Then
                    pfadLST = ObjectHandler.Grunddaten.Allgemein.PfadArtikellisteVolltext
                End If
            End If
        End If
        Dim i As Integer
        ' Pruefen ob es Artikel in der Artikel Liste gibt
        If artikellist IsNot Nothing AndAlso artikellist.Count > 0 Then
            ' Only the full-text template shows Klappentext/Zusatztext, so only then are missing
            ' texts fetched, one article at a time.
            If pfadLST = ObjectHandler.Grunddaten.Allgemein.PfadArtikellisteVolltext Then
                For i = 0 To artikellist.Count - 1
                    '   Umbreit Werte einfügen
                    If artikellist(i).DatenbankHerkunft = SuchArt.DB_UMBREIT AndAlso artikellist(i).Klappentext = "" And artikellist(i).Zusatztext = "" Then
                        Dim Umbreit As New clsUmbreitAPI
                        ' insertKlappentext works on the article object itself, so the fetched
                        ' text is present when CreateTinyList builds the row just below.
                        Umbreit.insertKlappentext(artikellist(i), True)
                    End If
                Next
            End If

            ' #5672 Mengen werden korrekt übergeben für Druckausgabe
            Dim lstBoundTinyArtikel As New List(Of clsArtikelKlein)
            ' Binding the converted copies rather than the source articles is what carries the
            ' order quantity (MengeBestellen) into the Bestellmenge field of each row.
            lstBoundTinyArtikel = Me.CreateTinyList(artikellist)
            LL.SetDataBinding(lstBoundTinyArtikel, String.Empty)
            LL.AutoProjectFile = pfadLST
            LL.AutoShowSelectFile = False

            ' Drucken oder in die Vorschau gehen ?
            If Vorschau = True Then
                ' "PRV" sends the job to the preview and "PRN" sends it to the printer. In both
                ' branches QuickPrint overrides showPrintOptions and suppresses the options
                ' dialog.
                LL.ExportOptions.Add(LlExportOption.ExportTarget, "PRV")
                If QuickPrint = True Then
                    LL.AutoShowPrintOptions = False
                Else
                    LL.AutoShowPrintOptions = showPrintOptions
                End If
            Else
                LL.ExportOptions.Add(LlExportOption.ExportTarget, "PRN")
                If QuickPrint = True Then
                    LL.AutoShowPrintOptions = False
                Else
                    LL.AutoShowPrintOptions = showPrintOptions
                End If
            End If

            ' The total is computed from the bound copies, so it uses the same formatted price
            ' strings and quantities that the template prints.
            LL.Variables.Add("Preis_Gesamt", Me.getGesamtPreis(lstBoundTinyArtikel))
            LL.Variables.Add("Ueberschrift", Ueberschrift)
            ' Variables the caller added before this call (for example the order header from
            ' printBestellListe) are still on the same instance and print together with these.
            Me.InsertFirmenDaten(LL)

            Try
                LL.Print()
            Catch ex As ListLabelException
                ' A cancel is told apart from other failures only by the German word for "aborted"
                ' in the exception message. Every other ListLabelException gets the generic error
                ' dialog.
                If ex.Message.Contains("abgebrochen") Then
                    objutil.showMessageOK("Der Druckvorgang wurde abgebrochen", "Abgebrochen")
                Else
                    objutil.showMessageOK("Fehler beim Drucken der Artikelliste. Bitte informieren Sie den dordeRel Support", "Fehler")
                End If
            Finally
                ' Discards the instance whether the print succeeded or not. The next LL access
                ' creates a new, empty one, so callers that print again must add their variables
                ' again.
                LL = Nothing
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Prints the order list for an order. It uses either a prepared article list or, when none or
    ''' an empty one is passed, all order positions. With GroupABholzettel switched on, it prints
    ''' one A5 list per run of consecutive articles that share a Bestellkennzeichen, each with its
    ''' own customer header. Otherwise it prints a single list with the order header.
    ''' </summary>
    Public Sub printBestellListe(ByVal order As clsBaseOrder, Optional ByVal lstArtikelData As List(Of clsBaseArtikel) = Nothing, Optional ByVal showPrintOptions As Boolean = False)
        Dim lstArtikel As List(Of clsBaseArtikel) = Nothing
        ' List wird mitgegeben wenn die Bestellliste bereits zum Drucken vorbereitet ist (unabhängig davon welche Artikel markiert sind)
        If lstArtikelData Is Nothing Then
            lstArtikel = order.Positionen
        Else
            If lstArtikelData.Count = 0 Then ' Liste nicht vorbereitet gebe gesamte Bestellung aus
                lstArtikel = order.Positionen
            Else
                lstArtikel = lstArtikelData
            End If
        End If
        If ObjectHandler.Grunddaten.Allgemein.GroupABholzettel Then

            ' Sorts by pickup name, but the runs below are split on trimmed Bestellkennzeichen.
            ' Example with sorted keys A, A, B: the loop prints [A, A] when it reaches B, and [B]
            ' is printed after the loop.
            lstArtikel = lstArtikel.OrderBy(Function(a) a.Abholername).ToList()
            Dim lstAbholer As New List(Of clsBaseArtikel)
            ' The first article seeds the current group, so the loop compares each article with
            ' its predecessor from index 1 on.
            lstAbholer.Add(lstArtikel.Item(0))
            For i As Integer = 1 To lstArtikel.Count - 1
                If Trim(lstArtikel(i).Bestellkennzeichen) = Trim(lstArtikel(i - 1).Bestellkennzeichen) Then
                    lstAbholer.Add(lstArtikel(i))
                Else ' Neue Liste drucken
                    ' Clears whatever is on the instance. After an earlier group, printArtikelList
                    ' has already replaced LL with a fresh instance, so this mainly matters for
                    ' the first group.
                    LL.Variables.Clear()
                    LL.Variables.Add("Bestelldatum", order.Bestelldatum)
                    LL.Variables.Add("Lieferscheinnummer", order.Lieferscheinnummer)
                    LL.Variables.Add("Rechnungsnummer", order.Rechnungsnummer)
                    ' The first article of the group stands for the whole group, both for the
                    ' customer name and for the address lookup.
                    LL.Variables.Add("KundenName", lstAbholer(0).Abholername) 'Abholername


                    If ObjectHandler.Extensions.Kundenverwaltung.isKundenVerwaltungAktiv Then
                        'KA laden falls nicht vorhanden aber eine ID gespeichert ist
                        If lstAbholer(0).Kundenadresse Is Nothing Then
                            If Not lstAbholer(0).KundenID = "" Then
                                ' The loaded address is stored back on the article, so later uses
                                ' of this article do not look it up again.
                                lstAbholer(0).Kundenadresse = ObjectHandler.Extensions.Kundenverwaltung.getKundenAdresse(lstAbholer(0).KundenID, False)
                            Else
                                'Nichts tun:   Für Kunden die keine Adresse haben und nur einen Namen
                            End If
                        End If

                        ' addAdrVariables takes the address ByRef. When Kundenadresse is Nothing,
                        ' the property is written back with an empty address, which is why the
                        ' Notiz check just below can read .Notiz without failing.
                        addAdrVariables(LL, lstAbholer(0).Kundenadresse)

                        ' Notiz aus Artikel nur rein nehmen falls noch keine Notiz im Kundenverwaltung erfasst ist
                        If IsNothing(lstAbholer(0).Kundenadresse.Notiz) OrElse lstAbholer(0).Kundenadresse.Notiz = "" Then
                            LL.Variables.Add("ADR_Notiz", lstAbholer(0).Notiz)
                        End If
                    Else
                        LL.Variables.Add("ADR_Notiz", lstAbholer(0).Notiz)
                    End If
                    ' The header variables above stay on LL until this call prints them. After it
                    ' returns, LL is a new instance, which is why each group rebuilds its
                    ' variables.
                    printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadBestellliste, lstAbholer, Printformat.A5, , , showPrintOptions)
                    ' Clearing is done only after printing has finished. printArtikelList copied
                    ' the group into its own bound list beforehand.
                    lstAbholer.Clear()
                    lstAbholer.Add(lstArtikel(i))
                End If
            Next
            ' Prints the last run, which the loop never prints because no key change follows it.
            If lstAbholer.Count > 0 Then
                ' Neue Liste drucken
                LL.Variables.Clear()
                LL.Variables.Add("Bestelldatum", order.Bestelldatum)
                LL.Variables.Add("Lieferscheinnummer", order.Lieferscheinnummer)
                LL.Variables.Add("Rechnungsnummer", order.Rechnungsnummer)
                LL.Variables.Add("KundenName", lstAbholer(0).Abholername) 'Abholername


                If ObjectHandler.Extensions.Kundenverwaltung.isKundenVerwaltungAktiv Then
                    'KA laden falls nicht vorhanden aber eine ID gespeichert ist
                    If lstAbholer(0).Kundenadresse Is Nothing Then
                        If Not lstAbholer(0).KundenID = "" Then
                            lstAbholer(0).Kundenadresse = ObjectHandler.Extensions.Kundenverwaltung.getKundenAdresse(lstAbholer(0).KundenID, False)
                        Else
                            'Nichts tun:   Für Kunden die keine Adresse haben und nur einen Namen
                        End If
                    End If

                    addAdrVariables(LL, lstAbholer(0).Kundenadresse)

                    ' Notiz aus Artikel nur rein nehmen falls noch keine Notiz im Kundenverwaltung erfasst ist
                    If IsNothing(lstAbholer(0).Kundenadresse.Notiz) OrElse lstAbholer(0).Kundenadresse.Notiz = "" Then
                        LL.Variables.Add("ADR_Notiz", lstAbholer(0).Notiz)
                    End If
                Else
                    LL.Variables.Add("ADR_Notiz", lstAbholer(0).Notiz)
                End If

                ' Same header and address handling as inside the loop, applied to the final group.
                printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadBestellliste, lstAbholer, Printformat.A5, , , showPrintOptions)
            End If
        Else ' Normale Bestellliste

            ' Es muessen Variablen eingefuegt werden in die Artikel Liste eingefuegt werden
            LL.Variables.Add("Bestelldatum", order.Bestelldatum)
            LL.Variables.Add("Lieferscheinnummer", order.Lieferscheinnummer)
            LL.Variables.Add("Rechnungsnummer", order.Rechnungsnummer)
            ' This path adds no customer or address variables and does not clear LL first, so
            ' anything already on the instance is printed as well.
            printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadBestellliste, lstArtikel, Printformat.A5, , , showPrintOptions)
        End If

    End Sub
    ' #5672 Diese Methode wandelt eine Baseliste aus Daten in eine kleinere Artikelliste um mit der richtigen Mengenübergabe
    Private Function CreateTinyList(ByVal List As List(Of clsBaseArtikel)) As List(Of clsArtikelKlein)
        ' Tiny Liste erstellen 
        Dim TinyList As New List(Of clsArtikelKlein)
        ' Builds one clsArtikelKlein per source article, in order. Each article needs at least one
        ' author and one price, because Autoren(0) and Preise(0) are read. The price becomes a
        ' "0.00" string, and the long text is "Zusatztext: " followed by Klappentext, or by
        ' Zusatztext when Klappentext is empty.
        For i As Integer = 0 To List.Count - 1
            Dim tArtikel As clsArtikelKlein
            If List(i).Image IsNot Nothing Then
                ' An image that Equals My.Resources.Buch is not passed on (Nothing is used
                ' instead). Only other images reach the bound row. Articles without an image also
                ' get Nothing.
                If List(i).Image.Equals(My.Resources.Buch) Then
                    ' Argument order must match the clsArtikelKlein constructor exactly. The three
                    ' calls differ only in the image argument, so a change to one must be repeated
                    ' in the others.
                    tArtikel = New clsArtikelKlein(List(i).Titel, List(i).Autoren(0).Name, List(i).ISBN, List(i).EAN, List(i).Preise(0).VKBrutto.ToString("0.00"), List(i).Preise(0).WKZ, Nothing, "Zusatztext: " & IIf(List(i).Klappentext = "", List(i).Zusatztext, List(i).Klappentext), List(i).Abholername, List(i).MengeBestellen, List(i).Sprache, List(i).Altersempfehlung, List(i).Schulbuchnummer, List(i).Erscheinungsdatum, List(i).Vormerken, List(i).Verlagsbestellung, List(i).LagerBestellung, List(i).Bestellkennzeichen, List(i).Abteilungskennzeichen, List(i).Verlag, nz(List(i).Notiz, ""), List(i).Auflage, List(i).Untertitel, List(i).getKundenadresse, List(i).BestellenBei)
                Else
                    tArtikel = New clsArtikelKlein(List(i).Titel, List(i).Autoren(0).Name, List(i).ISBN, List(i).EAN, List(i).Preise(0).VKBrutto.ToString("0.00"), List(i).Preise(0).WKZ, List(i).Image, "Zusatztext: " & IIf(List(i).Klappentext = "", List(i).Zusatztext, List(i).Klappentext), List(i).Abholername, List(i).MengeBestellen, List(i).Sprache, List(i).Altersempfehlung, List(i).Schulbuchnummer, List(i).Erscheinungsdatum, List(i).Vormerken, List(i).Verlagsbestellung, List(i).LagerBestellung, List(i).Bestellkennzeichen, List(i).Abteilungskennzeichen, List(i).Verlag, nz(List(i).Notiz, ""), List(i).Auflage, List(i).Untertitel, List(i).getKundenadresse, List(i).BestellenBei)

                End If
            Else
                tArtikel = New clsArtikelKlein(List(i).Titel, List(i).Autoren(0).Name, List(i).ISBN, List(i).EAN, List(i).Preise(0).VKBrutto.ToString("0.00"), List(i).Preise(0).WKZ, Nothing, "Zusatztext: " & IIf(List(i).Klappentext = "", List(i).Zusatztext, List(i).Klappentext), List(i).Abholername, List(i).MengeBestellen, List(i).Sprache, List(i).Altersempfehlung, List(i).Schulbuchnummer, List(i).Erscheinungsdatum, List(i).Vormerken, List(i).Verlagsbestellung, List(i).LagerBestellung, List(i).Bestellkennzeichen, List(i).Abteilungskennzeichen, List(i).Verlag, nz(List(i).Notiz, ""), List(i).Auflage, List(i).Untertitel, List(i).getKundenadresse, List(i).BestellenBei)

            End If
            TinyList.Add(tArtikel)
        Next
        Return TinyList
    End Function

    ''' <summary>
    ''' Opens the designer for the single-article detail template, with the sample list bound and
    ''' the sample article's fields as variables.
    ''' </summary>
    Public Sub editArtikelDetailsVorlage(ByVal pfadLST As String)
        Dim artikel As clsBaseArtikel = getArtikelForDetailPage()
        LL.SetDataBinding(GetGenericList, String.Empty)
        LL.AutoProjectFile = pfadLST
        LL.AutoShowPrintOptions = True
        LL.AutoShowSelectFile = False
        Me.InsertFirmenDaten(LL)
        ' Variablen hinzufügen
        addArtikelVariables(LL, artikel)

        ' #3381 - Oeffnen Aller Vorlagen werfen keine Fehler
        Try
            LL.Design()
        Catch ex As ListLabelException
            MessageBox.Show("Fehler beim Bearbeiten der Vorlage. Bitte informieren Sie den dordeRel Support")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the designer for the order-list template with fixed sample header values, the sample
    ''' article and its sample address, so every variable a real order print uses exists while
    ''' editing.
    ''' </summary>
    Public Sub editBestelllisteVorlage(ByVal pfadLST As String)
        Dim bestellung As clsBaseArtikel = getArtikelForDetailPage()
        LL.SetDataBinding(GetGenericList, String.Empty)
        LL.AutoProjectFile = pfadLST
        LL.AutoShowPrintOptions = True
        LL.AutoShowSelectFile = False
        Me.InsertFirmenDaten(LL)

        ' Sonderwerte Eintragen
        LL.Variables.Add("Ueberschrift", "Bestellung")
        LL.Variables.Add("Bestelldatum", "04.08.2013")
        LL.Variables.Add("Lieferscheinnummer", "49645314")
        LL.Variables.Add("Rechnungsnummer", "56761326596")
        ' A fixed sample string for the designer; it is not computed with getGesamtPreis.
        LL.Variables.Add("Preis_Gesamt", "1.99")

        ' Allgemeine Variablen hinzufügen
        addArtikelVariables(LL, bestellung)
        ' The sample article already has an address, so no empty address is created here.
        addAdrVariables(LL, bestellung.Kundenadresse)

        ' Wenn Kundenverwaltung aktiv, füge die Notiz noch extra ein!
        If ObjectHandler.Extensions.Kundenverwaltung.isKundenVerwaltungAktiv Then
            ' Adds ADR_Notiz again from the article note, as printBestellListe does when customer
            ' management is active.
            LL.Variables.Add("ADR_Notiz", bestellung.Notiz)
        End If

        ' #3381 - Oeffnen Aller Vorlagen werfen keine Fehler
        Try
            LL.Design()
        Catch ex As ListLabelException
            MessageBox.Show("Fehler beim Bearbeiten der Vorlage. Bitte informieren Sie den dordeRel Support")
        End Try
    End Sub

    ''' <summary>
    ''' Called only from the LL getter, once per newly created instance.
    ''' </summary>
    Private Sub setLicenseInfo(ByVal LL As ListLabel)
        LL.LicensingInfo = "<LICENSING_INFO>"
    End Sub
    ''' <summary>
    ''' Builds a fixed sample article, with one author, one price, the Buch image and a filled
    ''' address, used only as designer preview data.
    ''' </summary>
    Private Function getArtikelForDetailPage() As clsBaseArtikel
        Dim tartikel As New clsBaseArtikel("1234567890", "9781234567890", "Hier steht der Titel", New cls4BitAutor("Jonas Beispiel"), New clsArtikelPreis(9.99, "€"), My.Resources.Buch)
        tartikel.Zusatztext = "Hier steht noch ein Zusatztext. Dieser Text informiert über den Grundlegende Inhalte des Titels"
        tartikel.Lieferbarkeitsdatum = "01.01.2012"
        tartikel.Gewicht = "100g"
        tartikel.Abmessungen = "10x10x10 cm"
        tartikel.Sprache = "englisch"
        tartikel.Bestellkennzeichen = "Mustermann, Max"
        tartikel.Abholername = "Mustermann, Max"
        tartikel.Notiz = "Notiztext"
        tartikel.Kundenadresse = New clsKundenAdresse
        tartikel.Kundenadresse.Kundennummer = "K10001"
        tartikel.Kundenadresse.Suchname = "Mustermann, Max"
        tartikel.Kundenadresse.Strasse = "Ernst-Lustig-Str. 69"
        tartikel.Kundenadresse.PLZ = "12345"
        tartikel.Kundenadresse.Ort = "Münchhausen"
        tartikel.Kundenadresse.Telefon = "0123-456789"
        Return tartikel
    End Function
    ''' <summary>
    ''' Copies one article's fields into Artikel_* variables plus KundenName, Bestellkennzeichen and
    ''' Preis_Gesamt. The first author and first price must exist.
    ''' </summary>
    Private Sub addArtikelVariables(ByVal ListLable As ListLabel, ByVal artikel As clsBaseArtikel)
        ListLable.Variables.Add("Artikel_EAN", artikel.EAN)
        ListLable.Variables.Add("Artikel_ISBN", artikel.ISBN)
        ListLable.Variables.Add("Artikel_Titel", artikel.Titel)
        ListLable.Variables.Add("Artikel_Autor", artikel.Autoren(0).Name)
        ' Format with "0.00" always gives two decimals. For example, 9.5 becomes "9.50" followed
        ' by the currency, in the current culture's decimal style.
        ListLable.Variables.Add("Artikel_Preis", Format(artikel.Preise(0).VKBrutto, "0.00") & " " & artikel.Preise(0).WKZ)
        ' When a Klappentext exists it is shown as Artikel_Zusatztext, and the Zusatztext moves to
        ' Artikel_Klappentext, or "" if both texts are the same. Without a Klappentext,
        ' Artikel_Klappentext is not added at all.
        If artikel.Klappentext <> "" Then
            ListLable.Variables.Add("Artikel_Zusatztext", artikel.Klappentext)
            If artikel.Klappentext = artikel.Zusatztext Then
                ListLable.Variables.Add("Artikel_Klappentext", "")
            Else
                ListLable.Variables.Add("Artikel_Klappentext", artikel.Zusatztext)
            End If
        Else
            If Not artikel.Zusatztext = "" Then
                ListLable.Variables.Add("Artikel_Zusatztext", artikel.Zusatztext)
            Else
                ListLable.Variables.Add("Artikel_Zusatztext", "")
            End If
        End If

        ' #5895 Lieferbarkeitsdatum und ErscheinungsJahr hinzugefügt
        ListLable.Variables.Add("Artikel_Lieferbarkeitsdatum", artikel.Lieferbarkeitsdatum)
        ListLable.Variables.Add("Artikel_Gewicht", artikel.Gewicht)
        ListLable.Variables.Add("Artikel_Abmessungen", artikel.Abmessungen)
        ListLable.Variables.Add("Artikel_Sprache", artikel.Sprache)
        ' Unlike Artikel_Preis, this value is not formatted, so 9.5 becomes "9.5" plus the
        ' currency.
        ListLable.Variables.Add("Preis_Gesamt", artikel.Preise(0).VKBrutto & " " & artikel.Preise(0).WKZ)
        ListLable.Variables.Add("Artikel_Verlag", artikel.Verlag)
        ListLable.Variables.Add("Artikel_Erscheinungsdatum", artikel.Erscheinungsdatum)
        ListLable.Variables.Add("Artikel_Erscheinungsjahr", artikel.ErscheinungsJahr)
        ListLable.Variables.Add("KundenName", artikel.Abholername)
        ListLable.Variables.Add("Bestellkennzeichen", artikel.Bestellkennzeichen)
        If Not artikel.Image Is Nothing Then
            ListLable.Variables.Add("Artikel_Cover", artikel.Image)
        Else
            ' A 1×1 bitmap keeps Artikel_Cover defined for the template when the article has no
            ' image.
            ListLable.Variables.Add("Artikel_Cover", (New Bitmap(1, 1)))
        End If

    End Sub
    ''' <summary>
    ''' Adds the customer address as ADR_* variables. KundenName is also set from Suchname, after
    ''' any KundenName the caller added.
    ''' </summary>
    Private Sub addAdrVariables(ByVal ListLable As ListLabel, ByRef adr As clsKundenAdresse)
        ' Wenn keine Kundenadresse vorhanden ist Dummy erzeugen um Programm laufen zu lassen
        If adr Is Nothing Then
            ' The new empty address is returned to the caller through ByRef, so the caller's field
            ' or property no longer holds Nothing after this call.
            adr = New clsKundenAdresse
        End If
        ListLable.Variables.Add("ADR_Anrede", adr.Anrede)
        ListLable.Variables.Add("ADR_Email", adr.Email)
        ListLable.Variables.Add("ADR_Fax", adr.Fax)
        ListLable.Variables.Add("ADR_Firmenname", adr.Firmenname)
        ListLable.Variables.Add("ADR_Handynummer", adr.Handynummer)
        ListLable.Variables.Add("ADR_Hausnummer", adr.Hausnummer)
        ListLable.Variables.Add("ADR_Kundennummer", adr.Kundennummer)
        ListLable.Variables.Add("ADR_Land", adr.Land)
        ListLable.Variables.Add("ADR_Nachname", adr.Nachname)
        ListLable.Variables.Add("ADR_Notiz", adr.Notiz)
        ListLable.Variables.Add("ADR_Ort", adr.Ort)
        ListLable.Variables.Add("ADR_PLZ", adr.PLZ)
        ListLable.Variables.Add("ADR_Strasse", adr.Strasse)
        ListLable.Variables.Add("ADR_Suchname", adr.Suchname)
        ListLable.Variables.Add("KundenName", adr.Suchname)
        ListLable.Variables.Add("ADR_Telefon", adr.Telefon)
        ListLable.Variables.Add("ADR_UmsatzsteuerID", adr.UmsatzSteuerID)
        ListLable.Variables.Add("ADR_Vorname", adr.Vorname)
    End Sub

    ''' <summary>
    ''' Prints one article's detail sheet to the printer with the options dialog shown. The data
    ''' comes only from variables, because the bound list is empty.
    ''' </summary>
    Public Sub printArtikelDetails(ByVal pfadLST As String, ByVal artikel As clsBaseArtikel)
        If Not artikel Is Nothing Then
            ' Umbreit Sondercase für Print Funktionen 
            Try
                ' Errors while fetching the text are swallowed, so the sheet still prints, just
                ' without the text.
                If artikel.DatenbankHerkunft = SuchArt.DB_UMBREIT AndAlso artikel.Klappentext = "" And artikel.Zusatztext = "" Then
                    Dim Umbreit As New clsUmbreitAPI
                    Umbreit.insertKlappentext(artikel, True)
                End If
            Catch ex As Exception

            End Try

            Dim lstArtikel As New List(Of clsArtikelKlein) ' Generic List
            ' An empty list is bound so the template has its list type registered, even though no
            ' rows are printed.
            LL.SetDataBinding(lstArtikel, String.Empty)

            ' Projektdatei laden
            LL.AutoProjectFile = pfadLST
            LL.AutoShowPrintOptions = True
            LL.AutoShowSelectFile = False

            LL.ExportOptions.Add(LlExportOption.ExportTarget, "PRN")
            Me.InsertFirmenDaten(LL)

            ' Variablen hinzufügen
            addArtikelVariables(LL, artikel)

            ' Drucken
            Try
                LL.Print()
            Catch e As LL_User_Aborted_Exception
                System.Windows.Forms.MessageBox.Show("Druckvorgang wurde vom Benutzer abgebrochen.")
            Catch e As ListLabelException
                System.Windows.Forms.MessageBox.Show("Fehler beim Drucken der Artikelliste. Bitte informieren Sie den dordeRel Support")
                ' After a print error, the designer opens on the same template, so the user can
                ' inspect or repair it.
                LL.Design()
            Finally
                ' Discards the instance after success, cancel or error alike.
                LL = Nothing
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Prints one detail sheet per article in lst with a single instance. The user chooses once
    ''' whether every sheet goes to the same printer without a dialog, or whether the options dialog
    ''' appears for each sheet. A cancel or an error stops the remaining sheets.
    ''' </summary>
    Public Sub printArtikelDetails(ByVal pfadLST As String, ByVal lst As List(Of clsBaseArtikel))
        Dim AllSamePrinter As Boolean = False
        ' Pruefen ob Artikel ansich vorhanden ist
        If lst.Count > 0 Then

            ' Artikel in die Liste mit Umbreit Klappentexten vollstaendig einfügen
            Try
                ' A failure on any article ends this loop for all later articles too, because the
                ' Try encloses the whole loop. Printing continues regardless.
                For i As Integer = 0 To lst.Count - 1
                    '   Umbreit Werte einfügen
                    If lst(i).DatenbankHerkunft = SuchArt.DB_UMBREIT AndAlso lst(i).Klappentext = "" And lst(i).Zusatztext = "" Then
                        Dim Umbreit As New clsUmbreitAPI
                        Umbreit.insertKlappentext(lst(i), True)
                    End If
                Next
            Catch ex As Exception

            End Try


            Dim lstArtikel As New List(Of clsArtikelKlein) ' Generic List
            LL.SetDataBinding(lstArtikel, String.Empty)
            ' Projektdatei laden
            LL.AutoProjectFile = pfadLST
            LL.AutoShowPrintOptions = True
            LL.AutoShowSelectFile = False

            LL.ExportOptions.Add(LlExportOption.ExportTarget, "PRN")

            ' Wenn mehrere Artikel gleichzeitig gedruckt werden sollen, fragen ob alle auf den selben Drucker gedruckt werden
            Dim mBox As MsgBoxResult = objutil.showMessageYesNo("Sollen alle Ausdrucke auf dem gleichen Drucker erfolgen?", "Druckerauswahl", "Gleicher Drucker", "Verschiedene Drucker", MessageBoxStyle.Standard)
            If mBox = MsgBoxResult.Yes Then
                AllSamePrinter = True
                ' Yes means no dialog at all, so every sheet goes to the default print settings.
                ' No shows the dialog before each sheet.
                Me.LL.AutoShowPrintOptions = False
            Else
                AllSamePrinter = False
                Me.LL.AutoShowPrintOptions = True
            End If
            For j As Integer = 0 To lst.Count - 1
                ' Company data and article variables are added again on each pass, because the
                ' Clear at the end of the previous pass removed them.
                Me.InsertFirmenDaten(LL)
                ' Variablen hinzufügen
                addArtikelVariables(LL, lst.Item(j))
                ' Drucken
                Try
                    LL.Print()
                Catch e As LL_User_Aborted_Exception
                    System.Windows.Forms.MessageBox.Show("Druckvorgang wurde vom Benutzer abgebrochen.")
                    Exit For
                Catch ex As ListLabelException
                    System.Windows.Forms.MessageBox.Show("Fehler beim Drucken der Artikelliste. Bitte informieren Sie den dordeRel Support")
                    Exit For
                End Try
                ' Clearing after each sheet stops one article's values, such as an optional
                ' Artikel_Klappentext, from appearing on the next sheet.
                LL.Variables.Clear()
            Next

            ' RAUS LL
            LL = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Builds a DataSet with one table named clsArtikelKlein and four sample rows, which all share
    ''' one sample address. It is a table form of the sample data in GetGenericList.
    ''' </summary>
    Private Function getDataSet() As DataSet

        Dim DS As New DataSet
        Dim Table As DataTable
        Table = New DataTable("clsArtikelKlein") ' Define DataTable

        Dim _adr As New clsKundenAdresse()
        _adr.Anrede = "Firma"
        _adr.Firmenname = "DORDEREL"
        _adr.Strasse = "Beispielweg 1"
        _adr.PLZ = "54321"
        _adr.Ort = "Beispielstadt"
        _adr.Telefon = "0123-987654"

        ' Define columns.
        Table.Columns.Add("Titel", GetType(String))
        Table.Columns.Add("Autor", GetType(String))
        Table.Columns.Add("ISBN", GetType(String))
        Table.Columns.Add("EAN", GetType(String))
        Table.Columns.Add("Preis", GetType(String))
        Table.Columns.Add("WKZ", GetType(String))
        Table.Columns.Add("cover", GetType(String))
        Table.Columns.Add("Langtext", GetType(String))
        Table.Columns.Add("Kundenname", GetType(String))
        Table.Columns.Add("Bestellmenge", GetType(String))
        Table.Columns.Add("Sprache", GetType(String))
        Table.Columns.Add("Altersempfehlung", GetType(String))
        Table.Columns.Add("Schulbuchnummer", GetType(String))
        Table.Columns.Add("Erscheinungsdatum", GetType(String))
        Table.Columns.Add("Vormerken", GetType(Boolean))
        Table.Columns.Add("Verlagsbestellung", GetType(Boolean))
        Table.Columns.Add("Lagerbestellung", GetType(Boolean))
        Table.Columns.Add("Bestellkennzeichen", GetType(String))
        Table.Columns.Add("Abeteilungskennzeichen", GetType(String))
        Table.Columns.Add("Verlag", GetType(String))
        Table.Columns.Add("Notiz", GetType(String))
        Table.Columns.Add("Auflage", GetType(String))
        Table.Columns.Add("Kundenadresse", GetType(clsKundenAdresse))

        ' Add four rows.
        Table.Rows.Add("Mein Titel 1", "Hans Peter", "Irgendein titel", "9781234567890", 9.99, "€", My.Resources.book, "Zusatztext: Hier steht ein langer Text", "Peter Meier", "1", "", "", "", "", False, False, False, "", "", "Carlsen Verlag", "Notiz: Bitte anrufen", "Auflage 01.2012", _adr)
        Table.Rows.Add("Mein Titel 2", "Ernst Lustig", "Irgendein anderer titel", "9781234567891", 29.49, "€", My.Resources.book, "Zusatztext: Hier steht ein langer Text", "Max Mustermann", "2", "", "", "", "", False, False, False, "", "", "Carlsen Verlag", "Notiz: Email Benachrichtigung support@firma.example", "Auflage 02.2012", _adr)
        Table.Rows.Add("Mein Titel 3", "Karl Muster", "Was für ein Titel", "9781234567892", 119.0, "€", My.Resources.book, "Zusatztext: Hier steht ein langer Text", "Anna Probe", "3", "", "", "", "", False, False, False, "", "", "Carlsen Verlag", "Notiz: Bitte anrufen", "Auflage 03.2012", _adr)
        Table.Rows.Add("Mein Titel 4", "linus torvalds", "Artikel mit Titel", "9781234567893", 1299.0, "€", My.Resources.book, "Zusatztext: Hier steht ein langer Text", "Lena Vorlage", "10", "", "", "", "", False, False, False, "", "", "Carlsen Verlag", "Notiz: Bitte anrufen", "Auflage 04.2012", _adr)
        DS.Tables.Add(Table)
        Return DS
    End Function
    ''' <summary>
    ''' Returns four fixed sample articles that share one sample address, with quantities 1, 2, 3
    ''' and 10. It serves as preview data for the designer and as the placeholder binding for the
    ''' order confirmation.
    ''' </summary>
    Private Function GetGenericList() As List(Of clsArtikelKlein)

        Dim _lst As New List(Of clsArtikelKlein)

        Dim _adr As New clsKundenAdresse()
        _adr.Anrede = "Firma"
        _adr.Firmenname = "DORDEREL"
        _adr.Strasse = "Beispielweg 1"
        _adr.PLZ = "54321"
        _adr.Ort = "Beispielstadt"
        _adr.Telefon = "0123-987654"
        ' AddItems
        Dim tart1 As New clsArtikelKlein("Mein Titel 1", "Hans Peter", "Irgendein titel", "9781234567890", 9.99, "€", My.Resources.book, "Zusatztext: Hier steht ein langer Text", "Peter Meier", "1", "", "", "", "", False, False, False, "", "", "Carlsen Verlag", "Notiz: Bitte anrufen", "Auflage 01.2012", "Mein Untertitel 1", _adr, BestellenBeiBarsortiment.KNV)
        Dim tart2 As New clsArtikelKlein("Mein Titel 2", "Ernst Lustig", "Irgendein anderer titel", "9781234567891", 29.49, "€", My.Resources.book, "Zusatztext: Hier steht ein langer Text", "Max Mustermann", "2", "", "", "", "", False, False, False, "", "", "Carlsen Verlag", "Notiz: Email Benachrichtigung support@firma.example", "Auflage 02.2012", "Mein Untertitel 2", _adr, BestellenBeiBarsortiment.Könemann)
        Dim tart3 As New clsArtikelKlein("Mein Titel 3", "Karl Muster", "Was für ein Titel", "9781234567892", 119.0, "€", My.Resources.book, "Zusatztext: Hier steht ein langer Text", "Anna Probe", "3", "", "", "", "", False, False, False, "", "", "Carlsen Verlag", "Notiz: Bitte anrufen", "Auflage 03.2012", "Mein Untertitel 3", _adr, BestellenBeiBarsortiment.Bratavan_Verlag)
        Dim tart4 As New clsArtikelKlein("Mein Titel 4", "linus torvalds", "Artikel mit Titel", "9781234567893", 1299.0, "€", My.Resources.book, "Zusatztext: Hier steht ein langer Text", "Lena Vorlage", "10", "", "", "", "", False, False, False, "", "", "Carlsen Verlag", "Notiz: Bitte anrufen", "Auflage 04.2012", "Mein Untertitel 4", _adr, BestellenBeiBarsortiment.Umbreit)
        _lst.AddRange(New clsArtikelKlein() {tart1, tart2, tart3, tart4})
        Return _lst
    End Function
    ''' <summary>
    ''' Copies the company fields from the master settings into LL variables. The returned
    ''' clsBaseFirmenAdresse is new and empty, and no caller in this class uses it.
    ''' </summary>
    Private Function InsertFirmenDaten(ByRef ListLable As ListLabel) As clsBaseFirmenAdresse
        Dim _firma As New clsBaseFirmenAdresse

        Dim _daten As clsAllgemein = ObjectHandler.Grunddaten.Allgemein
        ListLable.Variables.Add("Bundesland", _daten.Firma_Bundesland)
        ListLable.Variables.Add("Email", _daten.Firma_Email)
        ListLable.Variables.Add("Fax", _daten.Firma_Fax)
        ListLable.Variables.Add("Internet", _daten.Firma_Internet)
        ListLable.Variables.Add("Land", _daten.Firma_Land)
        ListLable.Variables.Add("Name", _daten.Firma_Name)
        ListLable.Variables.Add("Ort", _daten.Firma_Ort)
        ListLable.Variables.Add("PLZ", _daten.Firma_PLZ)
        ListLable.Variables.Add("Strasse", _daten.Firma_Strasse)
        ListLable.Variables.Add("Telefon", _daten.Firma_Telefonnummer)
        ListLable.Variables.Add("UstID", _daten.Firma_UstID)
        _daten = Nothing

        Return _firma
    End Function
    ''' <summary>
    ''' Sums price × quantity and returns "Gesamtpreis: " plus the sum with two decimals and the
    ''' currency of the first row. Rows whose Preis or Bestellmenge cannot be converted are skipped.
    ''' For example, rows 9.99×1 and 29.49×2 give "Gesamtpreis: 68.97" followed by the currency, in
    ''' the current culture's number style.
    ''' </summary>
    Private Function getGesamtPreis(ByVal listArtikel As List(Of clsArtikelKlein)) As String
        Dim gesamt As Double = 0
        Dim rueckgabe As String = ""
        For i As Integer = 0 To listArtikel.Count - 1
            Try
                ' Each failed conversion is swallowed for that row only. The total of the rows
                ' that did convert is kept.
                gesamt += (CDbl(listArtikel(i).Preis) * CInt(listArtikel(i).Bestellmenge))
            Catch ex As Exception

            End Try

        Next
        Try
            rueckgabe = "Gesamtpreis: " & gesamt.ToString("0.00")
            ' With an empty list, this line fails and is swallowed, so the result is "Gesamtpreis:
            ' 0.00" with no currency.
            rueckgabe = rueckgabe & " " & CStr(listArtikel(0).WKZ)
        Catch ex As Exception

        End Try

        Return rueckgabe
    End Function

    ''' <summary>
    ''' Backing field for the LL property. Code that sets it to Nothing directly (as printAB and
    ''' editAB do) gets a fresh instance on the next LL read.
    ''' </summary>
    Private objLL As ListLabel

    ''' <summary>
    ''' Prints the order confirmation for the app shown in objAppStore, either to the printer or
    ''' silently as a PDF file in APPDIR. Any other typ returns Abort before printing. The result is
    ''' the requested typ on success, or Abort on cancel or error.
    ''' </summary>
    Public Function printAB(ByRef objAppStore As AppStore, ByVal typ As ABPrintResult) As ABPrintResult
        ' Resets the instance first, so nothing left over from earlier jobs ends up in the
        ' confirmation.
        objLL = Nothing
        Dim Pfad As String = Application.StartupPath & "\Formular\AB.LST"

        ' Generischer Artikel um Liste zu umgehen, der df auch als Backup gelten kann
        Dim lstArtikel As New List(Of clsArtikelKlein) ' Generic List
        LL.SetDataBinding(lstArtikel, String.Empty)
        LL.AutoProjectFile = Pfad
        LL.AutoShowSelectFile = False
        ' insertABDaten ends by binding the sample list, which replaces the empty binding set just
        ' above.
        Me.insertABDaten(objAppStore)
        Select Case typ
            Case ABPrintResult.Printed
                LL.ExportOptions.Add(LlExportOption.ExportTarget, "PRN")
                LL.AutoShowPrintOptions = True
                printAB = ABPrintResult.Printed
            Case ABPrintResult.PDF
                LL.AutoShowPrintOptions = False
                printAB = ABPrintResult.PDF
                ' The old PDF is handed to objutil.SendFileToPaperBin before a new export to the
                ' same folder and file name is configured.
                objutil.SendFileToPaperBin(Application.StartupPath & "\APPDIR\Auftragsbestätigung.pdf")
                LL.ExportOptions.Add(LlExportOption.ExportTarget, "PDF")
                LL.ExportOptions.Add(LlExportOption.ExportFile, "Auftragsbestätigung.pdf")
                LL.ExportOptions.Add(LlExportOption.ExportPath, Application.StartupPath & "\APPDIR\")
                ' ExportQuiet "1" exports without asking the user for a file or showing a dialog.
                LL.ExportOptions.Add(LlExportOption.ExportQuiet, "1")
            Case Else
                Return ABPrintResult.Abort
        End Select

        Try
            ' The return value was already set in the Select Case branch and stands unless one of
            ' the catches returns Abort.
            LL.Print()
        Catch e As LL_User_Aborted_Exception
            objutil.showPushInfo("Druckvorgang wurde vom Benutzer abgebrochen.", 5)
            Return ABPrintResult.Abort
        Catch ex As ListLabelException
            objutil.showPushInfo("Fehler beim Drucken der Auftragsbestätigung. Bitte informieren Sie den dordeRel Support", 5)
            Return ABPrintResult.Abort

        Finally
            ' Runs after the Return statements in the catches as well, so the instance is
            ' discarded on every path through the print.
            LL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Opens the designer for the order confirmation template, filled with the current form values
    ''' from objAppStore.
    ''' </summary>
    Public Sub editAB(ByVal objAppStore As AppStore)
        ' Starting from a fresh instance keeps variables and export options from earlier jobs out
        ' of the designer.
        objLL = Nothing
        Dim path As String = Application.StartupPath & "\Formular\ab.lst"
        ' Pfad angeben
        LL.AutoProjectFile = path
        LL.AutoShowPrintOptions = True
        LL.AutoShowSelectFile = False
        Me.insertABDaten(objAppStore)
        Try
            LL.Design()
        Catch ex As ListLabelException
            MessageBox.Show("Fehler beim Bearbeiten der Vorlage. Bitte informieren Sie den dordeRel Support")
        End Try
    End Sub

    ''' <summary>
    ''' Reads customer fields, app details and the price from the AppStore form controls into LL
    ''' variables, then binds the sample list as placeholder data. The price and discount labels
    ''' must hold numbers, or the CDbl calls throw.
    ''' </summary>
    Private Sub insertABDaten(ByRef objAppStore As AppStore)
        '-----------------------------------------
        'Kundendaten sicherstellen
        '-----------------------------------------
        LL.Variables.Add("Land", objAppStore.txt_Land.Text)
        LL.Variables.Add("Firmenname", objAppStore.txt_Firmenname.Text)
        LL.Variables.Add("Ort", objAppStore.txt_Ort.Text)
        LL.Variables.Add("PLZ", objAppStore.txt_PLZ.Text)
        LL.Variables.Add("Strasse", objAppStore.txt_Strasse.Text)
        LL.Variables.Add("Vorname", objAppStore.txt_Vorname.Text)
        LL.Variables.Add("Nachname", objAppStore.txt_Nachname.Text)

        '-----------------------------------------
        'Preise holen
        '-----------------------------------------
        Dim var_Preis_NETTO As Double = CDbl(objAppStore.lbl_Preis.Text.Replace(".", ","))
        ' The dot is replaced by a comma before CDbl, which parses by the current culture. Under a
        ' comma-decimal culture, "49.90" becomes 49.9, VAT is Round(49.9 × 0.19, 2) = 9.48, and
        ' the gross price is 59.38.
        Dim var_Preis_MWST As Double = Math.Round(CDbl(objAppStore.lbl_Preis.Text.Replace(".", ",")) * 0.19, 2)
        Dim var_Preis_BRUTTO As Double = var_Preis_NETTO + var_Preis_MWST
        ' The percent sign and surrounding spaces are removed, so "10 %" becomes 10.
        Dim var_rabatt As Double = CDbl(Trim(Replace(objAppStore.lbl_Aktionsrabatt.Text, "%", "")))


        LL.Variables.Add("APPID", objAppStore.txt_APPID.Text)
        LL.Variables.Add("APPNAME", objAppStore.lbl_AppName.Text)
        LL.Variables.Add("Kurzbeschreibung", objAppStore.lbl_Kurzbeschreibung.Text)
        LL.Variables.Add("Beschreibung", objAppStore.lbl_Beschreibung.Text)
        LL.Variables.Add("AB_Beschreibung", objAppStore.lbl_AB_Beschreibung.Text)

        LL.Variables.Add("PreisInklMwst", var_Preis_BRUTTO)
        LL.Variables.Add("PreisExklMwst", var_Preis_NETTO)
        LL.Variables.Add("MWSTAnteil", var_Preis_MWST)
        ' The discount is only passed on as its own value. It is not subtracted from any of the
        ' prices above.
        LL.Variables.Add("Rabatt", var_rabatt)
        LL.Variables.Add("MWST", "19%")
        ' Generischer Artikel um Liste zu umgehen, der df auch als Backup gelten kann
        LL.SetDataBinding(GetGenericList, String.Empty)

    End Sub
End Class
