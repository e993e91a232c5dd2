''' <summary>
''' Holds the application-wide article lists as Shared state: one result list per search source,
''' combined and finished result lists, the note list, the Warenkorb and an export list. Articles
''' enter the note list and the Warenkorb as clones stamped with a running internal number from
''' getLfdNrIntern. With automatic summing on, a repeat of an existing position only raises that
''' position's quantity. Adding to the Warenkorb can first open the modal order-data dialog through
''' showFormbestelldaten. Removing, clearing or parking Warenkorb positions also resets the
''' inWarenkorb flag and colour of matching entries in fertigeArtikel, and clearing moves the saved
''' Warenkorb file aside.
''' </summary>
Public Class ArtikelHandler
    ''' <summary>
    ''' Running counter for internal position numbers. getLfdNrIntern treats the value held here as
    ''' its first candidate and afterwards stores the number after the one it returned, so the first
    ''' call starts from 1.
    ''' </summary>
    Private Shared lfdNrIntern As Long = 1
    Private Shared objLock As Object = New Object
    ''' <summary>
    ''' Returns the next free internal number for a new note-list or Warenkorb position. The
    ''' candidate is always nr - 1 and starts at the stored counter. Each list is scanned once,
    ''' front to back, and every item whose LfdNrIntern equals the current candidate bumps it by
    ''' one. Example: counter 1, note list numbered 1 then 2: candidate 1 matches and becomes 2,
    ''' which matches and becomes 3; if the Warenkorb holds neither, 3 is returned and the counter
    ''' becomes 4.
    ''' </summary>
    Public Shared Function getLfdNrIntern() As Long
        Dim nr As Long = lfdNrIntern
        nr += 1
        ' An exception while scanning is only written to the console; the candidate keeps the
        ' value it had reached and the method still returns a number.
        Try
            For i As Integer = 0 To NotizzettelListe.Count - 1
                If NotizzettelListe(i).LfdNrIntern = nr - 1 Then
                    nr += 1
                End If
            Next
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
        ' The Warenkorb is scanned second with the candidate carried over from the note-list scan,
        ' so the number is checked against both lists in turn.
        Try
            For i As Integer = 0 To Warenkorb.Count - 1
                If Warenkorb(i).LfdNrIntern = nr - 1 Then
                    nr += 1
                End If
            Next
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

        ' Storing candidate + 1 means the next call starts one past the number returned here, even
        ' if no list ever receives it.
        lfdNrIntern = nr
        Return lfdNrIntern - 1
    End Function


    ''' <summary>
    ''' Per-source result list. Like every list in this class, its property getter replaces Nothing
    ''' with a new empty list, while the matching add method appends to the backing field directly
    ''' and does not make that check.
    ''' </summary>
    Private Shared m_GefundeneArtikel_Bratavan As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)



    Public Shared Property GefundeneArtikel_Bratavan() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_Bratavan Is Nothing Then
                m_GefundeneArtikel_Bratavan = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_Bratavan
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_Bratavan = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_Bratavan(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_Bratavan.Add(Artikel)
    End Sub


    Private Shared m_GefundeneArtikel_KOE As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_KOE() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_KOE Is Nothing Then
                m_GefundeneArtikel_KOE = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_KOE
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_KOE = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_KOE(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_KOE.Add(Artikel)
    End Sub

    Private Shared m_GefundeneArtikel_Libras As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_Libras() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_Libras Is Nothing Then
                m_GefundeneArtikel_Libras = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_Libras
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_Libras = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_Libras(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_Libras.Add(Artikel)
    End Sub


    Private Shared m_GefundeneArtikel_Umbreit As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_Umbreit() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_Umbreit Is Nothing Then
                m_GefundeneArtikel_Umbreit = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_Umbreit
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_Umbreit = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_Umbreit(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_Umbreit.Add(Artikel)
    End Sub

    Private Shared m_GefundeneArtikel_KNV As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_KNV() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_KNV Is Nothing Then
                m_GefundeneArtikel_KNV = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_KNV
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_KNV = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_KNV(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_KNV.Add(Artikel)
    End Sub


    Private Shared m_GefundeneArtikel_KNVBG As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_KNVBG() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_KNVBG Is Nothing Then
                m_GefundeneArtikel_KNVBG = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_KNVBG
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_KNVBG = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_KNVBG(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_KNVBG.Add(Artikel)
    End Sub
    Private Shared m_GefundeneArtikel_VLB As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_VLB() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_VLB Is Nothing Then
                m_GefundeneArtikel_VLB = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_VLB
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_VLB = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_VLB(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_VLB.Add(Artikel)
    End Sub

    Private Shared m_GefundeneArtikel_BelletraAngebote As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_BelletraAngebote() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_BelletraAngebote Is Nothing Then
                m_GefundeneArtikel_BelletraAngebote = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_BelletraAngebote
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_BelletraAngebote = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_BelletraAngebote(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_BelletraAngebote.Add(Artikel)
    End Sub


    Private Shared m_GefundeneArtikel_BelletraGesuche As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_BelletraGesuche() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_BelletraGesuche Is Nothing Then
                m_GefundeneArtikel_BelletraGesuche = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_BelletraGesuche
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_BelletraGesuche = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_BelletraGesuche(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_BelletraGesuche.Add(Artikel)
    End Sub

    Private Shared m_GefundeneArtikel_BelletraLibras As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_BelletraLibras() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_BelletraLibras Is Nothing Then
                m_GefundeneArtikel_BelletraLibras = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_BelletraLibras
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_BelletraLibras = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_BelletraLibras(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_BelletraLibras.Add(Artikel)
    End Sub

    Private Shared m_GefundeneArtikel_VLB_Schulbuch As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_VLB_Schulbuch() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_VLB_Schulbuch Is Nothing Then
                m_GefundeneArtikel_VLB_Schulbuch = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_VLB_Schulbuch
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_VLB_Schulbuch = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_VLB_Schulbuch(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_VLB_Schulbuch.Add(Artikel)
    End Sub

    Private Shared m_GefundeneArtikel_VLB_Vergriffen As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_VLB_Vergriffen() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_VLB_Vergriffen Is Nothing Then
                m_GefundeneArtikel_VLB_Vergriffen = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_VLB_Vergriffen
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_VLB_Vergriffen = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_VLB_Vergriffen(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_VLB_Vergriffen.Add(Artikel)
    End Sub

    '--- junge Datenbanken
    Private Shared m_GefundeneArtikel_AbeBooks As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_AbeBooks() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_AbeBooks Is Nothing Then
                m_GefundeneArtikel_AbeBooks = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_AbeBooks
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_AbeBooks = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_AbeBooks(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_AbeBooks.Add(Artikel)
    End Sub

    Private Shared m_GefundeneArtikel_Amazon As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_Amazon() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_Amazon Is Nothing Then
                m_GefundeneArtikel_Amazon = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_Amazon
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_Amazon = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_Booklooker(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_Amazon.Add(Artikel)
    End Sub

    Private Shared m_GefundeneArtikel_Booklooker As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_Booklooker() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_Booklooker Is Nothing Then
                m_GefundeneArtikel_Booklooker = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_Booklooker
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_Booklooker = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_Amazon(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_Booklooker.Add(Artikel)
    End Sub


    Private Shared m_GefundeneArtikel_Buchfreund As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikel_Buchfreund() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel_Buchfreund Is Nothing Then
                m_GefundeneArtikel_Buchfreund = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel_Buchfreund
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel_Buchfreund = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel_Buchfreund(Artikel As clsBaseArtikel)
        m_GefundeneArtikel_Buchfreund.Add(Artikel)
    End Sub

    ''' <summary>
    ''' Finished result list. RemoveWarenkorbArtikel and ClearWarenkorb search it by origin, ISBN
    ''' and EAN to reset the inWarenkorb flag and row colour of entries that were placed in the
    ''' Warenkorb.
    ''' </summary>
    Private Shared m_fertigeArtikel As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)
    Public Shared Property fertigeArtikel() As List(Of clsBaseArtikel)
        Get
            If m_fertigeArtikel Is Nothing Then
                m_fertigeArtikel = New List(Of clsBaseArtikel)
            End If
            Return m_fertigeArtikel
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_fertigeArtikel = value
        End Set
    End Property
    Public Shared Sub addFertigeArtikel(Artikel As clsBaseArtikel)
        m_fertigeArtikel.Add(Artikel)
    End Sub

    ''' <summary>
    ''' Combined result list; ClearAllArtikel empties it and then drops the reference, after which
    ''' the getter supplies a fresh list.
    ''' </summary>
    Private Shared m_GefundeneArtikel As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)
    Public Shared Property GefundeneArtikel() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikel Is Nothing Then
                m_GefundeneArtikel = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikel
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikel = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikel(Artikel As clsBaseArtikel)
        m_GefundeneArtikel.Add(Artikel)
    End Sub

    Private Shared m_GefundeneArtikelNichtDoppelteISBN As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property GefundeneArtikelNichtDoppelteISBN() As List(Of clsBaseArtikel)
        Get
            If m_GefundeneArtikelNichtDoppelteISBN Is Nothing Then
                m_GefundeneArtikelNichtDoppelteISBN = New List(Of clsBaseArtikel)
            End If
            Return m_GefundeneArtikelNichtDoppelteISBN
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_GefundeneArtikelNichtDoppelteISBN = value
        End Set
    End Property
    Public Shared Sub addGefundeneArtikelNichtDoppelteISBN(Artikel As clsBaseArtikel)
        m_GefundeneArtikelNichtDoppelteISBN.Add(Artikel)
    End Sub
    ''' <summary>
    ''' Backing list of the note list, exposed as NotizzettelListe and read by getLfdNrIntern when
    ''' it checks which numbers are taken.
    ''' </summary>
    Private Shared m_NotizzettelArtikel As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)
    Public Shared Property NotizzettelListe() As List(Of clsBaseArtikel)
        Get
            If m_NotizzettelArtikel Is Nothing Then
                m_NotizzettelArtikel = New List(Of clsBaseArtikel)
            End If
            Return m_NotizzettelArtikel
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_NotizzettelArtikel = value
        End Set
    End Property
    ''' <summary>
    ''' Adds an article to the note list. Returns True when a clone was added or an existing
    ''' position was increased, and False for Nothing or when no note list exists and none can be
    ''' created.
    ''' </summary>
    Public Shared Function addNotizzettelArtikel(artikel As clsBaseArtikel, Optional MengeBestellen As Integer = 1) As Boolean


        If Not artikel Is Nothing Then
            ' With no note list in the main form's combo box, one is created first; a False result
            ' or any exception from that step aborts the add with False.
            If ObjectHandler.MainForm.combo_Notizzettel.Items.Count = 0 Then
                Try
                    If Not ObjectHandler.MainForm.NotizzettelAnlegen() Then
                        Return False
                    End If
                Catch ex As Exception
                    Return False
                End Try

            End If
            ' With automatic summing, the first position that matches by non-empty EAN, by
            ' non-empty ISBN or by Equals has its quantity raised by exactly one, whatever
            ' MengeBestellen says, and nothing new is added. Unlike the Warenkorb, the origin
            ' database is not compared here.
            If ObjectHandler.Grunddaten.Allgemein.WarenkorbMengeAutomatischSummieren = True Then
                For i = 0 To m_NotizzettelArtikel.Count - 1
                    If artikel.EAN <> "" AndAlso artikel.EAN = m_NotizzettelArtikel(i).EAN Then
                        m_NotizzettelArtikel(i).MengeBestellen += 1
                        Return True
                    ElseIf artikel.ISBN <> "" AndAlso artikel.ISBN = m_NotizzettelArtikel(i).ISBN Then
                        m_NotizzettelArtikel(i).MengeBestellen += 1
                        Return True
                    ElseIf artikel.Equals(m_NotizzettelArtikel(i)) Then
                        m_NotizzettelArtikel(i).MengeBestellen += 1
                        Return True
                    End If
                Next
            End If
            ' Quantity and cleared order data are written to the caller's own object before
            ' cloning, so the caller's article is changed as well; only the clone goes into the
            ' list.
            artikel.MengeBestellen = MengeBestellen
            resetBestelldaten(artikel)
            Dim art_To_add As clsBaseArtikel = artikel.Clone
            ' The clone gets its own internal number, which is what getArtikelViaInterneNummer
            ' matches against later.
            art_To_add.LfdNrIntern = getLfdNrIntern()
            ' While the note list is protected, each clone added to it is flagged as
            ' write-protected.
            If ObjectHandler.MainForm.isNotizzettelProtected Then art_To_add.SchreibschutzNotizzettelAktiv = True
            m_NotizzettelArtikel.Add(art_To_add)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Clears Bestellkennzeichen, Abholername, Notiz, Abteilungskennzeichen and KundenID and sets
    ''' the four order flags to False, so a new note-list entry carries no order data from an
    ''' earlier use of the same object.
    ''' </summary>
    Public Shared Sub resetBestelldaten(ByRef artikel As clsBaseArtikel)
        artikel.Bestellkennzeichen = ""
        artikel.Abholername = ""
        artikel.Notiz = ""
        artikel.Abteilungskennzeichen = ""
        artikel.Vormerken = False
        artikel.LagerBestellung = False
        artikel.Verlagsbestellung = False
        artikel.BestelldatenEingetragen = False
        artikel.KundenID = ""
    End Sub

    ''' <summary>
    ''' List.Remove compares with Equals and leaves the list unchanged when nothing matches.
    ''' </summary>
    Public Shared Sub RemoveNotizzettelArtikel(artikel As clsBaseArtikel)
        m_NotizzettelArtikel.Remove(artikel)
    End Sub

    ''' <summary>
    ''' Backing list of the Warenkorb. Ausparken replaces it as a whole with a loaded list, and
    ''' getLfdNrIntern reads it when numbering.
    ''' </summary>
    Private Shared m_Warenkorb As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property Warenkorb() As List(Of clsBaseArtikel)
        Get
            If m_Warenkorb Is Nothing Then
                m_Warenkorb = New List(Of clsBaseArtikel)
            End If
            Return m_Warenkorb
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_Warenkorb = value
        End Set
    End Property

    ''' <summary>
    ''' Fügt die Artikel aus der Artikelliste der Galrivik Liste hinzu - wird die Artikelliste aus der Galrivik Liste in die Notizzettelliste gesendet, so bekommen alle Artikel die gleichen Bestelldaten.
    ''' </summary>
    ''' <param name="lst">Artikelliste, die übernommen werden soll</param>
    ''' <param name="EinheitlicheBestellDaten">Durch Boolean-Wert True plaziert man gleiche Bestelldaten für alle Artikel. Wenn der Boolean-Wert False ist, kommt weder ein Fenster mit Bestelldaten, noch bekommen die Artikel einheitliche Bestelldaten.</param>
    Public Shared Function addWarenkorbArtikel(lst As List(Of clsBaseArtikel), Optional EinheitlicheBestellDaten As Boolean = True) As Boolean
        ' With uniform order data, clsExport first applies order data to the whole list and then
        ' checks that it was entered; if either step returns False, nothing is added and False is
        ' returned.
        If EinheitlicheBestellDaten = True Then
            Dim export As New clsExport
            If export.BestelldatenFuerAlleUebernehmen(lst, True, True, True) Then
                If export.BestelldatenFuerAlleEingetragen(lst) Then
                    ' Each item is added as a clone with its own MengeBestellen through the
                    ' single-article overload. The first failed add returns False, and items added
                    ' before it stay in the Warenkorb.
                    For i = 0 To lst.Count - 1
                        If Not addWarenkorbArtikel(CType(lst(i).Clone, clsBaseArtikel), lst(i).MengeBestellen) Then
                            Return False
                        End If
                    Next
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Else
            ' Without uniform order data the items go through the same overload, so each one can
            ' still open the order-data dialog on its own.
            For i = 0 To lst.Count - 1
                If Not addWarenkorbArtikel(CType(lst(i).Clone, clsBaseArtikel), lst(i).MengeBestellen) Then
                    Return False
                End If
            Next
        End If

        Return True
    End Function

    ''' <summary>
    ''' Time of the last size warning. It is set when the type is initialised, so the first warning
    ''' can appear no sooner than five minutes after that.
    ''' </summary>
    Private Shared Property lastMessageWarenkorbZuGross As Date = Now
    ''' <summary>
    ''' Shared helper for messages, colours and dialog placement, used by several methods;
    ''' showFormbestelldaten creates a new one if it is Nothing.
    ''' </summary>
    Private Shared objutil As New clsUtils
    ''' <summary>
    ''' Adds one article to the Warenkorb as a clone. Returns False for Nothing or when the
    ''' order-data dialog is cancelled, and True when a clone was added or an existing position was
    ''' increased.
    ''' </summary>
    Public Shared Function addWarenkorbArtikel(artikel As clsBaseArtikel, Optional MengeBestellen As Integer = 1) As Boolean

        If Not artikel Is Nothing Then
            ' Write protection from the note list is never carried into the Warenkorb, so the flag
            ' is cleared on the incoming object itself.
            artikel.SchreibschutzNotizzettelAktiv = False

            ' Summing here also requires the same DatenbankHerkunft for EAN and ISBN matches, so
            ' one title found in two sources stays as two positions. The matched position rises by
            ' one, not by MengeBestellen.
            If ObjectHandler.Grunddaten.Allgemein.WarenkorbMengeAutomatischSummieren = True Then
                For i = 0 To m_Warenkorb.Count - 1
                    If artikel.EAN <> "" AndAlso artikel.EAN = m_Warenkorb(i).EAN And artikel.DatenbankHerkunft = m_Warenkorb(i).DatenbankHerkunft Then
                        m_Warenkorb(i).MengeBestellen += 1
                        Return True
                    ElseIf artikel.ISBN <> "" AndAlso artikel.ISBN = m_Warenkorb(i).ISBN And artikel.DatenbankHerkunft = m_Warenkorb(i).DatenbankHerkunft Then
                        m_Warenkorb(i).MengeBestellen += 1
                        Return True
                    ElseIf artikel.Equals(m_Warenkorb(i)) Then
                        m_Warenkorb(i).MengeBestellen += 1
                        Return True
                    End If
                Next
            End If
            artikel.MengeBestellen = MengeBestellen

            ' The dialog opens only when orders are active with the built-in order program, and
            ' either the fast order path is off or the article comes from the one origin named
            ' here, and no order data has been entered yet. Example: with the fast path on, only
            ' that origin still gets the dialog.
            If (ObjectHandler.Grunddaten.SettingsOrder.ActivateOrders And ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm = True) _
                AndAlso (ObjectHandler.Grunddaten.SettingsOrder.SchnellerBestellweg = False Or artikel.DatenbankHerkunft = SuchArt.DB_Buchfreund) AndAlso Not artikel.BestelldatenEingetragen Then
                ' A cancelled dialog leaves the Warenkorb unchanged.
                If Not showFormbestelldaten(artikel, False, 1) Then
                    Return False
                End If
            End If

            ' The clone is taken after the dialog, so any values the dialog set on the article are
            ' part of the stored position.
            Dim art_In_Warenkorb As clsBaseArtikel = artikel.Clone
            art_In_Warenkorb.LfdNrIntern = getLfdNrIntern()
            m_Warenkorb.Add(art_In_Warenkorb)
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Parks the current Warenkorb. After a Yes it is saved to the Warenkorb path with "_P_" and a
    ''' date string appended. Only a successful save clears the Warenkorb; a failed one leaves it as
    ''' it was and shows an error notice.
    ''' </summary>
    Public Shared Sub Einparken()
        Dim Liste_Warenkorb As List(Of clsBaseArtikel) = Warenkorb.ToList
        Dim pfad As String = ObjectHandler.Grunddaten.Allgemein.SpeicherpfadWarenkorb
        If objutil.showMessageYesNo("Soll der aktuelle Warenkorb eingeparkt werden?", "Einparken", "Warenkorb einparken", "Aktion abbrechen", MessageBoxStyle.Standard) = vbYes Then
            pfad += "_P_" & objutil.getDateStringForFilename(True, True, False)
            Dim xml = New clsXML
            If xml.WarenkorbSpeichernMitPfad(Liste_Warenkorb, pfad) Then
                ' ClearWarenkorb(False) empties every position, resets the result-list markers and
                ' moves the regular Warenkorb file to the paper bin, so only the parked copy
                ' remains.
                ClearWarenkorb(False)
                objutil.showPushInfo("Der Warenkorb wurde eingeparkt.", 3)
            Else
                objutil.showPushInfo("Beim einparken ist ein Fehler aufgetreten", 10)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Restores a parked Warenkorb file. It is refused while the Warenkorb still holds positions,
    ''' so parked and current positions are never merged.
    ''' </summary>
    Public Shared Sub Ausparken(Filename As String)
        If m_Warenkorb.Count > 0 Then
            objutil.showMessageOK("Aktuell kann der Warenkorb nicht ausgeparkt werden, da noch Artikel im Warenkorb enthalten sind. Bitte erst einparken", "Ausparken")
            Exit Sub
        End If

        Dim xml = New clsXML
        ' The loaded list replaces the Warenkorb. On success it is saved as the current Warenkorb,
        ' the view is refreshed and the parked file deleted, with delete errors ignored. A Nothing
        ' result is replaced by an empty list, so the add methods, which use the field directly,
        ' still have a list.
        m_Warenkorb = xml.WarenkorbLoad(Filename)
        If m_Warenkorb IsNot Nothing Then
            xml.WarenkorbSpeichern(False)
            ObjectHandler.MainForm.RefreshWarenkorb(True, -1)
            objutil.showPushInfo("Der Warenkorb wurde ausgeparkt", 3)
            Try
                Kill(Filename)
            Catch ex As Exception
            End Try
        Else
            m_Warenkorb = New List(Of clsBaseArtikel)
        End If

    End Sub
    ''' <summary>
    ''' Opens the modal order-data dialog for one article after clearing its message number and
    ''' text. Returns True when the dialog ends with weiter set. Otherwise it marks the article as
    ''' not in the Warenkorb and returns False; a Nothing article returns False without a dialog.
    ''' </summary>
    Public Shared Function showFormbestelldaten(ByRef artikel As clsBaseArtikel, editmode As Boolean, AnzahlPositionenBetroffen As Integer) As Boolean
        If Not artikel Is Nothing Then
            artikel.Meldenummer = ""
            artikel.MeldeText = ""
            If objutil Is Nothing Then objutil = New clsUtils
            Dim frmBestelldaten = New Bestelldaten(artikel, BestellPosEditMode.Standard, objutil, AnzahlPositionenBetroffen)
            objutil.setlocation(frmBestelldaten, ObjectHandler.MainForm)
            frmBestelldaten.ShowDialog()

            If Not frmBestelldaten.weiter Then
                artikel.inWarenkorb = False
                Return False
            End If
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Removes a Warenkorb position. It first finds the first entry in fertigeArtikel with the same
    ''' origin, ISBN and EAN, clears its inWarenkorb flag and sets its colour back to black. Errors
    ''' in that search are ignored; a Nothing article returns at once.
    ''' </summary>
    Public Shared Sub RemoveWarenkorbArtikel(artikel As clsBaseArtikel)
        If Not artikel Is Nothing Then ' alle Artikelliste künstliche Selektion auf false
            Try
                For index = 0 To fertigeArtikel.Count - 1
                    If fertigeArtikel(index).DatenbankHerkunft = artikel.DatenbankHerkunft AndAlso fertigeArtikel(index).ISBN = artikel.ISBN And fertigeArtikel(index).EAN = artikel.EAN Then

                        fertigeArtikel(index).inWarenkorb = False
                        objutil.UpdateWarenkorbColor(fertigeArtikel(index), Color.Black, Color.Empty)
                        Exit For
                    End If
                Next
            Catch ex As Exception

            End Try

        Else
            Exit Sub
        End If 'Wenn artikel nothing ist

        ' Removal compares with Equals, so the Warenkorb's own object, or one equal to it, has to
        ' be passed.
        m_Warenkorb.Remove(artikel)
    End Sub
    ''' <summary>
    ''' Export list, built with the same lazy getter and direct-append pattern as the result lists.
    ''' </summary>
    Private Shared m_ExportArtikelF7 As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)

    Public Shared Property ExportArtikelF7() As List(Of clsBaseArtikel)
        Get
            If m_ExportArtikelF7 Is Nothing Then
                m_ExportArtikelF7 = New List(Of clsBaseArtikel)
            End If
            Return m_ExportArtikelF7
        End Get
        Set(value As List(Of clsBaseArtikel))
            m_ExportArtikelF7 = value
        End Set
    End Property
    Public Shared Sub addExportArtikelF7(Artikel As clsBaseArtikel)
        m_ExportArtikelF7.Add(Artikel)
    End Sub


    ''' <summary>
    ''' Each list is cleared before its reference is set to Nothing, so any caller still holding the
    ''' old list object also sees it empty. The next property read then creates a fresh empty list
    ''' through the getter.
    ''' </summary>
    Public Shared Sub ClearAllArtikel()
        GefundeneArtikel.Clear()
        fertigeArtikel.Clear()


        GefundeneArtikel.Clear()
        fertigeArtikel.Clear()

        GefundeneArtikel_KNV.Clear()
        GefundeneArtikel_KNVBG.Clear()
        GefundeneArtikel_KOE.Clear()
        GefundeneArtikel_VLB.Clear()
        GefundeneArtikel_VLB_Schulbuch.Clear()
        GefundeneArtikel_Bratavan.Clear()
        GefundeneArtikel_Umbreit.Clear()
        GefundeneArtikel_Libras.Clear()
        GefundeneArtikel_AbeBooks.Clear()
        GefundeneArtikel_Amazon.Clear()
        GefundeneArtikel_Booklooker.Clear()
        GefundeneArtikel_Buchfreund.Clear()
        GefundeneArtikel_BelletraAngebote.Clear()
        GefundeneArtikel_BelletraLibras.Clear()


        GefundeneArtikel = Nothing
        fertigeArtikel = Nothing

        GefundeneArtikel_KNV = Nothing
        GefundeneArtikel_KNVBG = Nothing
        GefundeneArtikel_KOE = Nothing
        GefundeneArtikel_VLB = Nothing
        GefundeneArtikel_VLB_Schulbuch = Nothing
        GefundeneArtikel_Bratavan = Nothing
        GefundeneArtikel_Umbreit = Nothing
        GefundeneArtikel_Libras = Nothing
        GefundeneArtikel_AbeBooks = Nothing
        GefundeneArtikel_Amazon = Nothing
        GefundeneArtikel_Booklooker = Nothing
        GefundeneArtikel_Buchfreund = Nothing
        GefundeneArtikel_BelletraAngebote = Nothing
        GefundeneArtikel_BelletraLibras = Nothing
    End Sub

    ''' <summary>
    ''' Empties the Warenkorb, or with nichtmarkierteBehalten removes only the positions whose
    ''' WarenkorbMarkiert is set. First, every position, including those that will be kept, resets
    ''' the first matching entry in fertigeArtikel that is still flagged inWarenkorb.
    ''' </summary>
    Public Shared Sub ClearWarenkorb(Optional nichtmarkierteBehalten As Boolean = False)
        LogDB.LogEintrag(LOGMODUL.ORDER, "Warenkorb leeren Funktion wird ausgeführt.")
        Dim U As New clsUtils
        For i As Integer = 0 To Warenkorb.Count - 1
            For j = 0 To fertigeArtikel.Count - 1
                If fertigeArtikel(j).inWarenkorb = True AndAlso fertigeArtikel(j).DatenbankHerkunft = Warenkorb(i).DatenbankHerkunft AndAlso fertigeArtikel(j).ISBN = Warenkorb(i).ISBN And fertigeArtikel(j).EAN = Warenkorb(i).EAN Then
                    fertigeArtikel(j).inWarenkorb = False
                    U.UpdateWarenkorbColor(fertigeArtikel(j), Color.Black, Color.Empty)
                    Exit For
                End If
            Next

        Next
        If nichtmarkierteBehalten Then
            'Warenkorb alle markierten Positionen löschen
            Dim anz = Warenkorb.Count
            ' Each removal shifts later items down, so i is set to -1 and Next restarts the scan
            ' at 0. The For limit stays at the starting count; reads beyond the shrunken end fall
            ' into the empty Catch. Example: [A marked, B, C marked]: A goes, restart; B kept, C
            ' goes, restart; only B is left.
            For i As Integer = 0 To anz
                If anz = 0 Then Exit For
                Try
                    If Warenkorb(i).WarenkorbMarkiert Then
                        Warenkorb.RemoveAt(i)
                        i = -1
                        anz = Warenkorb.Count
                    End If
                Catch ex As Exception

                End Try

            Next
        Else
            Warenkorb.Clear()
        End If

        ' The saved Warenkorb file is copied with "_DELETED_" and a date string appended, the copy
        ' is sent to the paper bin and the original is deleted. Any failure is logged, and the
        ' in-memory clear still stands.
        If IO.File.Exists(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadWarenkorb) Then
            Try
                Dim pfad = ObjectHandler.Grunddaten.Allgemein.SpeicherpfadWarenkorb & "_DELETED_" & U.getDateStringForFilename(True, False, False)
                System.IO.File.Copy(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadWarenkorb, pfad)
                U.SendFileToPaperBin(pfad)
                Kill(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadWarenkorb)

            Catch ex As Exception
                LogDB.LogEintrag(LOGMODUL.ORDER, "ClearWarenkorb fehlgeschlagen - Grund: " & ex.Message)
            End Try
        End If

        ' The Warenkorb view is refreshed in every case so it matches the list after removal.
        ObjectHandler.MainForm.RefreshWarenkorb(True, -1)
        U = Nothing
    End Sub

    ''' <summary>
    ''' Deletes the active note list through clsNotizzettel, using the global or local mode from the
    ''' main form. It passes on the note-list combo box, the grid, withQuestion and the confirmation
    ''' text.
    ''' </summary>
    Public Shared Sub clearNotizzettel(Optional withQuestion As Boolean = True)
        Dim notizClass As New clsNotizzettel(ObjectHandler.MainForm.NotizzettelGlobalOderLokalAktiv)


        notizClass.deleteNotizzettel(ObjectHandler.MainForm.combo_Notizzettel, ObjectHandler.MainForm.grdNotizZettel, withQuestion, "Soll der Notizzettel wirklich gelöscht werden? Alle darin gespeicherten Artikel gehen verloren!")
        notizClass = Nothing

    End Sub
    ''' <summary>
    ''' Finds the first article in list order whose ISBN, or failing that whose EAN, equals the
    ''' given value once hyphens are removed from both; empty fields never match. Example:
    ''' "978-3-16-148410-0" matches a stored "9783161484100". When nothing matches or an exception
    ''' occurs, the result is a new empty article or Nothing, depending on NewArtikelIfNotFound.
    ''' </summary>
    Public Shared Function getArtikelViaISBN(ISBN As String, suchenIn As List(Of clsBaseArtikel), Optional NewArtikelIfNotFound As Boolean = True) As clsBaseArtikel
        Try
            For Each art As clsBaseArtikel In suchenIn
                If Not art Is Nothing Then
                    If Replace(art.ISBN, "-", "") = Replace(ISBN, "-", "") And art.ISBN <> "" Then
                        Return art
                    ElseIf Replace(art.EAN, "-", "") = Replace(ISBN, "-", "") And art.EAN <> "" Then
                        Return art
                    End If
                End If
            Next
            If NewArtikelIfNotFound Then
                Return New clsBaseArtikel
            Else
                Return Nothing
            End If

        Catch ex As Exception

            If NewArtikelIfNotFound Then
                Return New clsBaseArtikel
            Else
                Return Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Linear search returning the first article with the given internal number. There is no guard,
    ''' so lst must not be Nothing. When nothing is found, the result is a new empty article or
    ''' Nothing, depending on newIfNotFound.
    ''' </summary>
    Public Shared Function getArtikelViaInterneNummer(nummer As Long, lst As List(Of clsBaseArtikel), Optional newIfNotFound As Boolean = True) As clsBaseArtikel
        For i As Integer = 0 To lst.Count - 1
            If lst(i).LfdNrIntern = nummer Then
                Return lst(i)
            End If
        Next
        If newIfNotFound Then
            Return New clsBaseArtikel
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Counts Warenkorb items whose BestellenBei is either of the two supplier values checked.
    ''' Above 200, and more than five minutes after the previous warning, it shows a push message
    ''' and restarts the wait. Example: 210 such items with the last warning six minutes ago show
    ''' the message; 210 items four minutes later do not. The threshold lies below the 250 limit
    ''' given in the text.
    ''' </summary>
    Public Shared Sub checkWarenkorbZuGrossAndShowMesssage()

        If (ObjectHandler.Grunddaten.SettingsOrder.ActivateOrders And ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm = True) Then
            Dim lstKoenemann As List(Of clsBaseArtikel) = Warenkorb.Where(Function(n) n.BestellenBei = BestellenBeiBarsortiment.Könemann Or n.BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag).ToList
            If lstKoenemann.Count > 200 AndAlso DateDiff(DateInterval.Minute, lastMessageWarenkorbZuGross, Now) > 5 Then
                objutil.showPushInfo("ACHTUNG: Aktuell befinden sich " & lstKoenemann.Count.ToString & " Positionen im Warenkorb, die bei Könemann bestellt werden sollen." & vbCrLf & vbCrLf & "Bestellungen mit mehr als 250 Positionen können dort nicht verarbeitet werden!" & vbCrLf & vbCrLf & "Wir empfehlen aufgrund der Verarbeitungsstruktur bei Könemann die Positionen baldmöglichst in das Bestellmodul zu übertragen und abzuschicken.", 10)
                lastMessageWarenkorbZuGross = Now
            End If
        End If


    End Sub
End Class
