' Represents one article record and adds actions to its base class: stepping to the next or
' previous article, copying an article, handling its document folder and label print queue, and
' starting label printing and supplier requests. Most methods only need ArtikelIdent. Navigation
' reads Matchcode, BandNr or Bezeichnung on demand through Nachlesen when they are empty. Printing
' and supplier requests go either through AccessApplication.Run, when isAccessAktiv is true, or
' through an EvrovanWpfAccessAufruf form with the same routine name. Copying needs a loaded source
' article and must assign a new number before the shared copy routine runs.
Imports System.Data.OleDb
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.App
Imports Quatero.Controls
Imports Quatero.Basis.Vorgaben

Imports BelleTra.Artikel.Allgemein.ArtikelConnect
Imports System.IO
Imports Microsoft
Imports Belletra.Bestellbuch.Access
Imports BelleTra.Bestellbuch
Imports BelleTra.Kasse
Imports BelleTra.Kunden
Imports Quatero.Basis.WPF

''' <summary>
''' Das Artikel Objekt zum Anlegen , Bearbeiten und nachlesen aus der DB
''' </summary>
''' <remarks></remarks>
Public Class Artikel
    Inherits BelleTra.Artikel.Allgemein.ArtikelBase
    ''' <summary>
    ''' The explicit values 1 to 4 are what SofortAnfrageAufrufen passes on as the supplier
    ''' argument, so renumbering a member changes which request the called routine starts.
    ''' </summary>
    Public Enum SofortAbfrageBei
        KOE = 1
        Bratavan = 2
        Umbreit = 3
        KNV = 4
    End Enum

    Public Enum NummerÄndernOption
        ArtikelNummerÄndern = 0
        ArtikelZusammenführen = 1
    End Enum

#Region "Props"

    ''' <summary>
    ''' Each Anzahl property below is a plain String with a Protected backing field; the value is
    ''' stored and returned exactly as set, with no parsing or validation.
    ''' </summary>
    Protected m_AnzahlReservierungen As String
    Public Property AnzahlReservierungen() As String
        Get
            Return m_AnzahlReservierungen
        End Get
        Set(ByVal Value As String)
            m_AnzahlReservierungen = Value
        End Set
    End Property
    Protected m_AnzahlBestellungen As String
    Public Property AnzahlBestellungen() As String
        Get
            Return m_AnzahlBestellungen
        End Get
        Set(ByVal Value As String)
            m_AnzahlBestellungen = Value
        End Set
    End Property
    Protected m_AnzahlKassenVorgänge As String
    Public Property AnzahlKassenVorgänge() As String
        Get
            Return m_AnzahlKassenVorgänge
        End Get
        Set(ByVal Value As String)
            m_AnzahlKassenVorgänge = Value
        End Set
    End Property
    Protected m_AnzahlRechnungen As String
    Public Property AnzahlRechnungen() As String
        Get
            Return m_AnzahlRechnungen
        End Get
        Set(ByVal Value As String)
            m_AnzahlRechnungen = Value
        End Set
    End Property
    Protected m_AnzahlAbos As String
    Public Property AnzahlAbos() As String
        Get
            Return m_AnzahlAbos
        End Get
        Set(ByVal Value As String)
            m_AnzahlAbos = Value
        End Set
    End Property
    Protected m_AnzahlSchulbuch As String
    Public Property AnzahlSchulbuch() As String
        Get
            Return m_AnzahlSchulbuch
        End Get
        Set(ByVal Value As String)
            m_AnzahlSchulbuch = Value
        End Set
    End Property
    Protected m_AnzahlBestellNr As String
    Public Property AnzahlBestellNr() As String
        Get
            Return m_AnzahlBestellNr
        End Get
        Set(ByVal Value As String)
            m_AnzahlBestellNr = Value
        End Set
    End Property
    Protected m_AnzahlEAN As String
    Public Property AnzahlEAN() As String
        Get
            Return m_AnzahlEAN
        End Get
        Set(ByVal Value As String)
            m_AnzahlEAN = Value
        End Set
    End Property
    Protected m_AnzahlSchlagwort As String
    Public Property AnzahlSchlagwort() As String
        Get
            Return m_AnzahlSchlagwort
        End Get
        Set(ByVal Value As String)
            m_AnzahlSchlagwort = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Konstruktor
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()

    End Sub
    ''' <summary>
    ''' Only the ident is set here; all other fields stay unloaded until Nachlesen is called, which
    ''' the navigation and copy methods do when they need them.
    ''' </summary>
    Sub New(ByVal ArtikelIdent As Long)
        m_ArtikelIdent = ArtikelIdent
    End Sub

