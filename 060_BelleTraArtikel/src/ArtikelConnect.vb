' Runs the article module's database searches and opens the article main form. A batch search
' fills a per-computer staging table through a stored procedure and then reads that table back. A
' tree search first normalizes ISBN/EAN search terms, and when it finds nothing for such a term it
' tries an online ISBN lookup once. The form-opening methods share one FormManager held in a
' shared field: the first call creates it, later calls reuse it, and its MessageLoopExit event
' clears it. Work on the form, such as showing an article or starting a new one, is run on the
' form's thread through FormManagerInvoke and the private delegates.
Imports BelleTra.Artikel.Allgemein.ArtikelConnect
Imports BelleTra.Artikel.Allgemein
Imports BelleTra.Artikel.Daten
Imports BelleTra.Artikel.ArtikelBaum
Imports BelleTra.Artikel.Allgemein.ArtikelConnect.ArtikelMain
Imports LiBraSBiblio.modString
Imports LiBraSBiblio.modArtikel
Imports lorreZo.Microsoft.Wiki.LiBraS
Imports Quatero.Basis.Globals
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports BelleTra.Basis.Menu
Imports BelleTra.Basis.Eingabe.Eingabe
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports BelleTra.Basis.ComInterop
Imports Quatero.Basis.Globals.Help

''' <summary>
''' Every member is Shared, so callers use the class without creating an instance.
''' </summary>
Public Class ArtikelConnect
    Inherits Allgemein.ArtikelConnect

    ''' <summary>
    ''' Backing field for BeimAnlegenNeueMainform, shared by every caller in the process.
    ''' </summary>
    Private Shared blnBeimAnlegenNeueMainform

    ''' <summary>
    ''' The one manager for the article main form; it stays Nothing until the first open and is
    ''' reset to Nothing when its message loop ends.
    ''' </summary>
    Private Shared WithEvents frmManagerArtikelMain As FormManager


    ''' <summary>
    ''' Read by OpenArtikelAnlegenMitMatchcode to decide which ArtikelMain factory supplies the form
    ''' for a new article.
    ''' </summary>
    Public Shared Property BeimAnlegenNeueMainform() As Boolean
        Get
            Return blnBeimAnlegenNeueMainform
        End Get
        Set(ByVal value As Boolean)
            blnBeimAnlegenNeueMainform = value
        End Set
    End Property

    Public Shared Function DatenSucheStapel(ByVal filter As ArtikelEingrFilter) As SqlConnectResult

        Dim SQLCommand As SqlClient.SqlCommand

        ' The same command object runs the stored procedure and then the read-back query, so the
        ' @RechnerId parameter added below serves both steps.
        SQLCommand = SqlConnector.CreateSqlCommand

        SQLCommand.CommandType = CommandType.StoredProcedure
        ' The procedure fills ArtikelAuswahlStapel with rows tagged with this computer's ID, so
        ' concurrent users on other machines do not see each other's results.
        SQLCommand.CommandText = "ArtikelGetStapel"

        SQLCommand.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
        SQLCommand.Parameters.AddWithValue("@MatchcodeVon", filter.MatchcodeVon)
        SQLCommand.Parameters.AddWithValue("@MatchcodeBis", filter.MatchcodeBis)

        SQLCommand.Parameters.AddWithValue("@BezeichnungVon", filter.BezeichnungVon)
        SQLCommand.Parameters.AddWithValue("@BezeichnungBis", filter.BezeichnungBis)

        SQLCommand.Parameters.AddWithValue("@VerlagVon", filter.VerlagVon)
        SQLCommand.Parameters.AddWithValue("@VerlagBis", filter.VerlagBis)

        SQLCommand.Parameters.AddWithValue("@ISBNVon", filter.ISBNVon)
        SQLCommand.Parameters.AddWithValue("@ISBNBis", filter.ISBNBis)

        ' Without an extended filter, only the flag is sent as False and the three SQL-field
        ' parameters are left out entirely.
        If Not filter.ErweitertFilter Is Nothing Then
            SQLCommand.Parameters.AddWithValue("@SQLFelder", filter.ErweitertFilter.GetSQLFelder)
            SQLCommand.Parameters.AddWithValue("@SQLFelderSelect", filter.ErweitertFilter.GetSQLFelderSelect)
            SQLCommand.Parameters.AddWithValue("@SQLSortierung", filter.ErweitertFilter.GetSQLSortierung)

            SQLCommand.Parameters.AddWithValue("@ErweitertFilterAktiv", True)
        Else
            SQLCommand.Parameters.AddWithValue("@ErweitertFilterAktiv", False)
        End If

        ' Allows up to 300 seconds for large result sets, and the read-back below keeps this
        ' timeout because it reuses the command.
        SQLCommand.CommandTimeout = 300

        SQLCommand.ExecuteNonQuery()


        ' Switching to a text command keeps all parameters already added, and only @RechnerId is
        ' referenced by the query that follows.
        SQLCommand.CommandType = CommandType.Text

        SQLCommand.CommandText = "SELECT ID,Auswahl,Markiert,Artikelident,EigeneArtikelNummer,ArtikelNummer,ISBN,Matchcode,Bezeichnung,
                      EK,VK,MWST,Bestand,VerpackEinh,EinheitText,Autor,Untertitel,Verlag,Auflage,Reihe,Einband,Bemerkung,
                      BandNr,ErschJahr,Gewicht,ISBN_Text,LastUpdate,Preisbindung,Verlag_Org,Artikel_deaktiv,UserDef1,
                      UserDef2,UserDef3,UserDef4,UserDef5,UserDef6,UserDef7,UserDef8,UserDef9,UserDef10,UserDef11,UserDef12 " & _
                     " FROM ArtikelAuswahlStapel WHERE RechnerID=@RechnerId "


        ' Returns the staging rows for this computer only, through SqlConnector.GetDataEdit.
        Return SqlConnector.GetDataEdit(SQLCommand)

    End Function

