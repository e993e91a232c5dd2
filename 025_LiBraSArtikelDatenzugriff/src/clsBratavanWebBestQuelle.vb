' Imports unprocessed rows of the Bratavan ShopBest ELS table as web order processes
' (clsWebBestVorgang), one position per row, and removes the imported rows afterwards. Rows with
' the same collector name in a row go into one process. When grouping is switched on, a row can
' also join an already open process whose customer has that search name. The grouping switch is
' kept in the Vorgaben table and cached in a byte field. The other source options come from
' GlobalVar custom properties and are cached per web shop key in objOptionsCache. Selecting the
' source tab starts a new import.
Option Compare Text

Imports LibrasFTPDLL
Imports LiBraS.Artikel.Datenzugriff.tblAdressenTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikelTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_Bratavan_ShopBest_ELSTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_Bratavan_WebBest_INTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_VBZ_WebBest_INTableAdapters
Imports Quatero.Basis
Imports Belletra.Basis.Variables


Public Class clsBratavanWebBestQuelle : Inherits clsWebBestQuelle

    ''' <summary>
    ''' Feldname of the Vorgaben row that holds the grouping switch. The getter and setter of
    ''' SofortBeiImportZusammenfassen read and write this row.
    ''' </summary>
    Private Const cBratavanWebShopGruppieren As String = "Bratavan_WebShop_Gruppieren"

    Private objDTKopf As tblWebBest_Kopf.WebBest_KopfDataTable
    Private objDTDetails As tblWebBest_Details.WebBest_DetailsDataTable
    ''' <summary>
    ''' Three states: 2 means not read yet, 1 means grouping on and 0 means grouping off. Only the
    ''' value 2 makes the getter query the database.
    ''' </summary>
    Private bytSofortBeiImportZusammenfassen As Byte = 2
    Private _Log As String = ""

    Public Overrides ReadOnly Property TabItemHeader() As String
        Get
            Return "Bratavan"
        End Get
    End Property

    Public Overrides Property IsSelected() As Boolean
        Get
            Return MyBase.IsSelected()
        End Get
        Set(ByVal value As Boolean)
            MyBase.IsSelected = value
            ' Any change of the selection, to True or to False, runs a full import through
            ' NeueVorgaengeAbrufen.
            NeueVorgaengeAbrufen()
        End Set
    End Property

    Public Overrides Function QuelleID() As Integer
        Return 1
    End Function

    ''' <summary>
    ''' Gives objDTKopf and objDTDetails fresh, empty tables, then imports all open ELS rows. The
    ''' return value is 0 whatever was imported.
    ''' </summary>
    Public Overrides Function NeueVorgaengeAbrufen() As Integer
        objDTKopf = New tblWebBest_Kopf.WebBest_KopfDataTable
        objDTDetails = New tblWebBest_Details.WebBest_DetailsDataTable

        ImportDatei("")

        Return 0
    End Function

    Public Property SofortBeiImportZusammenfassen() As Boolean
        Get
            ' Only the first read goes to the database. Later reads return the cached state until
            ' the setter overwrites it.
            If bytSofortBeiImportZusammenfassen = 2 Then
                Using A As New Quatero.Basis.DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter
                    Dim B As Quatero.Basis.DataSets.tblVorgaben.VorgabenDataTable = A.GetDataByFeldname(cBratavanWebShopGruppieren)
                    If B.Rows.Count = 0 Then
                        bytSofortBeiImportZusammenfassen = 0
                    Else
                        ' Val reads the leading number of Wert, so "1" turns grouping on and "0"
                        ' or non-numeric text turns it off.
                        If Val(B.Rows(0)("Wert")) <> 0 Then
                            bytSofortBeiImportZusammenfassen = 1
                        Else
                            bytSofortBeiImportZusammenfassen = 0
                        End If
                    End If
                End Using
            End If

            Return bytSofortBeiImportZusammenfassen = 1
        End Get
        Set(ByVal value As Boolean)
            ' Writes through to the database. If the row is missing it is added, otherwise Wert is
            ' overwritten, and Update saves it. The change notification is raised only afterwards.
            Using A As New Quatero.Basis.DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter
                Dim B As Quatero.Basis.DataSets.tblVorgaben.VorgabenDataTable = A.GetDataByFeldname(cBratavanWebShopGruppieren)

                bytSofortBeiImportZusammenfassen = IIf(value, 1, 0)
                If B.Rows.Count = 0 Then
                    B.AddVorgabenRow(cBratavanWebShopGruppieren, bytSofortBeiImportZusammenfassen)
                Else
                    B.Rows(0)("Wert") = bytSofortBeiImportZusammenfassen
                End If
                A.Update(B)
            End Using
            PropertyChanged("SofortBeiImportZusammenfassen")
        End Set
    End Property

    Public Overrides ReadOnly Property OptionenSichtbar() As Boolean
        Get
            Return True
        End Get
    End Property