#Region "Navigation im Artikel"
    ''' <summary>
    ''' next Artikel aufrufen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetNextArtikel() As Artikel
        Dim nArtikel As New Artikel
        ' The sort setting decides which ordering is walked: 0 by ident, 1 by Matchcode plus
        ' Bandnr, 2 by Bezeichnung; 1 is passed as the fallback value, and any other value matches
        ' no case.
        Select Case VorgabeInt.GetVorgabewert("ArtikelSucheBaumSort", 1)
            Case 0
                ' nach Artikelnummer 
                nArtikel.ArtikelIdent = UtilInt.NZ(SqlConnector.GetOneValue("SELECT Min(Artikelident) As Artikelident FROM Artikel WHERE ArtikelIdent > " & ArtikelIdent))
            Case 1
                ' The comparison key depends on Matchcode, so it is loaded first if the object was
                ' built from an ident alone.
                If UtilString.IsStringLeer(Matchcode) Then Nachlesen()
                ' The key is the concatenation Matchcode plus Bandnr, with NULL columns treated as
                ' empty, e.g. Matchcode "Abc" and BandNr "2" give 'Abc2', and the first row in
                ' ascending key order above that wins.
                nArtikel.ArtikelIdent = UtilInt.NZ(SqlConnector.GetOneValue("SELECT TOP 1 Artikelident FROM Artikel WHERE (isnull(Matchcode,'') + isnull(Bandnr,'')) > '" & Replace(Matchcode, "'", "") & Replace(UtilString.NZ(BandNr), "'", "''") & "' ORDER BY (isnull(Matchcode,'') + isnull(Bandnr,'')) ASC"))
            Case 2
                If UtilString.IsStringLeer(Bezeichnung) Then Nachlesen()
                nArtikel.ArtikelIdent = UtilInt.NZ(SqlConnector.GetOneValue("SELECT TOP 1 Artikelident FROM Artikel WHERE Bezeichnung > '" & Replace(Bezeichnung, "'", "''") & "' ORDER BY Bezeichnung ASC "))
        End Select
        ' No following row (the end of the ordering, or an unmatched setting) wraps around to the
        ' lowest ident, so navigation cycles instead of stopping.
        If nArtikel.ArtikelIdent <= 0 Then  '' Übergang
            nArtikel.ArtikelIdent = UtilInt.NZ(SqlConnector.GetOneValue("Select TOP 1 ArtikelIdent FROM Artikel ORDER BY Artikelident ASC"))
        End If

        Return nArtikel
    End Function
    ''' <summary>
    ''' previous Artikel
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetPreviousArtikel() As Artikel
        Dim nArtikel As New Artikel
        ' Mirror of GetNextArtikel: the same three orderings, searched with a lower-than
        ' comparison and the opposite sort direction.
        Select Case VorgabeInt.GetVorgabewert("ArtikelSucheBaumSort", 1)
            Case 0
                ' nach Artikelnummer 
                nArtikel.ArtikelIdent = UtilInt.NZ(SqlConnector.GetOneValue("SELECT Max(Artikelident) As Artikelident FROM Artikel WHERE ArtikelIdent < " & ArtikelIdent))
            Case 1
                If UtilString.IsStringLeer(Matchcode) Then Nachlesen()
                nArtikel.ArtikelIdent = UtilInt.NZ(SqlConnector.GetOneValue("SELECT Top 1 Artikelident FROM Artikel WHERE (isnull(Matchcode,'') + isnull(Bandnr,'')) < '" & Replace(Matchcode, "'", "") & Replace(UtilString.NZ(BandNr), "'", "''") & "' ORDER BY (isnull(Matchcode,'') + isnull(Bandnr,'')) DESC"))
            Case 2
                If UtilString.IsStringLeer(Bezeichnung) Then Nachlesen()
                nArtikel.ArtikelIdent = UtilInt.NZ(SqlConnector.GetOneValue("SELECT TOP 1 Artikelident FROM Artikel WHERE Bezeichnung < '" & Replace(Bezeichnung, "'", " ") & "' ORDER BY Bezeichnung DESC "))
        End Select
        ' Running off the start wraps around to the highest ident.
        If nArtikel.ArtikelIdent <= 0 Then  ' Übergang 
            nArtikel.ArtikelIdent = UtilInt.NZ(SqlConnector.GetOneValue("Select TOP 1 Artikelident FROM Artikel ORDER BY Artikelident DESC"))
        End If

        Return nArtikel
    End Function

