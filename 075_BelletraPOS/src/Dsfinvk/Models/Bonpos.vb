' Builds the per-line receipt export: LoadDaten reads all receipt positions in a date and register
' range from the database, turns each into a Bonpos row and, in the same pass, fills four instance
' lists with matching tax, pricing, bundle-detail and reference rows. Export then writes the
' Bonpos rows to lines.csv in chunks and passes those four lists to their own export classes, so
' it must run on the same instance that ran LoadDaten. Every derived row copies register id,
' closing timestamp, closing number, receipt id and line number from its position as a shared key.
' GetLine renders one position in the column order of Export's header.
Namespace Dsfinvk.Models
Public Class Bonpos
    Inherits DsFinVK_ExportBase

    Public Overrides Property Dateiname As String = "lines.csv"

    ''' <summary>
    ''' These lists are only ever appended to: LoadDaten adds to them and Export writes whatever
    ''' they hold, so a second LoadDaten on the same instance makes Export write the earlier rows
    ''' again.
    ''' </summary>
    Dim lstPosUst As New List(Of Bonpos_USt)
    Dim lstPosPreisfindung As New List(Of Bonpos_Preisfindung)
    Dim lstPosZusatzinfo As New List(Of Bonpos_Zusatzinfo)
    Dim lstPosReferenz As New List(Of Bonpos_Referenzen)

    ''' <summary>
    ''' Public entry that covers registers 1 through 99999, which in practice means all registers.
    ''' </summary>
    Public Function LoadDaten(VonDatum As Date, BisDatum As Date) As List(Of Bonpos)
        Return LoadDaten(VonDatum, BisDatum, 1, 99999)
    End Function

    ''' <summary>
    ''' Joins each position with its receipt to get the receipt date and closing key, filters both
    ''' bounds inclusively on receipt date and register number, and orders by position date, then
    ''' running number. One Bonpos is returned per row that gets past re.Add. The side lists for
    ''' tax, pricing, bundle info and references are filled in the same loop.
    ''' </summary>
    Friend Function LoadDaten(VonDatum As Date, BisDatum As Date, VonKassenNr As Integer, BisKassenNr As Integer) As List(Of Bonpos)
        Dim re As New List(Of Bonpos)()

        ' --- 02.08.2024 -> Inhalt anpassen ab taxonomie 2.3
        ' die Vorgangsnr kann doppelt sein und ist somit nicht eindeutig. Daher beim Datum auch die Uhrzeit berücksichtigen
        ' Abschluss_FK um die im Z Bon enthaltenen Belege zu gruppieren
        Dim dt As DataTable = Quatero.Basis.Datenbank.SQLConnect.GetData(New SqlClient.SqlCommand("SELECT b.Datum, b.Abschluss_FK, v.* FROM KassenVorgänge as v INNER JOIN KassenBelege as b on v.BelegNr = b.BelegNr and v.KassenNr = b.KassenNr  WHERE b.Datum>='" & Quatero.Basis.Datentypen.UtilDate.DateToSQLFormatWithMilliSeconds(VonDatum) & "' AND b.Datum <='" & Quatero.Basis.Datentypen.UtilDate.DateToSQLFormatWithMilliSeconds(BisDatum) & "'" & $" AND b.KassenNr >= {VonKassenNr} AND b.KassenNr <= {BisKassenNr} ORDER BY v.Datum, v.LfdNummer", Quatero.Basis.Datenbank.SQLConnect.GetSqlCon), False)
        ' --- ende 02.08.2024

        Dim isbn As String = ""
        ' Declared outside the loop, so isbn and artnr carry over between rows. A bundle row with
        ' Artikelident 0 or less reuses the values from the last bundle row that had one.
        Dim artnr As String = ""

        ' The progress window counts one step per database row, not per position that is kept.
        Dim zeile As New Belletra.Basis.FortschrittAnzeige("Positionen werden geladen (Schritt 7 von 23)", False)
        zeile.MaxValue = dt.Rows.Count
        zeile.Show()

        For Each r As DataRow In dt.Rows
            Try
                zeile.CurrentValue += 1
                zeile.setAktText("Transaktionen werden geladen (Schritt 7 von 23)")

                Dim IsBundle As Boolean
                ' A row is treated as part of a bundle when BundleArtikel is not empty. Only such
                ' rows get a Zusatzinfo entry further down.
                If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(r("BundleArtikel")) Then
                    IsBundle = True
                    If Quatero.Basis.Datentypen.UtilInt.NZ(r("Artikelident"), 0) > 0 Then
                        isbn = Quatero.Basis.Datentypen.UtilString.NZ(r("ISBN"), "")
                        artnr = Quatero.Basis.Datentypen.UtilString.NZ(r("Artikelnummer"), "")
                    End If
                Else
                    IsBundle = False
                    isbn = ""
                    artnr = ""
                End If

                Dim pos As New Bonpos
                ' Z_Erstellung Verweis auf den Z-Bon
                ' einfach aus dem BonErstellungsDatum die Z_Erstellung und Z_Nr auslesen, so wie es beim Z-Bon gehandhabt wird

                Dim abschlussid As Integer = Quatero.Basis.Datentypen.UtilInt.NZ(r("Abschluss_FK"), 0)
                ' Each row with a closing key runs its own lookup in Kasse_AbschlussDaten. With n
                ' positions that can mean n extra queries.
                If abschlussid > 0 Then
                    Dim dtZ As DataTable = Quatero.Basis.Datenbank.SQLConnect.GetData(New SqlClient.SqlCommand("SELECT * FROM Kasse_AbschlussDaten WHERE ID=" & abschlussid, Quatero.Basis.Datenbank.SQLConnect.GetSqlCon), False)
                    If dtZ IsNot Nothing AndAlso dtZ.Rows.Count > 0 Then
                        Dim drZ As DataRow = dtZ.Rows(0)
                        pos.Z_Erstellung = AbschlussDatum(drZ).ToString("yyyy-MM-ddTHH:mm:ssZ")
                        pos.Z_Nr = drZ("AbschlussNr")
                    Else
                        ' was nun?
                        Dim d As Date = r("Datum")
                        pos.Z_Erstellung = New Date(d.Year, d.Month, d.Day, 23, 59, 59).ToString("yyyy-MM-ddTHH:mm:ssZ")
                        pos.Z_Nr = 0
                    End If
                Else
                    ' Same fallback for positions that are not yet assigned to a closing
                    ' (Abschluss_FK empty or 0).
                    Dim d As Date = r("Datum")
                    pos.Z_Erstellung = New Date(d.Year, d.Month, d.Day, 23, 59, 59).ToString("yyyy-MM-ddTHH:mm:ssZ")
                    pos.Z_Nr = 0
                End If

                pos.Z_Kasse_Id = r("KassenNr")

                pos.BON_Id = ExportBonId(r("KassenNr"), r("BelegNr"))
                pos.POS_Zeile = r("LfdNummer").ToString
                ' A voucher number is set only for redemption rows (type 4). If Artikelnummer
                ' cannot be assigned, for example because it is a database null, the number stays
                ' empty and the row is kept.
                If r("VorgangsArt").ToString = "4" Then
                    Try

                        pos.Gutschein_Nr = r("Artikelnummer")
                    Catch ex As Exception
                        pos.Gutschein_Nr = ""
                    End Try
                End If

                pos.Artikeltext = Quatero.Basis.Datentypen.UtilString.NZ(r("Matchcode"), "")

                pos.Pos_Terminal_Id = ""
                ' Maps the numeric transaction type to the business-type text. Any code not listed
                ' here, such as 5, leaves GV_Typ at its default empty string.
                Select Case r("Vorgangsart").ToString
                    Case "1"
                        pos.GV_Typ = "Umsatz"
                    Case "2", "3"
                        pos.GV_Typ = "Forderungsaufloesung"
                    Case "4"
                        pos.GV_Typ = "EinzweckgutscheinEinloesung"
                    Case "6"
                        ' For type 6 the sign of VK decides the direction: a positive price is a
                        ' deposit being taken, zero or negative is a deposit being settled. Type
                        ' 10 below uses the same rule for multi-purpose vouchers.
                        If r("VK") > 0 Then
                            pos._GV_Typ = "Anzahlungseinstellung"
                        Else
                            pos._GV_Typ = "Anzahlungsaufloesung"
                        End If

                    Case "7"
                        pos.GV_Typ = "Auszahlung"
                    Case "8"
                        pos.GV_Typ = "Einzahlung"
                    Case "9"
                        pos.GV_Typ = "EinzweckgutscheinKauf"
                    Case "10"
                        ' Mehrzweck wenn r("VK") >0
                        If r("VK") > 0 Then
                            pos.GV_Typ = "MehrzweckgutscheinKauf"
                        Else
                            pos.GV_Typ = "MehrzweckgutscheinEinloesung"
                        End If
                    Case "99"
                        pos.GV_Typ = "Geldtransit"
                End Select


                pos.GV_Name = ""
                ' Fixed values for every position: in-house "1", empty cancellation flag, agency
                ' "0", no product group, factor 1 and the unit "Stück".
                pos.Inhaus = "1"
                pos.P_Storno = ""
                pos.Agentur_Id = "0"
                pos.Art_Nr = Quatero.Basis.Datentypen.UtilString.NZ(r("ArtikelNummer"), "")
                pos.GTIN = Quatero.Basis.Datentypen.UtilString.NZ(r("ISBN"), "")
                pos.Warengr_Id = ""
                pos.Warengr = ""
                pos.Menge = r("Menge")
                pos.Faktor = 1
                pos.Einheit = "Stück"

                ' r("Gesamt") nein, r("VK")
                pos.Stk_Br = r("VK")
                ' The position is added before its side rows are built. If a later step throws,
                ' the position stays in the result but some of its tax, pricing or reference rows
                ' are missing.
                re.Add(pos)

                Dim ust As New Bonpos_USt
                ust.Z_Kasse_Id = pos.Z_Kasse_Id
                ust.Z_Erstellung = pos.Z_Erstellung
                ust.Z_Nr = pos.Z_Nr
                ust.BON_Id = pos.BON_Id
                ust.Pos_Zeile = pos.POS_Zeile
                ust.Ust_Schluessel = r("Mwst")
                ust.Pos_Brutto = r("Gesamt")
                ' Pos_Netto = VK * menge? => Pos_Brutto / MwstSatz = Pos_Netto
                ust.Pos_Netto = Math.Round(r("Gesamt") / CDbl(r("MwstSatz") + 1), 2)
                ust.Pos_Ust = Math.Round(ust.Pos_Brutto - ust.Pos_Netto, 2)
                lstPosUst.Add(ust)
                ' Hands the same gross, net and tax amounts to DSFinVK_DataHandler, keyed by
                ' business type, tax key, register and closing.
                DSFinVK_DataHandler.add_GvTyp_Betrag(pos.GV_Typ, ust.Pos_Brutto, ust.Pos_Netto, ust.Pos_Ust, ust.Ust_Schluessel, pos.Z_Kasse_Id, pos.Z_Nr, pos.Z_Erstellung)

                Dim pf As New Bonpos_Preisfindung
                pf.Z_Kasse_Id = pos.Z_Kasse_Id
                pf.Z_Erstellung = pos.Z_Erstellung
                pf.Z_Nr = pos.Z_Nr
                pf.BON_Id = pos.BON_Id
                pf.Pos_Zeile = pos.POS_Zeile
                ' Rabatt is read as an integer: 0 or null marks the line as base price, anything
                ' else as discounted.
                If Quatero.Basis.Datentypen.UtilInt.NZ(r("Rabatt"), 0) = 0 Then
                    pf.Typ = "base_amount"
                Else
                    pf.Typ = "dicount"
                End If
                pf.Ust_Schluessel = r("Mwst")
                ' The pricing gross is unit price VK2 times quantity. For example, VK2 5.00 and
                ' Menge 3 give 15.00, and with MwstSatz 0.07 that gives 15.00 / 1.07 = 14.02 net.
                pf.PF_Brutto = r("VK2") * r("Menge")
                pf.PF_Netto = Math.Round((r("VK2") * r("Menge")) / CDbl(r("MwstSatz") + 1), 2)
                pf.PF_Ust = Math.Round(ust.Pos_Brutto - ust.Pos_Netto, 2)
                lstPosPreisfindung.Add(pf)

                ' Zusatzinfo nur bei Bundle (6.9.24)
                If IsBundle Then
                    Dim zi As New Bonpos_Zusatzinfo
                    zi.Z_Kasse_Id = pos.Z_Kasse_Id
                    zi.Z_Erstellung = pos.Z_Erstellung
                    zi.Z_Nr = pos.Z_Nr
                    zi.BON_Id = pos.BON_Id
                    zi.Pos_Zeile = pos.POS_Zeile
                    ' --- isbn und artnr von Bundle
                    ' hier der Bundle Artikel
                    If IsBundle Then
                        zi.ZI_Art_Nr = artnr
                        zi.ZI_GTIN = isbn
                    Else
                        zi.ZI_Art_Nr = r("ArtikelNummer")
                        zi.ZI_GTIN = r("ISBN")
                    End If
                    ' --- ende
                    zi.ZI_Name = r("Matchcode").ToString
                    zi.ZI_Warengr = ""
                    zi.ZI_Warengr_Id = ""
                    zi.ZI_Menge = r("Menge")
                    zi.ZI_Faktor = 1
                    zi.ZI_Einheit = "Stück"
                    zi.ZI_Ust_Schluessel = r("Mwst")
                    zi.ZI_Basispreis_Brutto = r("VK2")
                    zi.ZI_Basispreis_Netto = Math.Round((r("VK2") * r("Menge")) / CDbl(r("MwstSatz") + 1), 2)
                    zi.ZI_Basispreis_Ust = Math.Round(zi.ZI_Basispreis_Brutto - zi.ZI_Basispreis_Netto, 2)
                    lstPosZusatzinfo.Add(zi)
                End If

                Dim ref As New Bonpos_Referenzen
                ref.Z_Kasse_Id = pos.Z_Kasse_Id
                ref.Z_Erstellung = pos.Z_Erstellung
                ref.Z_Nr = pos.Z_Nr
                ref.BON_Id = pos.BON_Id
                ref.Pos_Zeile = pos.POS_Zeile
                ref.REF_Z_KASSE_ID = ""
                ref.REF_Z_NR = 0
                ref.REF_BON_ID = ""
                ' Reference rows are written only for type 2 (external invoice) and type 3
                ' (external delivery note). Both name the referenced transaction from
                ' Artikelnummer and Matchcode, leave the date empty and leave the referenced
                ' register and receipt blank.
                Select Case r("VorgangsArt")
                    Case "2"
                        ref.REF_TYP = "ExterneRechnung"
                        ref.REF_NAME = "VorgangNr " & r("Artikelnummer") & " " & r("Matchcode")
                        ref.REF_DATUM = ""
                        lstPosReferenz.Add(ref)
                    Case "3"
                        ref.REF_TYP = "ExternerLieferschein"
                        ref.REF_NAME = "VorgangNr " & r("Artikelnummer") & " " & r("Matchcode")
                        ref.REF_DATUM = ""
                        lstPosReferenz.Add(ref)
                End Select


            Catch ex As Exception
                ' A failing row is logged with its register and receipt number, and the loop moves
                ' on to the next row.
                WriteExportLog("Fehler beim Sammeln der Daten für Kasse " & r("KassenNr") & " - BelegNr " & r("BelegNr"), ex)
            End Try
        Next
        zeile.Close()
        Return re
    End Function


    ''' <summary>
    ''' Public overload with no cancellation references, so the reference file holds only what
    ''' LoadDaten collected.
    ''' </summary>
    Public Sub Export(lst As List(Of Bonpos))
        Export(lst, Linq.Enumerable.Empty(Of Bonpos_Referenzen))
    End Sub

    ''' <summary>
    ''' Writes lines.csv first, then the tax, pricing, bundle-info and reference files from the
    ''' lists this instance gathered in LoadDaten. stornoReferenzen are appended after the collected
    ''' references.
    ''' </summary>
    Friend Sub Export(lst As List(Of Bonpos), stornoReferenzen As IEnumerable(Of Bonpos_Referenzen))

        Dim stringBuilder As New System.Text.StringBuilder
        stringBuilder.Append("Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;BON_ID;POS_ZEILE;GUTSCHEIN_NR;ARTIKELTEXT;POS_TERMINAL_ID;GV_TYP;GV_NAME;INHAUS;P_STORNO;AGENTUR_ID;ART_NR;GTIN;WARENGR_ID;WARENGR;MENGE;FAKTOR;EINHEIT;STK_BR" & vbNewLine)
        Dim zeile As New Belletra.Basis.FortschrittAnzeige(Me.Dateiname & " wird geschrieben  (Schritt 8 von 23)", False)
        zeile.MaxValue = lst.Count
        zeile.Show()
        zeile.setAktText(Me.Dateiname & " wird geschrieben  (Schritt 8 von 23)")
        ' The file is created before any data is written. The header sits in the buffer and goes
        ' out with the first flush.
        CreateExportFile()

        If Not lst Is Nothing And lst.Count > 0 Then
            For Each oBonpos As Bonpos In lst
                stringBuilder.Append(oBonpos.GetLine)
                zeile.CurrentValue += 1
                ' The buffer is flushed every 10,000 positions to limit memory. For example,
                ' 25,000 positions give writes after 10,000 and 20,000, and the last 5,000 go out
                ' below.
                If zeile.CurrentValue Mod 10000 = 0 Then
                    WriteExportData(stringBuilder.ToString)
                    stringBuilder.Clear()
                    GC.Collect()
                End If
            Next
        End If

        ' Writes the remainder. When the list is empty, this writes just the header.
        WriteExportData(stringBuilder.ToString)

        ' The progress bar is reset for the follow-up files. Those exports get no per-row counts
        ' here.
        zeile.MaxValue = 0
        zeile.setAktText("Positionen Ust wird geschrieben  (Schritt 9 von 23)")
        zeile.CurrentValue = 0
        Dim exPosUst As New Bonpos_USt
        exPosUst.Export(lstPosUst)

        zeile.setAktText("Positionen Preisfindung wird geschrieben (Schritt 10 von 23)")
        Dim exPosPreisfindung As New Bonpos_Preisfindung
        exPosPreisfindung.Export(lstPosPreisfindung)

        zeile.setAktText("Positionen Zusatzinfo wird geschrieben (Schritt 11 von 23)")
        Dim exPosZusatzinfo As New Bonpos_Zusatzinfo
        exPosZusatzinfo.Export(lstPosZusatzinfo)

        zeile.setAktText("Positionen Referenzen werden geschrieben (Schritt 12 von 23)")
        Dim exPosReferenz As New Bonpos_Referenzen
        ' Collected references come first, then the passed cancellation references, all in one
        ' file.
        exPosReferenz.Export(lstPosReferenz.Concat(stornoReferenzen).ToList)

        zeile.Close()

    End Sub

    ''' <summary>
    ''' Produces one semicolon-separated line whose column order must match the header written in
    ''' Export. Text fields go through FormatCsvText and quantities and prices through
    ''' FormatCsvNumber. The numeric key fields and the fixed flags are written unformatted.
    ''' </summary>
    Public Overrides Function GetLine() As String

        Dim lineBuilder As New System.Text.StringBuilder
        lineBuilder.Append(Z_Kasse_Id & ";")
        lineBuilder.Append(Z_Erstellung & ";")
        lineBuilder.Append(Z_Nr & ";")
        lineBuilder.Append(BON_Id & ";")
        lineBuilder.Append(POS_Zeile & ";")
        lineBuilder.Append(FormatCsvText(Gutschein_Nr, Integer.MaxValue) & ";")
        ' Uses the backing field rather than the Artikeltext property and passes its own length of
        ' 255.
        lineBuilder.Append(FormatCsvText(_Artikeltext, 255) & ";")
        lineBuilder.Append(Pos_Terminal_Id & ";")
        lineBuilder.Append(GV_Typ & ";")
        lineBuilder.Append(FormatCsvText(GV_Name, Integer.MaxValue) & ";")
        lineBuilder.Append(Inhaus & ";")
        lineBuilder.Append(P_Storno & ";")
        lineBuilder.Append(Agentur_Id & ";")
        lineBuilder.Append(FormatCsvText(Art_Nr, Integer.MaxValue) & ";")
        lineBuilder.Append(FormatCsvText(GTIN, Integer.MaxValue) & ";")
        lineBuilder.Append(FormatCsvText(Warengr_Id, Integer.MaxValue) & ";")
        lineBuilder.Append(FormatCsvText(Warengr, Integer.MaxValue) & ";")
        lineBuilder.Append(FormatCsvNumber(Menge, "0.###") & ";")
        lineBuilder.Append(FormatCsvNumber(Faktor, "0.###") & ";")
        lineBuilder.Append(FormatCsvText(Einheit, Integer.MaxValue) & ";")
        ' The unit price keeps up to five decimals, while quantity and factor keep up to three.
        lineBuilder.Append(FormatCsvNumber(Stk_Br, "0.#####"))
        lineBuilder.Append(vbNewLine)
        Return lineBuilder.ToString

    End Function