#Region "Artikelliste Baumansicht"

    Public Shared Function DatenSucheBaum(ByVal SuchBegriff As String, ByVal SuchFelderOption As ArtikelSuchFelderOption) As DataTable

        Dim SQLCommand As SqlCommand = SqlConnector.CreateSqlCommand
        Dim strWhichKey As LiBraSBiblio.WhichKeyType

        ' The term is classified on its digits with hyphens removed, and that result is kept only
        ' when it is an ISBN, ISBN13 or EAN; otherwise the raw term is classified again with its
        ' hyphens intact.
        Select Case WhichKey(SuchBegriff.Replace("-", ""), False)

            Case LiBraSBiblio.WhichKeyType.ISBN, LiBraSBiblio.WhichKeyType.ISBN13, LiBraSBiblio.WhichKeyType.ean
                strWhichKey = WhichKey(SuchBegriff.Replace("-", ""), False)
            Case Else
                strWhichKey = WhichKey(SuchBegriff, False)
        End Select
        Select Case strWhichKey

            ' A ten-digit ISBN is replaced by its EAN form only when the converted value itself
            ' classifies as an EAN, so, for example, a hyphenated ISBN-10 is searched as the
            ' matching 13-digit EAN.
            Case LiBraSBiblio.WhichKeyType.ISBN

                If WhichKey(ISBN_to_EAN(SuchBegriff), False) = LiBraSBiblio.WhichKeyType.ean Then
                    SuchBegriff = ISBN_to_EAN(SuchBegriff)
                End If

            ' ISBN13 and EAN terms are searched without hyphens so they match the stored digits.
            Case LiBraSBiblio.WhichKeyType.ISBN13, LiBraSBiblio.WhichKeyType.ean
                If SuchBegriff.Contains("-") Then
                    SuchBegriff = SuchBegriff.Replace("-", "")
                End If

        End Select

        ' The stored procedure takes three search terms, so the split result must contain at least
        ' three elements.
        Dim strSucheBegriffArr() As String = BelleTra.Adressen.Allgemein.AdrConnect.SplittSuchbegriff(SuchBegriff)

        If Not UtilString.IsStringLeer(strSucheBegriffArr(0)) AndAlso UtilString.Left(strSucheBegriffArr(0), 1) <> "@" Then
            ' A leading "%" is stripped from the first term only when that term is longer than two
            ' characters, e.g. "%Goethe" becomes "Goethe", while "%a" is left as it is.
            If strSucheBegriffArr(0).Length > 2 AndAlso UtilString.Left(strSucheBegriffArr(0), 1) = "%" Then
                strSucheBegriffArr(0) = UtilString.Right(strSucheBegriffArr(0), strSucheBegriffArr(0).Length - 1)
            End If
        End If
        ' Taken from the global setting and passed as @OhneAnzahlDerVorgaenge to control whether
        ' the procedure computes the per-article transaction counts.
        Dim blnBaum_OhneVorgangsSummen As Boolean = GlobalVar.Baum_OhneVorgangsSummen

        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "ArtikelSucheBaum"
        SQLCommand.Parameters.AddWithValue("@SuchBegriff", strSucheBegriffArr(0))
        SQLCommand.Parameters.AddWithValue("@SuchBegriff2", strSucheBegriffArr(1))
        SQLCommand.Parameters.AddWithValue("@SuchBegriff3", strSucheBegriffArr(2))
        SQLCommand.Parameters.AddWithValue("@SuchFelderOption", SuchFelderOption)
        SQLCommand.Parameters.AddWithValue("@OhneAnzahlDerVorgaenge", blnBaum_OhneVorgangsSummen)

        SQLCommand.CommandTimeout = 300


        ' Returns the raw rows, which DatenSucheBaumResultArtikelObjects maps into tree elements.
        Return SqlConnector.GetData(SQLCommand, False)

    End Function

    Public Shared Function DatenSucheBaumResultArtikelObjects(ByVal SuchBegriff As String, ByVal SuchFelderOption As ArtikelConnect.ArtikelSuchFelderOption) As ArtikelBaumCollection

        Dim col As New ArtikelBaumCollection

        Dim newEle As Artikel2Baum
        Dim data As DataTable = DatenSucheBaum(SuchBegriff, SuchFelderOption)

        If Not data Is Nothing Then
            ' Falls back to the online search only when the local search returned a table with no
            ' rows, and only for terms classified as ISBN, ISBN13 or EAN.
            If data.Rows.Count = 0 Then

                Select Case WhichKey(SuchBegriff, False)
                    Case LiBraSBiblio.WhichKeyType.ISBN, LiBraSBiblio.WhichKeyType.ISBN13, LiBraSBiblio.WhichKeyType.ean
                        ' When the online ISBN search reports success, the local search is run
                        ' once more, so the newly found article can appear in the result.
                        If GlobalVar.OnlineSuche.SEARCH_ISBN(SuchBegriff, False, False, False, False) Then
                            data = DatenSucheBaum(SuchBegriff, SuchFelderOption)
                        End If
                End Select
            End If
        End If


        ' A Nothing table or a table with no rows yields an empty collection rather than Nothing.
        If Not data Is Nothing Then
            If data.Rows.Count > 0 Then

                For Each drEle As DataRow In data.Rows
                    newEle = New Artikel2Baum

                    ' The Aktiv flags for reservations, orders, cash, invoices, subscriptions and
                    ' school books come from the row, with UtilBool.NZ supplying the value when a
                    ' column is null.
                    newEle.ReservierungAktiv = UtilBool.NZ(drEle("ReservierungAktiv"))
                    newEle.BestellungAktiv = UtilBool.NZ(drEle("BestellungAktiv"))
                    newEle.KasseAktiv = UtilBool.NZ(drEle("KasseAktiv"))
                    newEle.RechnungAktiv = UtilBool.NZ(drEle("RechnungAktiv"))
                    newEle.AbosAktiv = UtilBool.NZ(drEle("AbosAktiv"))
                    newEle.SchulbuchAktiv = UtilBool.NZ(drEle("SchulbuchAktiv"))

                    ' These tree nodes are enabled for every article regardless of the row's data.
                    newEle.SchlagworteAktiv = True
                    newEle.VerarbAktiv = True
                    newEle.SonstWaehrungAktiv = True
                    newEle.VerarbAktiv = True
                    newEle.BestellNrAktiv = True
                    newEle.EANAktiv = True


                    ' Counts are read as integers through UtilInt.NZ and stored as text, so a null
                    ' count shows as "0".
                    newEle.AnzahlReservierungen = CStr(UtilInt.NZ(drEle("AnzahlReservierungen")))
                    newEle.AnzahlBestellungen = CStr(UtilInt.NZ(drEle("AnzahlBestellungen")))
                    newEle.AnzahlKassenVorgänge = CStr(UtilInt.NZ(drEle("AnzahlKassenVorgänge")))
                    newEle.AnzahlRechnungen = CStr(UtilInt.NZ(drEle("AnzahlRechnungen")))
                    newEle.AnzahlAbos = CStr(UtilInt.NZ(drEle("AnzahlAbos")))
                    newEle.AnzahlSchulbuch = CStr(UtilInt.NZ(drEle("AnzahlSchulbuch")))

                    newEle.AnzahlBestellNr = UtilString.NZ(drEle("AnzahlBestellNr"))
                    newEle.AnzahlEAN = UtilString.NZ(drEle("AnzahlEAN"))
                    newEle.AnzahlSchlagwort = UtilString.NZ(drEle("AnzahlSchlagwort"))
                    newEle.Matchcode = UtilString.NZ(drEle("Matchcode"))
                    newEle.ISBN = UtilString.NZ(drEle("ISBN"))

                    ' ArtikelIdent is read through UtilInt.NZ and then widened to Long.
                    newEle.ArtikelIdent = CLng(UtilInt.NZ(drEle("ArtikelIdent")))
                    Try

                        col.Add(newEle)

                    Catch ex As ArgumentException
                        ' An ArgumentException whose upper-cased message contains the German
                        ' duplicate-key text is swallowed, so a repeated article row is skipped
                        ' instead of aborting the loop.
                        If Not ex.Message.ToUpper.Contains("GLEICHEN SCHLÜSSEL") Then
                            col.Add(newEle)
                        End If
                    End Try

                Next

            End If
        End If

        Return col

    End Function