#End Region

#Region "Aktionen"


    ''' <summary>
    ''' Summenfunktion für Grid
    ''' </summary>
    ''' <param name="grd"></param>
    ''' <param name="Feld"></param>
    ''' <param name="FeldMenge"></param>
    ''' <param name="FeldMenge2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GridSelektierteZeilenSummieren(ByVal grd As EvrovanDataGridView, ByVal Feld As String, Optional ByVal FeldMenge As String = "", Optional ByVal FeldMenge2 As String = "") As String
        Try
            ' The return value is set first so that an early exit still returns something.
            GridSelektierteZeilenSummieren = 0
            Dim nSumme As Double = 0
            For Each RowAct As DataGridViewRow In grd.SelectedRows
                ' With no quantity column, the Feld values of all selected rows are simply added
                ' up.
                If UtilString.IsStringLeer(FeldMenge) Then
                    nSumme += UtilDouble.NZ(RowAct.Cells(Feld).Value, 0)
                Else
                    ' Feld is multiplied by FeldMenge when that cell has a value; otherwise
                    ' FeldMenge2 is used if it is named and filled; a row with neither adds
                    ' nothing. Example: row A Feld 10 and FeldMenge 2, row B Feld 5 with FeldMenge
                    ' empty and FeldMenge2 3 give 20 + 15 = 35.
                    If Not UtilDouble.NumLeer(RowAct.Cells(FeldMenge).Value) Then
                        nSumme += UtilDouble.NZ(RowAct.Cells(Feld).Value) * UtilDouble.NZ(RowAct.Cells(FeldMenge).Value, 0)
                    ElseIf Not UtilString.IsStringLeer(FeldMenge2) AndAlso Not UtilDouble.NumLeer(RowAct.Cells(FeldMenge2).Value) Then
                        nSumme += UtilDouble.NZ(RowAct.Cells(Feld).Value) * UtilDouble.NZ(RowAct.Cells(FeldMenge2).Value, 0)
                    End If
                End If

            Next
            ' The sum is returned as a currency string with two decimals in the current culture,
            ' not as a number.
            GridSelektierteZeilenSummieren = FormatCurrency(nSumme, 2)
        Catch ex As Exception
            ' Any error, such as a column name missing from the grid, yields a formatted zero
            ' instead of an exception.
            GridSelektierteZeilenSummieren = FormatCurrency(0, 2)
        End Try
    End Function
    ''' <summary>
    ''' Bereitstellung des Ordners für die Dokumente des Sortiments
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetDokumentenPfad() As String
        ' Each article gets its own folder under the data path, e.g. ident 42 gives DatenPfad +
        ' "Dokumente\Sortiment\42\", always with a trailing backslash.
        Dim DokPfad As String = ProgPfad.DatenPfad + "Dokumente\Sortiment\" & ArtikelIdent & "\"
        ' Calling this creates the folder if it is missing, so even a read of the path has that
        ' side effect.
        If Directory.Exists(DokPfad) Then Return DokPfad Else Directory.CreateDirectory(DokPfad) : Return DokPfad
    End Function
    ''' <summary>
    ''' Dokumentenpfad neu anlegen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CreateDokumentenPfad()
        ' GetDokumentenPfad has already created the folder, and CreateDirectory does nothing for
        ' an existing directory.
        Directory.CreateDirectory(GetDokumentenPfad)
    End Sub

    ''' <summary>
    ''' Kopieren eines artikels
    ''' </summary>
    ''' <param name="nDetailsKopierenMeldung"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Kopieren(Optional ByVal nDetailsKopierenMeldung As Boolean = False) As Boolean
        ' Alter Artikel
        Dim ArtikelToCopy As New Artikel(ArtikelIdent)
        ' The source is read into a separate instance because this object is given a new number
        ' before the copy routine runs.
        ArtikelToCopy.Nachlesen(False)

        ' Optionen feststellen
        Dim AuswahlOption As ArtikelKopieAuswahlOption
        If nDetailsKopierenMeldung Then
            Dim ArtikelKopieAuswahl As New ArtikelKopieAuswahl
            ' Cancelling the dialog leaves the function by Exit Function, so it returns False, the
            ' Boolean default.
            If ArtikelKopieAuswahl.ShowDialog = DialogResult.Cancel Then Exit Function
            AuswahlOption = ArtikelKopieAuswahl.AuswahlOption
        Else
            AuswahlOption = New ArtikelKopieAuswahlOption
            ' Without the dialog, the locally stored default options decide which details are
            ' copied.
            AuswahlOption.LoadLocalDefaultOptionen()
        End If

        ' neue Nummer vergeben
        If Not SetNeueNummer() Then
            MsgBox("Fehlerhafte Gruppe. Kopieren wird beendet.", MsgBoxStyle.Critical)
            Return False

        End If

        ' Business Welt
        ArtikelConnect.ArtikelKopieren(ArtikelToCopy.ArtikelIdent, Me, AuswahlOption)

        ' Artikeleigenschaften separat kopieren
        If AuswahlOption.CopyArtikelImportBlockierungen And Artikelnummer <> "" Then
            SqlConnector.RunSql("UPDATE Artikel SET Artikel_blockieren=" & CInt(ArtikelToCopy.Artikel_Blockieren) & " WHERE Artikelnummer='" & Replace(Artikelnummer, "'", "''") & "'")
            SqlConnector.RunSql("UPDATE Artikel SET VK_blockieren=" & CInt(ArtikelToCopy.VK_blockieren) & " WHERE Artikelnummer='" & Replace(Artikelnummer, "'", "''") & "'")
            SqlConnector.RunSql("UPDATE Artikel SET Matchcode_Blockieren=" & CInt(ArtikelToCopy.Matchcode_Blockieren) & " WHERE Artikelnummer='" & Replace(Artikelnummer, "'", "''") & "'")
            SqlConnector.RunSql("UPDATE Artikel SET BundleBlockieren=" & CInt(ArtikelToCopy.Bundle_Blockieren) & " WHERE Artikelnummer='" & Replace(Artikelnummer, "'", "''") & "'")
            SqlConnector.RunSql("UPDATE Artikel SET Warengruppe_Blockieren=" & CInt(ArtikelToCopy.Warengruppe_Blockieren) & " WHERE Artikelnummer='" & Replace(Artikelnummer, "'", "''") & "'")
            SqlConnector.RunSql("UPDATE Artikel SET Verlag_Blockieren=" & CInt(ArtikelToCopy.Verlag_Blockieren) & " WHERE Artikelnummer='" & Replace(Artikelnummer, "'", "''") & "'")
        End If

        Return True
    End Function
    ''' <summary>
    ''' Kopieren der Dokumente 
    ''' </summary>
    ''' <param name="nArtikelToCopy"></param>
    ''' <param name="nArtikelNeu"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function KopierenDokumente(ByVal nArtikelToCopy As Artikel, ByVal nArtikelNeu As Artikel) As Boolean
        Try
            Dim DokPfadNeu As String = nArtikelNeu.GetDokumentenPfad
            Dim DokPfadAlt As String = nArtikelToCopy.GetDokumentenPfad

            ' Because GetDokumentenPfad creates both folders, the existence check always passes
            ' here; the real condition is that the source folder has at least one entry.
            If Directory.Exists(DokPfadAlt) AndAlso Directory.GetFileSystemEntries(DokPfadAlt).Length > 0 Then
                ' The target folder is deleted with its contents first, so the copy leaves only
                ' the source's documents, not a merge.
                If Directory.Exists(DokPfadNeu) Then Directory.Delete(DokPfadNeu, True)
                Belletra.Basis.UtilDienst.CopyAll(DokPfadAlt, DokPfadNeu)
            End If

            Return True
        Catch ex As Exception
            ' Errors are shown to the user and reported through the False result rather than
            ' thrown.
            EvrovanErrorBox.Show("Artikel", "KopierenDokumente", ex.Message)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Druckstapel
    ''' </summary>
    ''' <param name="mitMeldung">Hinweis nach Übernahme anzeigen</param>
    ''' <remarks></remarks>
    Public Sub AddToDruckStapel(Optional ByVal mitMeldung As Boolean = True)
        ' A row is only queued for a positive ident; each call inserts another row, with no
        ' duplicate check before the insert.
        If ArtikelIdent > 0 Then
            SqlConnector.RunSql("INSERT INTO Artikel_DruckStapel(Artikelident) Values(" & ArtikelIdent & ")")
            If mitMeldung Then Belletra.Basis.clsPushNotification.showPushInfo("Artikel wurde in den Druckstapel übernommen", 5)
        End If

    End Sub
    ''' <summary>
    ''' Etikett sofort drucken (mit Dialog)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EtikettDruckenSofort()
        ' isAccessAktiv chooses the route; both routes call the same routine name with the article
        ' ident.
        If isAccessAktiv() Then
            ArtikelConnect.ActivateAccess()
            ' Any exception from the call is caught and dropped, so a failed print shows no
            ' message here.
            Try
                Quatero.Basis.App.AccessApplication.Run("ArtikelEtikettDirektDrucken", ArtikelIdent)
            Catch ex As Exception

            End Try
        Else
            Dim frm As New EvrovanWpfAccessAufruf
            ' The routine name and ident come first, and the remaining argument positions are
            ' filled with the same repeated string.
            frm.RunFunctionWithArgs("ArtikelEtikettDirektDrucken", ArtikelIdent, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
        End If
    End Sub

    ''' <summary>
    ''' Etikettendruck Druckstapel 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EtikettenDruckenDruckstapel()
        Dim EtikettenPrint As New ArtikelEtikettDruck(ArtikelEtikettDruck.EtikettDruckModus.EtikettÜberDruckstapel, ArtikelIdent)
        ' The dialog is modal, so the question below only appears after the print dialog has
        ' closed.
        EtikettenPrint.ShowDialog()

        ' Frage Löschung Druckstapel 
        If EvrovanMsgBox.Show("Soll der Druckstapel gelöscht werden", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Druckstapel löschen", "Druckstapel nicht löschen", "Druckstapel löschen") = EvrovanMsgBoxResult.EvrovanYes Then
            ' löschen
            SqlConnector.RunSql("DELETE FROM Artikel_DruckStapel")
        End If
    End Sub
    ''' <summary>
    ''' Etikettendruck Artikel öffnen 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EtikettDrucken()
        Dim EtikettenPrint As New ArtikelEtikettDruck(ArtikelEtikettDruck.EtikettDruckModus.Etikett, ArtikelIdent)
        EtikettenPrint.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sofortanfrage bei KOE für einen Artikel
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SofortAbfrageKOE()
        ' The four supplier methods differ only in the enum value they pass on.
        SofortAnfrageAufrufen(SofortAbfrageBei.KOE)
    End Sub
    Public Sub SofortAbfrageBratavan()
        SofortAnfrageAufrufen(SofortAbfrageBei.Bratavan)
    End Sub
    Public Sub SofortAbfrageUmbreit()
        SofortAnfrageAufrufen(SofortAbfrageBei.Umbreit)
    End Sub
    Public Sub SofortAbfrageKNV()
        SofortAnfrageAufrufen(SofortAbfrageBei.KNV)
    End Sub
    Public Sub SofortAnfrageAufrufen(ByVal Lieferant As SofortAbfrageBei)
        ' Same two routes as EtikettDruckenSofort; the enum value goes over as its number,
        ' followed by the ident.
        If isAccessAktiv() Then
            ArtikelConnect.ActivateAccess()
            Try
                Quatero.Basis.App.AccessApplication.Run("COM_SofortanfrageAufrufen", Lieferant, ArtikelIdent)
            Catch ex As Exception

            End Try
        Else
            Dim frm As New EvrovanWpfAccessAufruf
            frm.RunFunctionWithArgs("COM_SofortanfrageAufrufen", Lieferant, ArtikelIdent, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Kopf Artikel eines Bundles
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function checkIsBundleArtikel() As Boolean
        ' An article counts as a bundle head when Artikel_Bundle has at least one row with its
        ' ident as KopfArtikelident.
        Dim c As Long = SqlConnector.DCount("KopfArtikelident", "Artikel_Bundle", "KopfArtikelident=" & ArtikelIdent)
        Return c > 0
    End Function

    ''' <summary>
    ''' KopfArtikel eines Bundles
    ''' </summary>
    ''' <param name="Artikelident"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function checkIsBundleArtikel(ByVal Artikelident As Long) As Boolean
        ' A temporary instance carrying only the ident is enough, because the instance check reads
        ' nothing but ArtikelIdent.
        Dim Artikel As New Artikel(Artikelident)
        Return Artikel.checkIsBundleArtikel
    End Function
End Class