#Region "Import der tauschdatei"

    ''' <summary>
    ''' Dateiname appears only in the log text. The data always comes from the ELS table.
    ''' </summary>
    Private Sub ImportDatei(ByVal Dateiname As String)
        Dim A As tblArtikel_Bratavan_ShopBest_ELS.Artikel_Bratavan_ShopBest_ELSDataTable
        Dim rowK As tblWebBest_Kopf.WebBest_KopfRow = Nothing

        Dim WBV As clsWebBestVorgang = Nothing
        _Log += "Importiere " & Dateiname & vbCrLf
        Dim P As ELSPosition
        Dim ActStichwort As String = ""

        Using ATA As New Artikel_Bratavan_ShopBest_ELSTableAdapter
            ' Only rows not yet flagged as processed are read.
            A = ATA.GetDataByVerarbeitet(False)
        End Using

        For Each RowEls As tblArtikel_Bratavan_ShopBest_ELS.Artikel_Bratavan_ShopBest_ELSRow In A
            P = New ELSPosition(RowEls.ELSZeile)
            ' Mid counts from 1, so the name is taken from character 6 for at most 20 characters.
            ' For example, "12345Mueller,Hans" gives "Mueller,Hans".
            P.Abholername = Mid(P.Abholername, 6, 20)
            ' Option Compare Text makes these string comparisons case-insensitive. With grouping
            ' off, every row takes this branch and so gets its own process with a single position.
            If ActStichwort <> P.Abholername OrElse Not SofortBeiImportZusammenfassen Then
                If WBV IsNot Nothing Then
                    ' The previous process is saved before the next one is started or found.
                    WBV.SaveToDB()
                End If
                WBV = Nothing

                If SofortBeiImportZusammenfassen Then
                    ' Search over all new processes, including those created earlier in this run,
                    ' for a customer whose SuchName equals the collector name.
                    For Each V As clsWebBestVorgang In NeueBestellvorgaenge
                        If V.Kunde.SuchName = P.Abholername Then
                            WBV = V
                            Exit For
                        End If
                    Next
                End If

                If WBV Is Nothing Then
                    ' The process is added to NeueBestellvorgaenge right away, so later rows with
                    ' the same name can find it.
                    WBV = New clsWebBestVorgang(Me, QuelleID)
                    NeueBestellvorgaenge.Add(WBV)
                    With WBV
                        .Quell_BestellungNr = ""
                        .Bemerkung = "Reservierung über ELS erzeugt"
                        .Bestelldatum = Date.Today

                        'clsAdressdaten
                        .Kunde = New clsWebBestAdresse(1, WBV)
                        With .Kunde
                            .Anrede = ""
                            .Anrede_Titel = ""
                            .SuchName = P.Abholername
                            ' Commas become spaces, so "Mueller,Hans" gives "Mueller Hans".
                            ' SuchName keeps the raw name so that the lookup above matches.
                            .Name1 = Replace(P.Abholername, ",", " ")
                            .Name2 = ""
                            .Strasse = ""
                            .Land = "D"
                            .PLZ = ""
                            .Ort = ""
                            .Telefon = ""
                            .eMail = ""
                            .Kostenstelle = ""
                            .Postfach = ""
                            .PackstationNr = ""
                        End With

                    End With
                End If
                ActStichwort = P.Abholername
            End If


            Dim posP As New clsWebBestPosition(WBV, Nothing, QuelleVersendetImmer)
            posP.AdrNrLieferant = GlobalVar.Bratavan_AdressNr
            posP.EAN = P.EAN
            posP.Bestellmenge = P.MengeGeliefert
            ' The quantity to order from the supplier is set only when the source does not always
            ' ship. Otherwise it is left unset.
            If Not QuelleVersendetImmer Then
                posP.BestellmengeBeiLieferant = posP.Bestellmenge
            End If
            Dim TA As New tblArtikelTableAdapters.ArtikelTableAdapter
            ' The first article with this EAN supplies the description and VAT id. With no match,
            ' the fixed defaults below are used.
            Dim ArtTab As tblArtikel.ArtikelDataTable = TA.GetDataByEAN(P.EAN)
            If ArtTab.Rows.Count > 0 Then
                With CType(ArtTab.Rows(0), tblArtikel.ArtikelRow)
                    posP.Bezeichnung = .Matchcode
                    posP.MWSTID = CInt(.MWST)
                End With
            Else
                posP.Bezeichnung = "Bestellung"
                posP.MWSTID = 2
            End If
            posP.BestellzeichenKunde = P.Abholername
            posP.BestellNummer = ""
            posP.Abteilung = ""
            posP.KST = ""
            posP.Rabatt = P.Rabatt
            posP.VKBrutto = P.Preis
            posP.LagerbuchungMoeglich = Not QuelleVersendetImmer
            posP.LagerbuchungMoeglich = Not QuelleVersendetImmer
            posP.VerarbStatusLieferant = ""
            posP.Produkttyp = ""
            posP.Zahlart = ""

            WBV.Positionen.Add(posP)


            ' Delete only marks the row. The row is removed from the database by the Update after
            ' the loop.
            RowEls.Delete()
        Next

        ' WBV is set only if the loop ran at least once, so saving the last process and removing
        ' the rows happen only when rows were imported.
        If WBV IsNot Nothing Then
            WBV.SaveToDB()
            Using ATA As New Artikel_Bratavan_ShopBest_ELSTableAdapter
                ATA.Update(A)
            End Using
        End If

    End Sub

#End Region


    Public Sub New()
        Me.New(True)
    End Sub

    ''' <summary>
    ''' Sets the shipping defaults. The stock booking repair runs only while the custom property is
    ''' 0 or missing. The property is then set to "1", so later instances skip the repair.
    ''' </summary>
    Public Sub New(ByVal PositionenLaden As Boolean)
        MyBase.New(1, "Bratavan", PositionenLaden)
        QuelleVersendetImmer = True
        QuelleVersendetDirektAnKunde = False
        If Val(GlobalVar.GetCustomPropertyDefault("BratavanWebShop_KorrekturGebucht", "0")) = 0 Then
            DBDaten.RepariereBratavanShop_Lagerbuchungen()
            GlobalVar.SetCustomProperty("BratavanWebShop_KorrekturGebucht", "1")
        End If
    End Sub

    ''' <summary>Die Optionen aus Global Var einlesen
    ''' </summary>
    Public Overrides Sub LoadOptions()
        ' The first call per web shop key reads the options from GlobalVar and caches them. Each
        ' later call for the same key reads the cached array instead.
        If objOptionsCache Is Nothing OrElse Not objOptionsCache.Contains(GetWebShopKey()) Then
            If objOptionsCache Is Nothing Then
                objOptionsCache = New Collection
            End If
            Try
                ' If the value cannot be read as a number, a message box shows the error and Aktiv
                ' keeps its previous value.
                Aktiv = CDbl(GlobalVar.GetCustomPropertyDefault(GetWebShopKey() & "Aktiv", "0")) <> 0
            Catch ex As Exception
                MsgBox("GetCustomPropertyDefault " & ex.Message)
            End Try

            ' The defaults are "1" for QV, "0" for QVK and "1" for WVK. CBool and the <> 0 test
            ' turn any non-zero text into True.
            QuelleVersendetImmer = CBool(GlobalVar.GetCustomPropertyDefault(GetWebShopKey() & "QV", "1"))

            QuelleVersendetDirektAnKunde = CBool(GlobalVar.GetCustomPropertyDefault(GetWebShopKey() & "QVK", "0"))

            WebVKAufReservierung = CDbl(GlobalVar.GetCustomPropertyDefault(GetWebShopKey() & "WVK", "1")) <> 0

            ' The position of each value in the array matters. The cache branch below reads index
            ' 0 to 3 back in this exact order.
            objOptionsCache.Add({Aktiv, QuelleVersendetImmer, QuelleVersendetDirektAnKunde, WebVKAufReservierung}, GetWebShopKey)
        Else
            Dim Werte As Object = objOptionsCache.Item(GetWebShopKey)
            Aktiv = CBool(Werte(0))
            QuelleVersendetImmer = CBool(Werte(1))
            QuelleVersendetDirektAnKunde = CBool(Werte(2))
            WebVKAufReservierung = CBool(Werte(3))
        End If
    End Sub

End Class