#End Region
    ''' <summary>
    ''' Copies the article with ident nArtikelnummerCopy into a new article numbered
    ''' nArtikelNeu.Artikelnummer through the ArtikelKopieren stored procedure.
    ''' </summary>
    Public Shared Function ArtikelKopieren(ByVal nArtikelnummerCopy As Integer, ByVal nArtikelNeu As Artikel, ByVal nKopierAuswahl As ArtikelKopieAuswahlOption) As Boolean

        Dim SQLCommand As SqlClient.SqlCommand

        SQLCommand = SqlConnector.CreateSqlCommand

        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "ArtikelKopieren"

        SQLCommand.Parameters.AddWithValue("@ArtikelToCopy_Ident", nArtikelnummerCopy)
        SQLCommand.Parameters.AddWithValue("@ArtikelNummerNeu", nArtikelNeu.Artikelnummer)

        SQLCommand.ExecuteNonQuery()

        ' Returns True whenever ExecuteNonQuery does not throw, and any database error reaches the
        ' caller as an exception.
        Return True

    End Function


    Private Shared Sub OpenArtikelMainForm(frm As Form)
        ' The first call creates the FormManager with the form, and later calls hand the form to
        ' the existing manager to show.
        If frmManagerArtikelMain Is Nothing Then
            frmManagerArtikelMain = New FormManager(frm)
        Else
            frmManagerArtikelMain.ShowForm(frm)
        End If
    End Sub

    ''' <summary>
    ''' Clearing the field here makes the next open create a fresh FormManager.
    ''' </summary>
    Private Shared Sub frmManagerArtikelMain_MessageLoopExit() Handles frmManagerArtikelMain.MessageLoopExit
        frmManagerArtikelMain = Nothing
    End Sub

    Public Shared Sub OpenArtikel()
        OpenArtikelMainForm(ArtikelMain.CreateArtikelMain)

    End Sub

    Public Shared Sub OpenArtikelWithDestBestVorgang(ByVal Vorgangnr As Long)
        OpenArtikelMainForm(ArtikelMain.CreateArtikelMainWithDestBestVorgang(Vorgangnr))


    End Sub

    Public Shared Sub OpenArtikelAnlegenMitMatchcode(ByVal Matchcode As String, ArtikelAngelegtCallback As BelleTra.Artikel.Allgemein.DelArtikelAngelegt)
        Dim frmArtikelMain As ArtikelMain

        ' The flag chooses between a fresh "new article" form and the regular main form.
        If BeimAnlegenNeueMainform = True Then
            frmArtikelMain = ArtikelMain.CreateArtikelNeuÖffnen
        Else
            frmArtikelMain = ArtikelMain.CreateArtikelMain
        End If

        ' A form that is already visible is closed and replaced, and the replacement always comes
        ' from CreateArtikelMain, whatever the flag says.
        If frmArtikelMain.Visible = True Then
            ' Cross-thread checking is turned off only around Close, so closing from a thread
            ' other than the form's own raises no cross-thread exception, and it is turned back on
            ' immediately.
            Control.CheckForIllegalCrossThreadCalls = False
            frmArtikelMain.Close()
            Control.CheckForIllegalCrossThreadCalls = True

            frmArtikelMain = ArtikelMain.CreateArtikelMain
        End If
        OpenArtikelMainForm(frmArtikelMain)

        If Not Matchcode Is Nothing AndAlso Matchcode <> "" Then
            ' Only the first character is upper-cased, so "goethe" becomes "Goethe" while the rest
            ' is kept as typed.
            If Asc(Matchcode.Substring(0, 1)) <> Asc(UCase(Matchcode.Substring(0, 1))) Then
                Matchcode = UCase(Matchcode.Substring(0, 1)) + Matchcode.Substring(1, Matchcode.Length - 1)
            End If
        End If

        Dim FormController As New FormManagerInvoke(frmArtikelMain)
        ' Article creation runs on the form's thread, where ArtikelAnlegen_MessageLoop fills the
        ' header fields.
        FormController.RunInFormThread(New DelArtikelAnlegen(AddressOf ArtikelAnlegen_MessageLoop), Matchcode, frmArtikelMain, ArtikelAngelegtCallback)

    End Sub

    Public Shared Sub OpenArtikelAnlegen(ArtikelAngelegtCallback As BelleTra.Artikel.Allgemein.DelArtikelAngelegt)
        Dim frmArtikelMain As ArtikelMain = ArtikelMain.CreateArtikelMain
        If frmArtikelMain.Visible = True Then
            Control.CheckForIllegalCrossThreadCalls = False
            frmArtikelMain.Close()
            Control.CheckForIllegalCrossThreadCalls = True

            frmArtikelMain = ArtikelMain.CreateArtikelMain
        End If
        OpenArtikelMainForm(frmArtikelMain)
        Dim FormController As New FormManagerInvoke(frmArtikelMain)
        ' An empty matchcode means the header fields are left blank.
        FormController.RunInFormThread(New DelArtikelAnlegen(AddressOf ArtikelAnlegen_MessageLoop), "", frmArtikelMain, ArtikelAngelegtCallback)

    End Sub

    Private Shared Sub ArtikelAnlegen_MessageLoop(Matchcode As String, frmArtikelMain As ArtikelMain, ArtikelAngelegtCallback As BelleTra.Artikel.Allgemein.DelArtikelAngelegt)

        Dim z As Integer = 0

        ' Gives the form up to ten DoEvents passes to become ready, then calls AnlegenClick
        ' whether or not it became ready.
        Do While frmArtikelMain.AnlegenJetztMöglich = False And z < 10
            Application.DoEvents()
            z = z + 1
        Loop

        frmArtikelMain.AnlegenClick(ArtikelAngelegtCallback)

        Try
            ' A 13-character numeric matchcode is treated as an ISBN/EAN, so it goes into the ISBN
            ' box and triggers the ISBN handling; any other value goes into the matchcode box.
            If Matchcode.Length = 13 AndAlso IsNumeric(Matchcode) Then
                CType(frmArtikelMain.SubFormHolderKopf.SubForm, ArtikelDetailsKopf).txtISBN.Text = Matchcode
                CType(frmArtikelMain.SubFormHolderKopf.SubForm, ArtikelDetailsKopf).ISBNChangedTrigger()
            Else
                CType(frmArtikelMain.SubFormHolderKopf.SubForm, ArtikelDetailsKopf).txtMatchcode.Text = Matchcode
            End If

            CType(frmArtikelMain.SubFormHolderKopf.SubForm, ArtikelDetailsKopf).txtMatchcode.Focus()
            ' Puts the caret after the last character so typing continues the matchcode.
            CType(frmArtikelMain.SubFormHolderKopf.SubForm, ArtikelDetailsKopf).txtMatchcode.SelectionStart = CType(frmArtikelMain.SubFormHolderKopf.SubForm, ArtikelDetailsKopf).txtMatchcode.Text.Length
        Catch ex As Exception

        End Try

    End Sub

    Public Shared Sub ShowArtikel(ByVal ArtikelIdent As Long, Optional ByVal LoadInBackGround As Boolean = False, Optional ByVal DestBestVorgangNr As Long = 0)

        Dim frmArtikelMain As ArtikelMain = ArtikelMain.CreateArtikelMain

        Dim FormController As New FormManagerInvoke(frmArtikelMain)

        ' In background mode the form is not shown, but the article is still loaded into it below.
        If LoadInBackGround = False Then
            ' Before the form has a window handle there is no form thread to invoke on, so the
            ' form is opened directly; after that, opening is marshalled onto the form's thread.
            If Not frmArtikelMain.IsHandleCreated Then
                OpenArtikelMainForm(frmArtikelMain)
            Else
                FormController.RunInFormThread(New Artikel_ShowFormDelegate(AddressOf OpenArtikelMainForm), frmArtikelMain)
            End If
        End If
        ' Lets pending messages run so the form can finish opening before the article is loaded
        ' into it.
        System.Windows.Forms.Application.DoEvents()

        FormController.RunInFormThread(New Artikel_ShowArtikelDelegate(AddressOf ShowArtikelOnArtikel_MessageLoop), frmArtikelMain, ArtikelIdent, DestBestVorgangNr)

    End Sub

    Public Shared Function isLoadedArtikelMain() As Boolean
        Return ArtikelMain.isLoaded
    End Function

    ''' <summary>
    ''' Runs on the form's thread, and it loads the article before setting the destination order
    ''' number.
    ''' </summary>
    Private Shared Sub ShowArtikelOnArtikel_MessageLoop(frmArtikelMain As ArtikelMain, ArtikelNummer As Long, DestBestVorgangNr As String)
        Logging.Info(Logging.LibrasModul.ArtikelStamm, "Call ShowArtikelOnArtikel_MessageLoop")
        frmArtikelMain.ShowArtikel(New Artikel(ArtikelNummer))
        SetBestVorgangNr(frmArtikelMain, DestBestVorgangNr)

    End Sub

    Private Shared Sub SetBestVorgangNr(frmArtikelMain As ArtikelMain, VorgangNr As Long)
        ' A DestBestVorgangNr of 0, the default in ShowArtikel, is passed through unchanged.
        frmArtikelMain.DestBestVorgangNr = VorgangNr
    End Sub

    Public Shared Sub ShowArtikelModal(ByVal artikelident As Long)
        ' The modal form bypasses the shared FormManager and blocks the calling thread until it is
        ' closed.
        Dim frm As ArtikelMain = ArtikelMain.CreateArtikelMain

        ' The article is loaded before ShowDialog, because ShowDialog does not return until the
        ' dialog closes.
        frm.ShowArtikelDialog(New Artikel(artikelident))
        frm.ShowDialog()

    End Sub

    Public Shared Sub ShowArtikelDetail(ByVal nArtikel As Artikel, ByVal nArtikelCollectionOpt As ArtikelDetail, Optional ByVal Params() As Object = Nothing)

        Dim frmArtikelMain As ArtikelMain = ArtikelMain.CreateArtikelMain

        ' The form is opened through the shared manager first, and the detail view is then loaded
        ' on the form's thread with the caller's options and parameters.
        OpenArtikelMainForm(frmArtikelMain)
        Dim FormController As New FormManagerInvoke(frmArtikelMain)

        FormController.RunInFormThread(New Artikel_ShowArtikelDetailDelegate(AddressOf ShowArtikelDetailOnArtikel_MessageLoop), frmArtikelMain, nArtikel, nArtikelCollectionOpt, Params)

    End Sub

    Private Shared Sub ShowArtikelDetailOnArtikel_MessageLoop(frmArtikelMain As ArtikelMain, nArtikel As Artikel, nArtikelCollectionOpt As ArtikelDetail, Params() As Object)
        frmArtikelMain.ShowArtikel(nArtikel, nArtikelCollectionOpt, Params)
    End Sub

    ''' <summary>Brings the running Access front end to the front; errors are ignored.</summary>
    Public Shared Sub ActivateAccess()
        If isAccessAktiv() Then
            Try
                ' Runs the procedure named "ActivateAccess" inside the Access application, and
                ' only when isAccessAktiv reports that Access is active.
                Quatero.Basis.App.AccessApplication.Run("ActivateAccess")
            Catch ex As Exception
            End Try
        End If
    End Sub