#Region "Properties"

    Dim _Z_Kasse_Id As String

    Public Property Z_Kasse_Id As String
        Get
            Return _Z_Kasse_Id
        End Get
        Set
            _Z_Kasse_Id = Value
        End Set
    End Property

    Dim _Z_Erstellung As String

    Public Property Z_Erstellung As String
        Get
            Return _Z_Erstellung
        End Get
        Set
            _Z_Erstellung = Value
        End Set
    End Property

    Dim _Z_Nr As Integer

    Public Property Z_Nr As Integer
        Get
            Return _Z_Nr
        End Get
        Set
            _Z_Nr = Value
        End Set
    End Property

    Dim _BON_Id As String

    Public Property BON_Id As String
        Get
            Return Me._BON_Id
        End Get
        Set
            Me._BON_Id = Value
        End Set
    End Property

    Dim _POS_Zeile As String = ""

    Public Property POS_Zeile As String
        Get
            Return _POS_Zeile
        End Get
        Set
            _POS_Zeile = Value
        End Set
    End Property


    Dim _Gutschein_Nr As String = ""

    Public Property Gutschein_Nr As String
        Get
            ' The getters of several text properties cut the value to a maximum length (50 here;
            ' 255, 40 and 50 on others). The setters store the full string.
            Return Left(Me._Gutschein_Nr, 50)
        End Get
        Set
            _Gutschein_Nr = Value
        End Set
    End Property


    Dim _Artikeltext As String = ""

    Public Property Artikeltext As String
        Get
            Return Left(Me._Artikeltext, 255)
        End Get
        Set
            _Artikeltext = Value
        End Set
    End Property


    Dim _Pos_Terminal_Id As String = ""


    Public Property Pos_Terminal_Id As String
        Get
            Return Left(Me._Pos_Terminal_Id, 50)
        End Get
        Set
            _Pos_Terminal_Id = Value
        End Set
    End Property

    Dim _GV_Typ As String = ""


    Public Property GV_Typ As String
        Get
            Return Left(Me._GV_Typ, 40)
        End Get
        Set
            _GV_Typ = Value
        End Set
    End Property


    Dim _GV_name As String = ""
    Public Property GV_Name As String
        Get
            Return Left(Me._GV_name, 40)
        End Get
        Set
            _GV_name = Value
        End Set
    End Property

    ''' <summary>
    ''' Public auto-property backing Inhaus with a default of "0". LoadDaten overrides this with "1"
    ''' for each position.
    ''' </summary>
    Public Property _Inhaus As String = "0"

    Public Property Inhaus As String
        Get
            Return Me._Inhaus
        End Get
        Set
            Me._Inhaus = Value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for the cancellation flag. LoadDaten sets it to an empty string rather than
    ''' keeping "0".
    ''' </summary>
    Public Property _P_Storno As String = "0"

    Public Property P_Storno As String
        Get
            Return Me._P_Storno
        End Get
        Set
            Me._P_Storno = Value
        End Set
    End Property

    Dim _Agentur_Id As String = "0"


    Public Property Agentur_Id As String
        Get
            Return Me._Agentur_Id
        End Get
        Set
            Me._Agentur_Id = Value
        End Set
    End Property

    Dim _Art_Nr As String = ""


    Public Property Art_Nr As String
        Get
            Return Me._Art_Nr
        End Get
        Set
            Me._Art_Nr = Value
        End Set
    End Property

    Dim _GTIN As String = ""


    Public Property GTIN As String
        Get
            Return Left(Me._GTIN, 50)
        End Get
        Set
            Me._GTIN = Value
        End Set
    End Property

    Dim _Warengr_Id As String = ""
    Public Property Warengr_Id As String
        Get
            Return Left(Me._Warengr_Id, 40)
        End Get
        Set
            Me._Warengr_Id = Value
        End Set
    End Property

    Dim _Warengr As String = ""

    Public Property Warengr As String
        Get
            Return Me._Warengr
        End Get
        Set
            Me._Warengr = Value
        End Set
    End Property

    Dim _Menge As Double

    Public Property Menge As Double
        Get
            Return Me._Menge
        End Get
        Set
            Me._Menge = Value
        End Set
    End Property

    ''' <summary>
    ''' With the pattern "#.###", a quantity of 0 formats as an empty string and 2.5 as "2.5".
    ''' GetLine does not use this property. It formats with "0.###" instead, which writes "0".
    ''' </summary>
    Public ReadOnly Property Menge_Formatted As String
        Get
            Return Menge.ToString("#.###")
        End Get
    End Property

    Dim _Faktor As Double

    Public Property Faktor As Double
        Get
            Return Me._Faktor
        End Get
        Set
            Me._Faktor = Value
        End Set
    End Property

    Public ReadOnly Property Faktor_Formatted As String
        Get
            Return Faktor.ToString("#.###")
        End Get
    End Property

    Dim _Einheit As String = ""
    Public Property Einheit As String
        Get
            Return Left(Me._Einheit, 50)
        End Get
        Set
            Me._Einheit = Value
        End Set
    End Property

    Dim _Stk_Br As Double = 0.0
    Public Property Stk_Br As Double
        Get
            Return Me._Stk_Br
        End Get
        Set
            Me._Stk_Br = Value
        End Set
    End Property


#End Region


End Class
End Namespace
