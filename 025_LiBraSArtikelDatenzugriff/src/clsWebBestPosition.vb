' Holds one item of a web order, either unsaved in private fields or attached to a WebBest_Details
' data row, and writes it to the database through SaveToDB. Most item properties read and write
' the row once one exists, and the fields until then. The Artikel property looks up the matching
' article once, first by EAN and then by supplier and order number, caching rows in the shared
' article table. A found article with stock presets LagerBuchungsmenge, which splits the ordered
' quantity into stock, supplier and publisher parts. The parent order supplies the header ID, the
' item order and the source that picks the supplier.
Option Compare Text

Imports System.ComponentModel
Imports LiBraS.Artikel.Datenzugriff.tblWebBest_DetailsTableAdapters
Imports Belletra.Basis.Variables
Imports LiBraS.Artikel.Datenzugriff.tblArtikelTableAdapters

Public Class clsWebBestPosition
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Nothing until the constructor supplies a row or SaveToDB creates one; it decides whether the
    ''' row-backed properties use the row or the private fields.
    ''' </summary>
    Private objRow As tblWebBest_Details.WebBest_DetailsRow

    ''' <summary>
    ''' Creates and fills a row only for an item that has none; later calls just send the table's
    ''' pending changes, since the properties already write into the row.
    ''' </summary>
    Public Sub SaveToDB(ByVal objDT As tblWebBest_Details.WebBest_DetailsDataTable)
        Dim objNeueZeile As tblWebBest_Details.WebBest_DetailsRow
        If objRow Is Nothing Then
            objNeueZeile = objDT.NewWebBest_DetailsRow
            ' An item after the first (index above 0) takes the first item's table, so all items
            ' of an order share one table; the first item must therefore be saved before the
            ' others.
            If objParentVorgang.Positionen.IndexOf(Me) > 0 Then
                objDT = objParentVorgang.Positionen.First.objRow.Table
            End If
            objNeueZeile = objDT.NewWebBest_DetailsRow
            objNeueZeile.KopfID = objParentVorgang.ID
            ' The running number is the item's place in the parent's list plus one, so the third
            ' item (index 2) gets 3.
            objNeueZeile.LfdNr = objParentVorgang.Positionen.IndexOf(Me) + 1
            ' Reading Artikel runs the lookup if it has not run yet, which can also set
            ' LagerBuchungsmenge.
            If Me.Artikel IsNot Nothing Then
                objNeueZeile.Artikelident = Me.Artikel.Artikelident
            Else
                objNeueZeile.Artikelident = 0
            End If
            objNeueZeile.EAN = EAN
            objNeueZeile.Bezeichnung = Bezeichnung
            objNeueZeile.Bestellmenge = Bestellmenge
            objNeueZeile.BestellzeichenKunde = BestellzeichenKunde
            objNeueZeile.BestellNummer = BestellNummer
            objNeueZeile.KST = KST
            objNeueZeile.Abteilung = Abteilung
            objNeueZeile.VKBrutto = VKBrutto
            objNeueZeile.Rabatt = Rabatt
            objNeueZeile.MWSTID = MWSTID
            objNeueZeile.VerarbStatusLieferant = VerarbStatusLieferant
            objNeueZeile.Zahlart = Zahlart
            objNeueZeile.Produkttyp = Produkttyp
            objDT.AddWebBest_DetailsRow(objNeueZeile)
            objRow = objNeueZeile
        End If
        Dim objAdapter As New WebBest_DetailsTableAdapter
        ' Update writes every pending change in the shared table, including rows of other items.
        objAdapter.Update(objRow.Table)
        objAdapter = Nothing
    End Sub

    ''' <summary>
    ''' Set on the first read of Artikel even when nothing is found, so a failed lookup is not
    ''' repeated until the flag is reset.
    ''' </summary>
    Private blnArtikelGesucht As Boolean = False
    Private objArtikel As clsArtikel = Nothing

    Public Property ArtikelGesucht() As Boolean
        Get
            Return blnArtikelGesucht
        End Get
        Set(ByVal value As Boolean)
            blnArtikelGesucht = value
        End Set
    End Property

    ''' <summary>
    ''' Runs the lookup only while ArtikelGesucht is False and otherwise returns the cached result,
    ''' which may be Nothing.
    ''' </summary>
    Public ReadOnly Property Artikel() As clsArtikel
        Get
            If ArtikelGesucht = False Then
                blnArtikelGesucht = True
                objArtikel = Nothing
                Using objAdapter As New ArtikelTableAdapter
                    With objAdapter
                        Dim dtArtikel As tblArtikel.ArtikelDataTable
                        ' Because Option Compare Text is on, an EAN starting with "Best.-Nr." in
                        ' any letter case skips the EAN search.
                        If EAN IsNot Nothing AndAlso EAN <> "" AndAlso Left(EAN, 9) <> "Best.-Nr." Then
                            dtArtikel = .GetDataByEAN(EAN)
                            ' Only the first article found is used, since both branches leave the
                            ' loop.
                            For Each objArtikelZeile As tblArtikel.ArtikelRow In dtArtikel
                                Dim objArtikelRow As tblArtikel.ArtikelRow = DBDaten.AppDaten.Artikel.FindByArtikelident(objArtikelZeile.Artikelident)
                                If objArtikelRow IsNot Nothing Then
                                    objArtikel = New clsArtikel(objArtikelRow)
                                    Exit For
                                Else
                                    ' Turning ClearBeforeFill off makes the fill add the missing
                                    ' row to the shared article table instead of replacing the
                                    ' rows cached there; it is turned back on at once.
                                    .ClearBeforeFill = False
                                    .FillByArtikelident(DBDaten.AppDaten.Artikel, objArtikelZeile.Artikelident)
                                    .ClearBeforeFill = True
                                    objArtikel = New clsArtikel(DBDaten.AppDaten.Artikel.FindByArtikelident(objArtikelZeile.Artikelident))
                                    Exit For
                                End If
                            Next
                        End If
                        ' The fallback search runs only when the EAN gave no article and both an
                        ' order number and a supplier number above 0 exist, and it uses the first
                        ' result.
                        If objArtikel Is Nothing AndAlso BestellNummer <> "" AndAlso AdrNrLieferant > 0 Then
                            dtArtikel = .GetDataByLieferantNr_TitelNr(AdrNrLieferant, BestellNummer)
                            If dtArtikel.Rows.Count > 0 Then
                                Dim objArtikelRow As tblArtikel.ArtikelRow = DBDaten.AppDaten.Artikel.FindByArtikelident(CInt(dtArtikel.Rows(0)("Artikelident")))
                                If objArtikelRow IsNot Nothing Then
                                    objArtikel = New clsArtikel(objArtikelRow)
                                Else
                                    .ClearBeforeFill = False
                                    .FillByArtikelident(DBDaten.AppDaten.Artikel, CInt(dtArtikel.Rows(0)("Artikelident")))
                                    .ClearBeforeFill = True
                                    objArtikel = New clsArtikel(DBDaten.AppDaten.Artikel.FindByArtikelident(CInt(dtArtikel.Rows(0)("Artikelident"))))
                                End If
                            End If
                        End If
                    End With
                End Using
                ' For any source other than 1, stock is booked up to the ordered amount: with 3 in
                ' stock and 5 ordered, LagerBuchungsmenge becomes 3.
                If objParentVorgang.QuelleID <> 1 AndAlso objArtikel IsNot Nothing AndAlso objArtikel.Bestand > 0 Then
                    LagerBuchungsmenge = Math.Min(objArtikel.Bestand, Bestellmenge)
                End If
            End If
            Return objArtikel
        End Get
    End Property

    ''' <summary>
    ''' Clearing the flag and reading Artikel repeats the lookup at once, including its stock
    ''' booking.
    ''' </summary>
    Public Sub ReloadArtikel()
        ArtikelGesucht = False
        If Me.Artikel IsNot Nothing AndAlso Artikel.Aktiv Then
        End If
    End Sub

    ''' <summary>
    ''' Returns and stores the value in the private field while no row is attached, and in the row
    ''' afterwards; the other row-backed properties below follow the same pattern.
    ''' </summary>
    Property EAN() As String
        Get
            If objRow Is Nothing Then
                Return strEAN
            Else
                Return objRow.EAN
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strEAN = value
            Else
                objRow.EAN = value
            End If
        End Set
    End Property
    Private strEAN As String

    Property Bezeichnung() As String
        Get
            If objRow Is Nothing Then
                Return strBezeichnung
            Else
                Return objRow.Bezeichnung
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strBezeichnung = value
            Else
                ' Only the row gets the value cut to 100 characters; the unattached field keeps it
                ' whole.
                objRow.Bezeichnung = Left(value, 100)
            End If
        End Set
    End Property
    Private strBezeichnung As String

    Property Bestellmenge() As Double
        Get
            If objRow Is Nothing Then
                Return dblBestellmenge
            Else
                Return objRow.Bestellmenge
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblBestellmenge = value
            Else
                objRow.Bestellmenge = value
            End If
        End Set
    End Property
    Private dblBestellmenge As Double

    ''' <summary>
    ''' Not stored in the row, so it lives only in this object.
    ''' </summary>
    Property LagerBuchungsmenge() As Double
        Get
            Return dblLagerBuchungsmenge
        End Get
        Set(ByVal value As Double)
            ' Values are ignored when stock booking is not possible.
            If LagerbuchungMoeglich Then
                ' Only when the three parts add up to the ordered amount is the supplier part
                ' moved to keep that sum: with 5 ordered, 5 from the supplier, 0 from the
                ' publisher and 0 from stock, setting 3 leaves 2 from the supplier.
                If Bestellmenge = BestellmengeBeiLieferant + BestellmengeBeiVerlag + LagerBuchungsmenge Then
                    BestellmengeBeiLieferant = Bestellmenge - value - BestellmengeBeiVerlag
                End If
                dblLagerBuchungsmenge = value
            End If
        End Set
    End Property
    Private dblLagerBuchungsmenge As Double

    ''' <summary>
    ''' Set from the constructor's QuelleVersendetImmer argument; while False, LagerBuchungsmenge
    ''' keeps its current value.
    ''' </summary>
    Public Property LagerbuchungMoeglich() As Boolean
        Get
            Return blnLagerbuchungMoeglich
        End Get
        Set(ByVal value As Boolean)
            blnLagerbuchungMoeglich = value
        End Set
    End Property
    Private blnLagerbuchungMoeglich As Boolean = True

    Public ReadOnly Property LagerbuchungNichtMoeglich() As Boolean
        Get
            Return Not LagerbuchungMoeglich
        End Get
    End Property

    Property BestellzeichenKunde() As String
        Get
            If objRow Is Nothing Then
                Return strBestellzeichenKunde
            Else
                Return objRow.BestellzeichenKunde
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strBestellzeichenKunde = value
            Else
                objRow.BestellzeichenKunde = value
            End If
        End Set
    End Property
    Private strBestellzeichenKunde As String

    ''' <summary>
    ''' Kept only in this object; filled by the constructor, LagerBuchungsmenge or CopyFrom.
    ''' </summary>
    Property BestellmengeBeiLieferant() As Double
        Get
            Return dblBestellmengeBeiLieferant
        End Get
        Set(ByVal value As Double)
            dblBestellmengeBeiLieferant = value
        End Set
    End Property
    Private dblBestellmengeBeiLieferant As Double

    Property BestellmengeBeiVerlag() As Double
        Get
            Return dblBestellmengeBeiVerlag
        End Get
        Set(ByVal value As Double)
            dblBestellmengeBeiVerlag = value
        End Set
    End Property
    Private dblBestellmengeBeiVerlag As Double

    Property KST() As String
        Get
            If objRow Is Nothing Then
                Return strKST
            Else
                Return objRow.KST
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strKST = value
            Else
                objRow.KST = value
            End If
        End Set
    End Property
    Private strKST As String

    Property Abteilung() As String
        Get
            If objRow Is Nothing Then
                Return strAbteilung
            Else
                Return objRow.Abteilung
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strAbteilung = value
            Else
                objRow.Abteilung = value
            End If
        End Set
    End Property
    Private strAbteilung As String

    Property VKBrutto() As Double
        Get
            If objRow Is Nothing Then
                Return dblVKBrutto
            Else
                Return objRow.VKBrutto
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblVKBrutto = value
            Else
                objRow.VKBrutto = value
            End If
        End Set
    End Property
    Private dblVKBrutto As Double

    Property VKNetto() As Double
        Get
            If objRow Is Nothing Then
                Return dblVKNetto
            Else
                Return objRow.VKNetto
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblVKNetto = value
            Else
                objRow.VKNetto = value
            End If
        End Set
    End Property
    Private dblVKNetto As Double

    Property Rabatt() As Double
        Get
            If objRow Is Nothing Then
                Return dblRabatt
            Else
                Return objRow.Rabatt
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblRabatt = value
            Else
                objRow.Rabatt = value
            End If
        End Set
    End Property
    Private dblRabatt As Double

    Property MWSTID() As Byte
        Get
            If objRow Is Nothing Then
                Return bytMWSTID
            Else
                Return objRow.MWSTID
            End If
        End Get
        Set(ByVal value As Byte)
            If objRow Is Nothing Then
                bytMWSTID = value
            Else
                objRow.MWSTID = value
            End If
        End Set
    End Property
    Private bytMWSTID As Byte

    ''' <summary>
    ''' Stays 0 unless the constructor or a caller sets it, and 0 turns off the article search by
    ''' supplier and order number.
    ''' </summary>
    Overridable Property AdrNrLieferant() As Integer

    Property BestellNummer() As String
        Get
            If objRow Is Nothing Then
                Return strBestellNummer
            Else
                Return objRow.BestellNummer
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strBestellNummer = value
            Else
                objRow.BestellNummer = value
            End If
            ' A new order number makes a lookup that found nothing run again on the next read of
            ' Artikel; a found article is kept.
            If value <> "" AndAlso objArtikel Is Nothing AndAlso ArtikelGesucht Then
                ArtikelGesucht = False
            End If
            PropertyChanged("BestellNummer")
        End Set
    End Property
    Private strBestellNummer As String

    Property Produkttyp() As String
        Get
            If objRow Is Nothing Then
                Return strProdukttyp
            Else
                Return objRow.Produkttyp
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strProdukttyp = value
            Else
                objRow.Produkttyp = value
            End If
            PropertyChanged("Produkttyp")
        End Set
    End Property
    Private strProdukttyp As String

    Property Zahlart() As String
        Get
            If objRow Is Nothing Then
                Return strZahlart
            Else
                Return objRow.Zahlart
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strZahlart = value
            Else
                objRow.Zahlart = value
            End If
            PropertyChanged("Zahlart")
        End Set
    End Property
    Private strZahlart As String

    Property VerarbStatusLieferant() As String
        Get
            If objRow Is Nothing Then
                Return strVerarbStatusLieferant
            Else
                Return objRow.VerarbStatusLieferant
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strVerarbStatusLieferant = value
            Else
                objRow.VerarbStatusLieferant = value
            End If
            PropertyChanged("VerarbStatusLieferant")
        End Set
    End Property
    Private strVerarbStatusLieferant As String

    ''' <summary>
    ''' Supplies the header ID, the list of items that fixes the running number, and the source ID
    ''' that picks the supplier.
    ''' </summary>
    Private objParentVorgang As clsWebBestVorgang

    ''' <summary>
    ''' Private so that outside code can only subscribe through INotifyPropertyChanged; it is raised
    ''' through the PropertyChanged method.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Only the setters of BestellNummer, Produkttyp, Zahlart and VerarbStatusLieferant call this,
    ''' so bound views learn of no other changes.
    ''' </summary>
    Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Public Sub New(ByVal AParentVorgang As clsWebBestVorgang, ByVal R As tblWebBest_Details.WebBest_DetailsRow, ByVal QuelleVersendetImmer As Boolean)
        ' The parent and row must be set before Artikel is read below, since the lookup uses the
        ' row's EAN and the parent's source ID.
        objParentVorgang = AParentVorgang
        objRow = R
        LagerbuchungMoeglich = Not QuelleVersendetImmer
        If LagerbuchungMoeglich Then
            ' The supplier number is set before the lookup because the fallback search needs it;
            ' other source IDs leave it at 0.
            Select Case objParentVorgang.QuelleID
                Case 1
                    AdrNrLieferant = Belletra.Basis.Variables.GlobalVar.Bratavan_AdressNr
                Case 2
                    AdrNrLieferant = Belletra.Basis.Variables.GlobalVar.KNV_AdressNr
            End Select
            If Artikel IsNot Nothing Then
                If Artikel.Bestand > 0 Then
                    ' With 5 ordered and 3 in stock, stock booking becomes 3; the lookup itself
                    ' has already done the same for sources other than 1.
                    LagerBuchungsmenge = Math.Min(Artikel.Bestand, Bestellmenge)
                End If
            End If
        End If
        ' Tests the parent's own QuelleVersendetImmer, not the argument: with 5 ordered and 3 from
        ' stock the supplier gets 2, otherwise nothing.
        If AParentVorgang.QuelleVersendetImmer = False Then
            BestellmengeBeiLieferant = Bestellmenge - LagerBuchungsmenge
        Else
            BestellmengeBeiLieferant = 0.0
        End If
    End Sub

    ''' <summary>
    ''' Copies through the setters, so the values go into this item's row or fields depending on its
    ''' state, and the BestellNummer setter can reset the cached lookup.
    ''' </summary>
    Public Sub CopyFrom(ByVal Q As clsWebBestPosition)
        AdrNrLieferant = Q.AdrNrLieferant
        EAN = Q.EAN
        Bestellmenge = Q.Bestellmenge
        BestellmengeBeiLieferant = Q.BestellmengeBeiLieferant
        BestellmengeBeiVerlag = Q.BestellmengeBeiVerlag
        Bezeichnung = Q.Bezeichnung
        MWSTID = Q.MWSTID
        BestellzeichenKunde = Q.BestellzeichenKunde
        BestellNummer = Q.BestellNummer
        Abteilung = Q.Abteilung
        KST = Q.KST
        Rabatt = Q.Rabatt
        VKBrutto = Q.VKBrutto
        Zahlart = Q.Zahlart
        LagerbuchungMoeglich = Q.LagerbuchungMoeglich
        VerarbStatusLieferant = Q.VerarbStatusLieferant
        Produkttyp = Q.Produkttyp
    End Sub

End Class