#Region "Delegates"
    ''' <summary>
    ''' Each delegate's parameters must match, in order, the method it wraps and the arguments
    ''' passed to RunInFormThread.
    ''' </summary>
    Private Delegate Sub Artikel_ShowFormDelegate(frmArtikelMain As ArtikelMain)
    Private Delegate Sub Artikel_ShowArtikelDelegate(frmArtikelMain As ArtikelMain, ArtikelNummer As Long, DestBestVorgangNr As Long)
    Private Delegate Sub Artikel_ShowArtikelDetailDelegate(frmArtikelMain As ArtikelMain, nArtikel As Artikel, nArtikelCollectionOpt As ArtikelDetail, Params() As Object)
    Private Delegate Sub Artikel_SetBestVorgangNrDelegate(frmArtikelMain As ArtikelMain, VorgangNr As Long)

    ''' <summary>
    ''' Carries the matchcode, the target form and the caller's callback into
    ''' ArtikelAnlegen_MessageLoop on the form's thread.
    ''' </summary>
    Private Delegate Sub DelArtikelAnlegen(Matchcode As String, frmArtikelMain As ArtikelMain, ArtikelAngelegtCallback As BelleTra.Artikel.Allgemein.DelArtikelAngelegt)
#End Region

    ''' <summary>
    ''' Explicit values fix InteresseLöschen at 0 and InteresseHinzufügen at 1 when the option is
    ''' used as an Integer.
    ''' </summary>
    Public Enum InteresseSetzenOption As Integer
        InteresseLöschen = 0
        InteresseHinzufügen = 1
    End Enum
End Class
