' Reads an Excel sheet of order or delivery lines into a staging table, finds or creates an
' article for each line, and can then turn the staged lines into supplier order processes and
' positions. Import definitions are a header row per definition plus detail rows that map a sheet
' column header to a target field; ImportBestellPosOption and ImportSpaltenZuordnung wrap these
' rows for data binding. StartImport opens the workbook and calls WorksheetInTempTabelle to fill
' objDTBest. It then calls ArtikeldatenAbgleichen, which runs ArtikelsatzPruefen for each staged
' line. BestellvorgaengeAnlegen reads objDTBest and the article adapters that StartImport creates,
' so it only works on an instance where StartImport has already run. Option Compare Text makes the
' string comparisons in this file case-insensitive, including the Select Case on the format name.
Option Compare Text
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports LiBraS.Artikel.Datenzugriff.tblTMPArtikel_Bestellung_SchnellerfassungTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_Bestellung_ImportDefTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_Bestellung_ImportDef_DetailsTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungenTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungen_DetailsTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblL_Artikel_Schnellwareneingang_FilialenTableAdapters

Public Class clsExcelImport
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Members are numbered from 0 in declaration order. WorksheetInTempTabelle treats 0
    ''' (OhneZuordnung) as an unmapped column and only copies mappings whose value is above 0.
    ''' Zielfeld writes these values into the definition rows, so inserting or reordering members
    ''' changes what existing definitions point to.
    ''' </summary>
    Public Enum TypSchnellwareneingangZielfeld
        OhneZuordnung
        EAN
        Menge
        MengeGeliefert
        Matchcode
        Titel
        Rabatt
        NettoEK
        BruttoEK
        VK
        MWST
        LieferantNr
        MinBestand
        MaxBestand
        Warengruppe
        WarGrIndex
        Partie
        RRDatum
        RRMenge
        Meldenummer
        LSNr
        LSNr_PosNr
        VK_blockieren
        Warengruppe_blockieren
        Matchcode_blockieren
        Referenznummer
        EigeneArtikelNummer
        ZuvielGelieferteAuchBuchen
        Abholdatum
        Bestelldatum
        Verlag
        VerkehrsNr_Absender
        Filialmodul_FilialNr
        Filialmodul_MengeFuerFiliale

        ''' <summary>
        ''' These three are lookup keys: KNV and Bratavan numbers are searched at their fixed supplier
        ''' address numbers, BestellNr at the line's or the default supplier.
        ''' </summary>
        KNVNummer
        BratavanNr
        BestellNr
    End Enum
    ''' <summary>
    ''' Binds one column mapping of an import definition to its detail row. ColumnHeader and
    ''' Zielfeld read and write through Row; without a row they read as empty and OhneZuordnung, and
    ''' writes are dropped. SpaltenNr is not kept in the row. WorksheetInTempTabelle sets it when it
    ''' finds the header in row 1 of the sheet, and it keeps its previous value (0 for a new
    ''' instance) when the header is absent.
    ''' </summary>
    Class ImportSpaltenZuordnung
        Property SpaltenNr As Integer
        Property ColumnHeader As String
            Get
                If Row IsNot Nothing Then Return Row.ColumnHeader
                Return ""
            End Get
            Set(value As String)
                If Row IsNot Nothing Then Row.ColumnHeader = value
            End Set
        End Property
        Property Zielfeld As TypSchnellwareneingangZielfeld
            Get
                If Row IsNot Nothing Then Return Row.Zielfeld
                Return TypSchnellwareneingangZielfeld.OhneZuordnung
            End Get
            Set(value As TypSchnellwareneingangZielfeld)
                If Row IsNot Nothing Then Row.Zielfeld = value
            End Set
        End Property

        ''' <summary>
        ''' gebundene Tabellenreihe
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property Row As tblArtikel_Bestellung_ImportDef_Details.Artikel_Bestellung_ImportDef_DetailsRow
        Public Sub New(ByVal _Row As tblArtikel_Bestellung_ImportDef_Details.Artikel_Bestellung_ImportDef_DetailsRow)
            Row = _Row
        End Sub
        ''' <summary>
        ''' Creates a mapping without a row, as a bound list does for a new entry; ImportColChanged
        ''' gives it a detail row once it is added to ImportSpez.
        ''' </summary>
        Public Sub New()
        End Sub
    End Class
    ''' <summary>
    ''' Binds one import definition header row and exposes its column mappings. Bezeichnung, Format,
    ''' ColumnSep, StringSep and VorgabeLieferantNr read and write Row directly, so Row must be set
    ''' before they are used.
    ''' </summary>
    Public Class ImportBestellPosOption
        Implements System.ComponentModel.INotifyPropertyChanged


        Dim objDTDefDetail As tblArtikel_Bestellung_ImportDef_Details.Artikel_Bestellung_ImportDef_DetailsDataTable = Nothing
        ''' <summary>
        ''' Loads the detail rows of this header by Row.ID on first read and keeps them; returns
        ''' Nothing while Row is Nothing. ImportSpez reloads into the same field, so after
        ''' ImportSpez has been read this property returns that newer table.
        ''' </summary>
        Public ReadOnly Property DTDefDetail As tblArtikel_Bestellung_ImportDef_Details.Artikel_Bestellung_ImportDef_DetailsDataTable
            Get
                If objDTDefDetail Is Nothing AndAlso Row IsNot Nothing Then
                    Using DAI As New Artikel_Bestellung_ImportDef_DetailsTableAdapter
                        objDTDefDetail = DAI.GetDataByKopfID(Row.ID)
                    End Using
                End If
                Return objDTDefDetail
            End Get
        End Property

        Public Property Bezeichnung As String
            Get
                Return Row.Bezeichnung
            End Get
            Set(value As String)
                Row.Bezeichnung = value
                PropertyChanged("Bezeichnung")
            End Set
        End Property

        ''' <summary>
        ''' Setting Format also raises EingabeFormat, because that text property is computed from
        ''' it.
        ''' </summary>
        Public Property Format As Byte
            Get
                Return Row.Format
            End Get
            Set(value As Byte)
                Row.Format = value
                PropertyChanged("Format")
                PropertyChanged("EingabeFormat")
            End Set
        End Property
        ''' <summary>
        ''' Every Format value reads as "Excel". Writing "Excel" in any letter case sets Format to
        ''' 0, and any other text is ignored. StartImport only imports when Format is 0.
        ''' </summary>
        Public Property EingabeFormat As String
            Get
                Select Case Format
                    Case 0
                        Return "Excel"
                    Case Else
                        Return "Excel"
                End Select
            End Get
            Set(value As String)
                Select Case value
                    Case "Excel"
                        Format = 0
                End Select
            End Set
        End Property

        Public Property ColumnSep As String
            Get
                Return Row.ColumnSep
            End Get
            Set(value As String)
                Row.ColumnSep = value
                PropertyChanged("ColumnSep")
            End Set
        End Property

        Public Property StringSep As String
            Get
                Return Row.StringSep
            End Get
            Set(value As String)
                Row.StringSep = value
                PropertyChanged("StringSep")
            End Set
        End Property

        ''' <summary>
        ''' Fallback supplier for the ordered-quantity pass of BestellvorgaengeAnlegen when a line
        ''' has no LieferantNr.
        ''' </summary>
        Public Property VorgabeLieferantNr As Integer
            Get
                Return Row.VorgabeLieferantNr
            End Get
            Set(value As Integer)
                Row.VorgabeLieferantNr = value
                PropertyChanged("VorgabeLieferantNr")
            End Set
        End Property

        Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        ''' <summary>
        ''' Raises the interface's PropertyChanged event, which is declared privately as
        ''' CallPropertyChanged, so setters and outside code can signal a change by property name.
        ''' </summary>
        Public Sub PropertyChanged(Name As String)
            RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
        End Sub

        Dim objImportSpez As System.Collections.ObjectModel.ObservableCollection(Of ImportSpaltenZuordnung)
        ''' <summary>
        ''' Built once on first read. The detail rows are loaded by Row.ID into objDTDefDetail,
        ''' replacing any table DTDefDetail loaded earlier, and each row is wrapped in an
        ''' ImportSpaltenZuordnung. The CollectionChanged handler is attached only after filling, so
        ''' the initial adds do not create rows. Later adds and removes are mirrored into
        ''' objDTDefDetail by ImportColChanged.
        ''' </summary>
        Public ReadOnly Property ImportSpez As System.Collections.ObjectModel.ObservableCollection(Of ImportSpaltenZuordnung)
            Get
                If objImportSpez Is Nothing Then
                    objImportSpez = New System.Collections.ObjectModel.ObservableCollection(Of ImportSpaltenZuordnung)
                    'Daten laden
                    Using DAI As New Artikel_Bestellung_ImportDef_DetailsTableAdapter

                        objDTDefDetail = DAI.GetDataByKopfID(Row.ID)
                    End Using
                    For Each U In objDTDefDetail.Rows
                        objImportSpez.Add(New ImportSpaltenZuordnung(U))
                    Next
                    AddHandler objImportSpez.CollectionChanged, AddressOf ImportColChanged
                End If
                Return objImportSpez
            End Get
        End Property
        ''' <summary>
        ''' Keeps objDTDefDetail in step with ImportSpez. An added mapping without a row gets a new
        ''' detail row for this header's ID, with an empty header and target 0. A removed mapping
        ''' has its row marked with Delete. The added-items branch is tested first, so a Replace,
        ''' which carries both lists, only handles the new item. The changes are made in the
        ''' DataTable only.
        ''' </summary>
        Private Sub ImportColChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
            If e.NewItems IsNot Nothing AndAlso e.NewItems.Count > 0 Then
                For Each O As ImportSpaltenZuordnung In e.NewItems
                    If O.Row Is Nothing Then
                        O.Row = objDTDefDetail.AddArtikel_Bestellung_ImportDef_DetailsRow(Row.ID, "", 0)
                    End If
                Next
            ElseIf e.OldItems IsNot Nothing Then
                For Each o As ImportSpaltenZuordnung In e.OldItems
                    If o.Row IsNot Nothing Then
                        o.Row.Delete()
                    End If
                Next
            End If

        End Sub

        ''' <summary>
        ''' gebundene Tabellenreihe
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property Row As tblArtikel_Bestellung_ImportDef.Artikel_Bestellung_ImportDefRow
        Public Sub New(ByVal _Row As tblArtikel_Bestellung_ImportDef.Artikel_Bestellung_ImportDefRow)
            Row = _Row
        End Sub
    End Class


    ''' <summary>
    ''' Created in StartImport and used by ArtikelsatzPruefen, so every caller of that function
    ''' needs StartImport to have run on this instance.
    ''' </summary>
    Protected objDAArtikel As tblArtikelTableAdapters.ArtikelTableAdapter
    Protected objDAArtikelEinkauf As tblArtikel_EinkaufTableAdapters.Artikel_EinkaufTableAdapter

    ''' <summary>
    ''' Staging lines filled by WorksheetInTempTabelle and read by ArtikeldatenAbgleichen and
    ''' BestellvorgaengeAnlegen; each StartImport replaces it with a new empty table.
    ''' </summary>
    Protected objDTBest As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungDataTable
    Protected objDTFilial As tblL_Artikel_Schnellwareneingang_Filialen.L_Artikel_Schnellwareneingang_FilialenDataTable
    ''' <summary>
    ''' Holds the definition headers loaded by ListeBestellPosOptionen.
    ''' </summary>
    Protected objDTDefKopf As tblArtikel_Bestellung_ImportDef.Artikel_Bestellung_ImportDefDataTable

    ''' <summary>
    ''' Excel instance and workbook of the running import; StartImport closes and clears both when
    ''' it ends.
    ''' </summary>
    Protected objExcel As Excel.Application
    Protected objWrkBk As Excel.Workbook
    Private strMAKuerzel As String
    ''' <summary>
    ''' Written, cut to 20 characters, into UnserZeichen of every order position that
    ''' BestellvorgaengeAnlegen creates.
    ''' </summary>
    Public Property MAKuerzel As String
        Get
            Return strMAKuerzel
        End Get
        Set(value As String)
            strMAKuerzel = value
            PropertyChanged("MAKuerzel")
        End Set
    End Property
    ''' <summary>
    ''' Built on first read and kept; it holds the Abholdatum member keyed by its name.
    ''' </summary>
    Public ReadOnly Property Zielfelder As Collection
        Get
            If objZielfelder Is Nothing Then
                objZielfelder = New Collection
                objZielfelder.Add(TypSchnellwareneingangZielfeld.Abholdatum, "Abholdatum")

            End If
            Return objZielfelder
        End Get
    End Property

    Private objZielfelder As Collection

    Private intVorgabeLieferantNr As Integer
    ''' <summary>
    ''' Default supplier for ArtikelsatzPruefen and for the delivered-quantity pass of
    ''' BestellvorgaengeAnlegen when a line has no LieferantNr. The ordered-quantity pass uses the
    ''' definition's own VorgabeLieferantNr instead.
    ''' </summary>
    Public Property VorgabeLieferantNr As Integer
        Get
            Return intVorgabeLieferantNr
        End Get
        Set(value As Integer)
            intVorgabeLieferantNr = value
            PropertyChanged("VorgabeLieferantNr")
        End Set
    End Property

    ''' <summary>
    ''' Rückgabeparameter der Auwahl-Funktion
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property GewaehlteImportEinstellung As ImportBestellPosOption
        Get
            Return objGewaehlteImportEinstellung
        End Get
        Set(value As ImportBestellPosOption)
            objGewaehlteImportEinstellung = value
            PropertyChanged("GewaehlteImportEinstellung")
        End Set
    End Property
    Private objGewaehlteImportEinstellung As ImportBestellPosOption

    ''' <summary>
    ''' Rückgabeparameter der Auwahl-Funktion
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property GewaehlteOptionEinstellung As ImportBestellPosOption
        Get
            Return objGewaehlteOptionEinstellung
        End Get
        Set(value As ImportBestellPosOption)
            objGewaehlteOptionEinstellung = value
            PropertyChanged("GewaehlteOptionEinstellung")
        End Set
    End Property
    Private objGewaehlteOptionEinstellung As ImportBestellPosOption
    ''' <summary>
    ''' Loads all definition headers once on first read into objDTDefKopf and wraps each in an
    ''' ImportBestellPosOption; this instance does not see later database changes.
    ''' </summary>
    Public ReadOnly Property ListeBestellPosOptionen As System.Collections.ObjectModel.ObservableCollection(Of ImportBestellPosOption)
        Get
            If objListeBestellPosOptionen Is Nothing Then
                objListeBestellPosOptionen = New System.Collections.ObjectModel.ObservableCollection(Of ImportBestellPosOption)
                'Daten laden

                Using DAI As New Artikel_Bestellung_ImportDefTableAdapter
                    objDTDefKopf = DAI.GetData

                    For Each U In objDTDefKopf.Rows
                        objListeBestellPosOptionen.Add(New ImportBestellPosOption(U))
                    Next
                End Using
            End If
            Return objListeBestellPosOptionen
        End Get
    End Property
    Private objListeBestellPosOptionen As System.Collections.ObjectModel.ObservableCollection(Of ImportBestellPosOption)
    Private objBestellImportOptionen As ImportBestellPosOption

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Returns the member name for a target field, e.g. NettoEK gives "NettoEK"; a value with no
    ''' member gives Nothing.
    ''' </summary>
    Protected Shared Function GetColumnName(ByVal section As TypSchnellwareneingangZielfeld) As String
        Return [Enum].GetName(GetType(TypSchnellwareneingangZielfeld), section)
    End Function

    ''' <summary>
    ''' Copies the data rows of one sheet into objDTBest and saves them to the staging table. Row 1
    ''' holds the column headers, which are matched to the definition's mappings. Each later row
    ''' becomes one staged line, up to the first row with an empty column A.
    ''' </summary>
    Private Sub WorksheetInTempTabelle(ByVal objSheet As Excel.Worksheet, ByVal UseImportDef As ImportBestellPosOption)
        Dim intCol As Integer = 2
        Dim strFormula As String


        Dim objImportZuordnung As ImportSpaltenZuordnung
        Dim objTmpRow As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungRow
        Dim objFilialenRow As tblL_Artikel_Schnellwareneingang_Filialen.L_Artikel_Schnellwareneingang_FilialenRow = Nothing
        Dim GroupedImports As New Collection
        Dim GroupImportList As Collection
        Dim u As Integer

        ' Groups mapped entries by header text so that one sheet column can feed several target
        ' fields. The same "K" prefix is used when looking up. Collection keys compare
        ' case-insensitively, so "titel" and "Titel" share a group.
        For Each objImportZuordnung In UseImportDef.ImportSpez
            If objImportZuordnung.Zielfeld > 0 Then
                If GroupedImports.Contains("K" & objImportZuordnung.ColumnHeader) Then
                    GroupImportList = GroupedImports("K" & objImportZuordnung.ColumnHeader)
                Else
                    GroupImportList = New Collection
                    GroupedImports.Add(GroupImportList, "K" & objImportZuordnung.ColumnHeader)
                End If
                GroupImportList.Add(objImportZuordnung)
            End If
        Next


        ' Scans the header row from column 1 and stops at the first empty cell, so a header after
        ' a blank column is never matched. For example, headers EAN, Menge, blank, Titel leave the
        ' Titel mappings unplaced. Each matching mapping gets the column number, and when a header
        ' appears twice the later column wins.
        intCol = 1

        Try
            Do While objSheet.Cells(1, intCol).Text <> ""
                If GroupedImports.Contains("K" & objSheet.Cells(1, intCol).Text) Then
                    GroupImportList = GroupedImports("K" & objSheet.Cells(1, intCol).Text)
                    For Each objImportZuordnung In GroupImportList
                        objImportZuordnung.SpaltenNr = intCol
                    Next
                End If

                intCol += 1
            Loop
        Catch ex As Exception
            MsgBox("F1:" & ex.Message)
        End Try

        Using DAInsert As New TMPArtikel_Bestellung_SchnellerfassungTableAdapter
            u = Quatero.Basis.Datentypen.UtilInt.NZ(DAInsert.MaxLfdNr(Belletra.Basis.Variables.GlobalVar.ProgID))
        End Using

        ' intCol serves as the row index here: data starts in row 2 and ends before the first row
        ' whose column A shows empty text.
        intCol = 2
        Try
            Do While objSheet.Cells(intCol, 1).Text <> ""
                ' Any error while building this line shows a message and skips only this line. u
                ' has already been incremented, so a skipped line leaves a gap in LfdNr.
                Try
                    objTmpRow = objDTBest.NewTMPArtikel_Bestellung_SchnellerfassungRow
                    objTmpRow.ProgID = Belletra.Basis.Variables.GlobalVar.ProgID
                    u += 1
                    objTmpRow.LfdNr = u

                    For Each GroupImportList In GroupedImports
                        For Each objImportZuordnung In GroupImportList
                            Try
                                ' Formula returns the formula text for a computed cell and the
                                ' entered constant otherwise. A computed cell therefore yields
                                ' text starting with "=", which fails the IsNumeric and IsDate
                                ' checks and leaves those fields unset.
                                strFormula = objSheet.Cells(intCol, objImportZuordnung.SpaltenNr).Formula
                            Catch ex As Exception
                                MsgBox("F " & intCol & "," & objImportZuordnung.SpaltenNr & " " & ex.Message)
                            End Try
                            ' Numeric and date targets are only set when the text parses;
                            ' otherwise the field keeps its default. Text targets are cut with
                            ' Left to the lengths shown. The three blockieren flags use
                            ' Convert.ToBoolean, which accepts only True or False text in any
                            ' case. Any other text, an empty cell included, throws, and the
                            ' per-line handler drops the line.
                            Select Case objImportZuordnung.Zielfeld
                                Case TypSchnellwareneingangZielfeld.BestellNr
                                    objTmpRow.BestellNr = strFormula
                                Case TypSchnellwareneingangZielfeld.KNVNummer
                                    objTmpRow.KNVNr = strFormula
                                Case TypSchnellwareneingangZielfeld.BratavanNr
                                    objTmpRow.BratavanNr = strFormula
                                Case TypSchnellwareneingangZielfeld.EigeneArtikelNummer
                                    objTmpRow.EigeneArtikelNummer = Left(strFormula, 15)
                                Case TypSchnellwareneingangZielfeld.Menge
                                    If IsNumeric(strFormula) Then
                                        objTmpRow.Menge = Val(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.Matchcode
                                    objTmpRow.Matchcode = Left(strFormula, 50)
                                Case TypSchnellwareneingangZielfeld.Titel
                                    objTmpRow.Titel = strFormula
                                Case TypSchnellwareneingangZielfeld.Rabatt
                                    If IsNumeric(strFormula) Then
                                        objTmpRow.Rabatt = Val(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.NettoEK
                                    If IsNumeric(strFormula) Then
                                        objTmpRow.NettoEK = Val(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.BruttoEK
                                    If IsNumeric(strFormula) Then
                                        objTmpRow.BruttoEK = Val(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.VK
                                    If IsNumeric(strFormula) Then
                                        objTmpRow.VK = Val(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.MWST
                                    objTmpRow.MWST = strFormula
                                Case TypSchnellwareneingangZielfeld.LieferantNr
                                    If IsNumeric(strFormula) Then
                                        objTmpRow.LieferantNr = Convert.ToInt32(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.MinBestand
                                    If IsNumeric(strFormula) Then
                                        objTmpRow.MinBestand = Convert.ToDouble(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.MaxBestand
                                    If IsNumeric(strFormula) Then
                                        objTmpRow.MaxBestand = Convert.ToDouble(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.Warengruppe
                                    objTmpRow.Warengruppe = Left(strFormula, 6)
                                Case TypSchnellwareneingangZielfeld.WarGrIndex
                                    objTmpRow.WarGrIndex = Left(strFormula, 1)
                                Case TypSchnellwareneingangZielfeld.Partie
                                    If IsNumeric(strFormula) Then
                                        objTmpRow.Partie = Convert.ToDouble(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.RRDatum
                                    If IsDate(strFormula) Then
                                        objTmpRow.RRDatum = Convert.ToDateTime(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.RRMenge
                                    If IsNumeric(strFormula) Then
                                        objTmpRow.RRMenge = Val(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.Meldenummer
                                    objTmpRow.Meldenummer = strFormula
                                Case TypSchnellwareneingangZielfeld.LSNr
                                    objTmpRow.LSNr = strFormula
                                Case TypSchnellwareneingangZielfeld.LSNr_PosNr
                                    objTmpRow.LSNr_PosNr = Left(strFormula, 50)
                                Case TypSchnellwareneingangZielfeld.VK_blockieren
                                    objTmpRow.VK_blockieren = Convert.ToBoolean(strFormula)
                                Case TypSchnellwareneingangZielfeld.Warengruppe_blockieren
                                    objTmpRow.Warengruppe_blockieren = Convert.ToBoolean(strFormula)
                                Case TypSchnellwareneingangZielfeld.Matchcode_blockieren
                                    objTmpRow.Matchcode_blockieren = Convert.ToBoolean(strFormula)
                                Case TypSchnellwareneingangZielfeld.Referenznummer
                                    objTmpRow.Referenznummer = Left(strFormula, 10)
                                Case TypSchnellwareneingangZielfeld.ZuvielGelieferteAuchBuchen
                                Case TypSchnellwareneingangZielfeld.Abholdatum
                                    If IsDate(strFormula) Then
                                        objTmpRow.Abholdatum = Convert.ToDateTime(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.Bestelldatum
                                    If IsDate(strFormula) Then
                                        objTmpRow.BestellDatum = Convert.ToDateTime(strFormula)
                                    End If
                                Case TypSchnellwareneingangZielfeld.Verlag
                                    objTmpRow.Verlag = Left(strFormula, 50)
                                Case TypSchnellwareneingangZielfeld.VerkehrsNr_Absender
                                    objTmpRow.VerkehrsNr_Absender = Left(strFormula, 10)
                                Case TypSchnellwareneingangZielfeld.EAN
                                    objTmpRow.ISBN = strFormula
                            End Select


                        Next
                    Next
                    ' Fills whichever purchase price is missing from the other, using the VAT code
                    ' in MWST: code 1 uses GlobalVar.Mwst_Voll, code 2 Mwst_Halb, and any other
                    ' code leaves both as they are. For example, BruttoEK 10.70 with code 2 and a
                    ' Mwst_Halb of 0.07 gives NettoEK 10.70 / 1.07 = 10.00. When both prices are
                    ' given, neither is touched. CDbl on MWST text that is not numeric throws and
                    ' drops the line.
                    If objTmpRow.BruttoEK <> 0 AndAlso objTmpRow.NettoEK = 0 Then
                        If CDbl(objTmpRow.MWST) = 1 Then
                            objTmpRow.NettoEK = objTmpRow.BruttoEK / (1 + Belletra.Basis.Variables.GlobalVar.Mwst_Voll)
                        ElseIf CDbl(objTmpRow.MWST) = 2 Then
                            objTmpRow.NettoEK = objTmpRow.BruttoEK / (1 + Belletra.Basis.Variables.GlobalVar.Mwst_Halb)
                        End If
                    ElseIf objTmpRow.NettoEK <> 0 AndAlso objTmpRow.BruttoEK = 0 Then
                        If CDbl(objTmpRow.MWST) = 1 Then
                            objTmpRow.BruttoEK = objTmpRow.NettoEK * (1 + Belletra.Basis.Variables.GlobalVar.Mwst_Voll)
                        ElseIf CDbl(objTmpRow.MWST) = 2 Then
                            objTmpRow.BruttoEK = objTmpRow.NettoEK * (1 + Belletra.Basis.Variables.GlobalVar.Mwst_Halb)
                        End If
                    End If
                    ' Derives the discount as a fraction when none was imported: BruttoEK 6 and VK
                    ' 10 give 1 - 0.6 = 0.4.
                    If objTmpRow.BruttoEK <> 0 AndAlso objTmpRow.VK <> 0 AndAlso objTmpRow.Rabatt = 0 Then
                        objTmpRow.Rabatt = 1 - (objTmpRow.BruttoEK / objTmpRow.VK)
                    End If
                    Try
                        objDTBest.AddTMPArtikel_Bestellung_SchnellerfassungRow(objTmpRow)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                Catch ex As Exception
                    MsgBox("F: " & ex.Message)
                End Try
                intCol += 1
            Loop
        Catch ex As Exception
            ' Reached when reading column A fails: the loop ends, and the Update below still saves
            ' the lines added so far.
            MsgBox("F2:" & ex.Message)
        End Try

        ' Writes all added lines of objDTBest to the staging table in one Update.
        Using DAInsert As New TMPArtikel_Bestellung_SchnellerfassungTableAdapter
            DAInsert.Update(objDTBest)
        End Using
    End Sub

    ''' <summary>
    ''' Runs ArtikelsatzPruefen for each staged line, which finds or creates the article and updates
    ''' it, then stores the article ident in the line and saves the staging table.
    ''' ArtikelsatzPruefen returns a row whenever it does not throw, so the Update runs whenever the
    ''' table has lines.
    ''' </summary>
    Private Sub ArtikeldatenAbgleichen(ByVal QuellTabelle As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungDataTable)
        Dim objArtikelSatz As tblArtikel.ArtikelRow
        Dim blnUpdate As Boolean

        For Each objImportcheckRow In QuellTabelle
            objArtikelSatz = ArtikelsatzPruefen(objImportcheckRow)
            If objArtikelSatz IsNot Nothing Then
                objImportcheckRow.Artikelident = objArtikelSatz.Artikelident
                blnUpdate = True
            End If
        Next

        If blnUpdate Then
            Using DAUPD As New TMPArtikel_Bestellung_SchnellerfassungTableAdapter

                DAUPD.Update(QuellTabelle)
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Turns the staged lines into supplier order processes and positions in two passes over
    ''' objDTBest, the table StartImport filled. The first pass takes lines with MengeGeliefert
    ''' above 0, the second lines with Menge above 0, each sorted by LieferantNr. A line with both
    ''' quantities above 0 gets a position in each pass. Each process header is saved as soon as a
    ''' line touches it, while positions are only added to the DBDaten.AppDaten detail table and
    ''' saved together at the end.
    ''' </summary>
    Public Sub BestellvorgaengeAnlegen(ByVal QuellTabelle As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungDataTable, ByVal UseImportDef As ImportBestellPosOption)
        Dim objBestelluebersichtsRow As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow
        Dim objBestellposRow As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow
        Dim objArtikelsatz As tblArtikel.ArtikelRow
        ' Caches one process header per supplier, keyed "K" plus the supplier number, and is
        ' shared by both passes.
        Dim colBestellungen As New Collection
        Dim lstImportRows As List(Of tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungRow)

        lstImportRows = (From s In objDTBest Where s.MengeGeliefert > 0 Select s Order By s.LieferantNr).ToList
        For Each objImportcheckRow In lstImportRows
            ' A line without supplier falls back to the class's VorgabeLieferantNr in this pass.
            ' The first line of a supplier fetches or creates its process with kind "LL", and
            ' later lines reuse the cached row.
            If objImportcheckRow.LieferantNr > 0 Then
                If colBestellungen.Contains("K" & objImportcheckRow.LieferantNr) Then
                    objBestelluebersichtsRow = colBestellungen("K" & objImportcheckRow.LieferantNr)
                Else
                    objBestelluebersichtsRow = DBDaten.AppDaten.CheckBestellvorgangBei(objImportcheckRow.LieferantNr, "LL", False)
                    colBestellungen.Add(objBestelluebersichtsRow, "K" & objImportcheckRow.LieferantNr)
                End If
            Else
                If colBestellungen.Contains("K" & VorgabeLieferantNr) Then
                    objBestelluebersichtsRow = colBestellungen("K" & VorgabeLieferantNr)
                Else
                    objBestelluebersichtsRow = DBDaten.AppDaten.CheckBestellvorgangBei(VorgabeLieferantNr, "LL", False)
                    colBestellungen.Add(objBestelluebersichtsRow, "K" & VorgabeLieferantNr)
                End If
            End If


            ' Every line of a supplier that carries a BestellDatum overwrites the header's date,
            ' so the last such line in sorted order wins. The header is saved once per line.
            If Not objImportcheckRow.IsBestellDatumNull Then objBestelluebersichtsRow.BestellDatum = objImportcheckRow.BestellDatum

            objBestelluebersichtsRow.AnlageDatum = Date.Now
            Dim DBest As New Artikel_LieferantBestellungenTableAdapter
            DBest.Update(objBestelluebersichtsRow)
            DBest = Nothing

            ' Runs the article lookup again, which also rewrites the article from the line's data,
            ' before the article's ISBN, ident and VK are copied into the position.
            objArtikelsatz = ArtikelsatzPruefen(objImportcheckRow)

            objBestellposRow = DBDaten.AppDaten.Artikel_LieferantBestellungen_Details.NewArtikel_LieferantBestellungen_DetailsRow
            objBestellposRow.VorgangNr = objBestelluebersichtsRow.VorgangNr
            ' The position number is one above the highest existing number of the process.
            objBestellposRow.LfdNr = DBDaten.AppDaten.BestellPositionenMaxLfdNummer(objBestelluebersichtsRow.VorgangNr) + 1
            objBestellposRow.ErfasstDatum = Date.Now
            objBestellposRow.UnserZeichen = Left(MAKuerzel, 20)
            objBestellposRow.ErledigtDatum = #1/1/1900#
            objBestellposRow.RemittierbarBis = #1/1/1900#
            objBestellposRow.BestellSchlüssel = Left(objArtikelsatz.ISBN, 13)
            objBestellposRow.Artikelident = objArtikelsatz.Artikelident
            objBestellposRow.Einzelpreis = objArtikelsatz.VK
            objBestellposRow.Rabatt = objImportcheckRow.Rabatt

            ' In this pass the delivered quantity counts as both ordered and assigned.
            objBestellposRow.Menge = objImportcheckRow.MengeGeliefert
            objBestellposRow.MengeZugewiesen = objImportcheckRow.MengeGeliefert
            objBestellposRow.Abholername = ""

            DBDaten.AppDaten.Artikel_LieferantBestellungen_Details.AddArtikel_LieferantBestellungen_DetailsRow(objBestellposRow)
        Next

        lstImportRows = (From s In objDTBest Where s.Menge > 0 Select s Order By s.LieferantNr).ToList
        For Each objImportcheckRow In lstImportRows
            ' This pass falls back to the definition's VorgabeLieferantNr and asks for kind "BE".
            ' colBestellungen is shared with the first pass, so a supplier that already got a
            ' process there reuses that one here.
            If objImportcheckRow.LieferantNr > 0 Then
                If colBestellungen.Contains("K" & objImportcheckRow.LieferantNr) Then
                    objBestelluebersichtsRow = colBestellungen("K" & objImportcheckRow.LieferantNr)
                Else
                    objBestelluebersichtsRow = DBDaten.AppDaten.CheckBestellvorgangBei(objImportcheckRow.LieferantNr, "BE", False)
                    colBestellungen.Add(objBestelluebersichtsRow, "K" & objImportcheckRow.LieferantNr)
                End If
            Else
                If colBestellungen.Contains("K" & UseImportDef.VorgabeLieferantNr) Then
                    objBestelluebersichtsRow = colBestellungen("K" & UseImportDef.VorgabeLieferantNr)
                Else
                    objBestelluebersichtsRow = DBDaten.AppDaten.CheckBestellvorgangBei(UseImportDef.VorgabeLieferantNr, "BE", False)
                    colBestellungen.Add(objBestelluebersichtsRow, "K" & UseImportDef.VorgabeLieferantNr)
                End If
            End If

            If Not objImportcheckRow.IsBestellDatumNull Then objBestelluebersichtsRow.BestellDatum = objImportcheckRow.BestellDatum

            objBestelluebersichtsRow.AnlageDatum = Date.Now
            Dim DBest As New Artikel_LieferantBestellungenTableAdapter
            DBest.Update(objBestelluebersichtsRow)
            DBest = Nothing

            objArtikelsatz = ArtikelsatzPruefen(objImportcheckRow)

            objBestellposRow = DBDaten.AppDaten.Artikel_LieferantBestellungen_Details.NewArtikel_LieferantBestellungen_DetailsRow
            objBestellposRow.VorgangNr = objBestelluebersichtsRow.VorgangNr
                objBestellposRow.LfdNr = DBDaten.AppDaten.BestellPositionenMaxLfdNummer(objBestelluebersichtsRow.VorgangNr) + 1
                objBestellposRow.ErfasstDatum = Date.Now
                objBestellposRow.UnserZeichen = Left(MAKuerzel, 20)
                objBestellposRow.ErledigtDatum = #1/1/1900#
                objBestellposRow.RemittierbarBis = #1/1/1900#
                objBestellposRow.BestellSchlüssel = Left(objArtikelsatz.ISBN, 13)
                objBestellposRow.Artikelident = objArtikelsatz.Artikelident
                objBestellposRow.Einzelpreis = objArtikelsatz.VK
                objBestellposRow.Rabatt = objImportcheckRow.Rabatt

                ' Ordered quantity only; nothing is assigned yet.
                objBestellposRow.Menge = objImportcheckRow.Menge
                objBestellposRow.MengeZugewiesen = 0
                objBestellposRow.Abholername = ""

                DBDaten.AppDaten.Artikel_LieferantBestellungen_Details.AddArtikel_LieferantBestellungen_DetailsRow(objBestellposRow)
        Next

        ' Saves all positions added in both passes at once.
        DBDaten.AppDaten.SaveArtikel_LieferantBestellungen_Details()

    End Sub

    ''' <summary>
    ''' Finds the article for a staged line in this order, stopping at the first hit: EAN as given,
    ''' EAN without hyphens, FormatISBN form, KNV number, Bratavan number, order number at the
    ''' supplier, own article number, matchcode. Several hits use the first row; no hit creates a
    ''' new article. The line's data is then written onto the article, and purchase rows are created
    ''' or updated for every supplier number that did not find it.
    ''' </summary>
    Private Function ArtikelsatzPruefen(ByVal objR As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungRow) As tblArtikel.ArtikelRow
        Dim objEANPruefung As New LiBraSBiblio.clsEAN
        Dim objArtikelsatz As tblArtikel.ArtikelRow
        Dim objArtikelsaetze As tblArtikel.ArtikelDataTable = Nothing
        Dim objArtikel_EinkaufsSaetze As tblArtikel_Einkauf.Artikel_EinkaufDataTable = Nothing
        Dim blnNeu As Boolean
        Dim blnUseKNV As Boolean = False
        Dim blnUseBratavan As Boolean = False
        Dim blnUseBest As Boolean = False
        Dim objEinkaufRow As tblArtikel_Einkauf.Artikel_EinkaufRow

        ' EAN lookup tries the exact text first, then the text without hyphens (only when it
        ' contains any), then the FormatISBN form (only when WhichKey returns 1). With an empty
        ' ISBN, objArtikelsaetze stays Nothing, which the following checks allow for.
        If objR.ISBN <> "" Then
            objArtikelsaetze = objDAArtikel.GetDataByEAN(objR.ISBN)
            If objArtikelsaetze.Rows.Count = 0 Then
                If objR.ISBN.Replace("-", "") <> objR.ISBN Then
                    objArtikelsaetze = objDAArtikel.GetDataByEAN(objR.ISBN.Replace("-", ""))
                End If
            End If
            If objArtikelsaetze.Rows.Count = 0 Then
                Select Case objEANPruefung.WhichKey(objR.ISBN, False)
                    Case 1
                        objArtikelsaetze = objDAArtikel.GetDataByEAN(objEANPruefung.FormatISBN(objR.ISBN))
                    Case Else

                End Select
            End If
        End If

        ' Each following key is tried only while nothing has been found. The blnUse flags record
        ' which supplier number found the article, so that its purchase row is not rewritten
        ' further down.
        If (objArtikelsaetze Is Nothing OrElse objArtikelsaetze.Count = 0) AndAlso objR.KNVNr <> "" Then
            objArtikelsaetze = objDAArtikel.GetDataByLieferantNr_TitelNr(Belletra.Basis.Variables.GlobalVar.KNV_AdressNr, objR.KNVNr)
            blnUseKNV = objArtikelsaetze.Count > 0
        End If

        If (objArtikelsaetze Is Nothing OrElse objArtikelsaetze.Count = 0) AndAlso objR.BratavanNr <> "" Then
            objArtikelsaetze = objDAArtikel.GetDataByLieferantNr_TitelNr(Belletra.Basis.Variables.GlobalVar.Bratavan_AdressNr, objR.BratavanNr)
            blnUseBratavan = objArtikelsaetze.Count > 0
        End If


        ' The order number is searched at the line's supplier, or at VorgabeLieferantNr when the
        ' line has none.
        If (objArtikelsaetze Is Nothing OrElse objArtikelsaetze.Count = 0) AndAlso objR.BestellNr <> "" Then
            If objR.LieferantNr > 0 Then
                objArtikelsaetze = objDAArtikel.GetDataByLieferantNr_TitelNr(objR.LieferantNr, objR.BestellNr)
            ElseIf VorgabeLieferantNr > 0 Then
                objArtikelsaetze = objDAArtikel.GetDataByLieferantNr_TitelNr(VorgabeLieferantNr, objR.BestellNr)
            End If
            blnUseBest = objArtikelsaetze.Count > 0
        End If


        If (objArtikelsaetze Is Nothing OrElse objArtikelsaetze.Count = 0) AndAlso objR.EigeneArtikelNummer <> "" Then
            objArtikelsaetze = objDAArtikel.GetDataByEigeneArtikelNummer(objR.EigeneArtikelNummer)
        End If

        If (objArtikelsaetze Is Nothing OrElse objArtikelsaetze.Count = 0) AndAlso objR.Matchcode <> "" Then
            objArtikelsaetze = objDAArtikel.GetDataByMatchcode(objR.Matchcode)
        End If

        ' A new article gets its number from clsArtikel.NeueArtikelnummer, stock 0 and kind 0, and
        ' is active and orderable. It is added to the result table so that the Update below
        ' inserts it.
        If objArtikelsaetze.Rows.Count = 0 Then
            objArtikelsatz = objArtikelsaetze.NewArtikelRow
            objArtikelsatz.Artikelnummer = clsArtikel.NeueArtikelnummer()
            objArtikelsatz.Bestand = 0
            objArtikelsatz.ArtikelArt = 0
            objArtikelsatz.Aktiv = True
            objArtikelsatz.Bestellen = True
            objArtikelsaetze.AddArtikelRow(objArtikelsatz)
        Else
            objArtikelsatz = objArtikelsaetze.Rows(0)
        End If
        ' ISBN and ISBN_Text are always overwritten from the line, ISBN without hyphens, even when
        ' another key found the article.
        objArtikelsatz.ISBN = Replace(objR.ISBN, "-", "")
        objArtikelsatz.ISBN_Text = objEANPruefung.FormatISBN(objR.ISBN)
        If Not objR.IsEigeneArtikelNummerNull AndAlso objR.EigeneArtikelNummer <> "" Then
            objArtikelsatz.EigeneArtikelNummer = objR.EigeneArtikelNummer
        End If

        If Not objR.IsTitelNull AndAlso objR.Titel <> "" Then
            objArtikelsatz.Bezeichnung = objR.Titel
        End If
        ' The article's existing block flag decides whether the matchcode is taken, and only after
        ' that is the flag replaced by the line's. For example, an article that was blocked, read
        ' with a line whose flag is off, keeps its matchcode this time but is open on the next
        ' import. Warengruppe and WarGrIndex follow the same order and only take non-empty values.
        If Not objArtikelsatz.Matchcode_Blockieren Then
            objArtikelsatz.Matchcode = objR.Matchcode
        End If
        objArtikelsatz.Matchcode_Blockieren = objR.Matchcode_blockieren

        If Not objArtikelsatz.Warengruppe_Blockieren Then
            If objR.Warengruppe <> "" Then objArtikelsatz.Warengruppe = objR.Warengruppe
            If objR.WarGrIndex <> "" Then objArtikelsatz.WarGrIndex = objR.WarGrIndex
        End If
        objArtikelsatz.Warengruppe_Blockieren = objR.Warengruppe_blockieren

        ' Stock limits and VK are taken only when the line sets them (above 0, or non-zero for
        ' VK); MWST is always overwritten.
        If objR.MinBestand > 0 Then objArtikelsatz.MIN_Bestand = objR.MinBestand
        If objR.MaxBestand > 0 Then objArtikelsatz.Max_Bestand = objR.MaxBestand

        If objR.VK <> 0 Then objArtikelsatz.VK = objR.VK

        objArtikelsatz.MWST = objR.MWST

        ' Saves the article first, because the purchase rows below use its Artikelident.
        objDAArtikel.Update(objArtikelsatz)
        objR.Artikelident = objArtikelsatz.Artikelident

        ' For each supplier number on the line that did not find the article, the purchase row for
        ' that article and supplier is fetched or created. A new row gets ARTGRP "3". TitelNr and
        ' BestellNr are set to the number, LetzterEintrag is stamped, and the row is saved.
        If objR.KNVNr <> "" AndAlso Not blnUseKNV Then
            objArtikel_EinkaufsSaetze = objDAArtikelEinkauf.GetDataBy(objArtikelsatz.Artikelident, Belletra.Basis.Variables.GlobalVar.KNV_AdressNr)
            If objArtikel_EinkaufsSaetze.Count = 0 Then
                objEinkaufRow = objArtikel_EinkaufsSaetze.NewArtikel_EinkaufRow
                objEinkaufRow.Artikelident = objArtikelsatz.Artikelident
                objEinkaufRow.LieferantNr = Belletra.Basis.Variables.GlobalVar.KNV_AdressNr
                objEinkaufRow.ARTGRP = "3"
                objArtikel_EinkaufsSaetze.AddArtikel_EinkaufRow(objEinkaufRow)
            Else
                objEinkaufRow = objArtikel_EinkaufsSaetze.Item(0)
            End If
            objEinkaufRow.TitelNr = objR.KNVNr
            objEinkaufRow.BestellNr = objR.KNVNr

            objEinkaufRow.LetzterEintrag = Date.Now
            objDAArtikelEinkauf.Update(objArtikel_EinkaufsSaetze)
        End If

        If objR.BratavanNr <> "" AndAlso Not blnUseBratavan Then
            objArtikel_EinkaufsSaetze = objDAArtikelEinkauf.GetDataBy(objArtikelsatz.Artikelident, Belletra.Basis.Variables.GlobalVar.Bratavan_AdressNr)
            If objArtikel_EinkaufsSaetze.Count = 0 Then
                objEinkaufRow = objArtikel_EinkaufsSaetze.NewArtikel_EinkaufRow
                objEinkaufRow.Artikelident = objArtikelsatz.Artikelident
                objEinkaufRow.LieferantNr = Belletra.Basis.Variables.GlobalVar.Bratavan_AdressNr
                objEinkaufRow.ARTGRP = "3"
                objArtikel_EinkaufsSaetze.AddArtikel_EinkaufRow(objEinkaufRow)
            Else
                objEinkaufRow = objArtikel_EinkaufsSaetze.Item(0)
            End If
            objEinkaufRow.BestellNr = objR.BratavanNr
            objEinkaufRow.TitelNr = objR.BratavanNr
            objEinkaufRow.LetzterEintrag = Date.Now
            objDAArtikelEinkauf.Update(objArtikel_EinkaufsSaetze)
        End If

        ' The line's LieferantNr wins over VorgabeLieferantNr: LieferantNr 0 with a default of 120
        ' gives 120, while LieferantNr 45 gives 45. Without either number, no purchase row is
        ' written.
        If objR.BestellNr <> "" AndAlso Not blnUseBest AndAlso (VorgabeLieferantNr > 0 OrElse objR.LieferantNr > 0) Then
            Dim intLieferantNr As Integer = VorgabeLieferantNr
            If objR.LieferantNr > 0 Then
                intLieferantNr = objR.LieferantNr
            End If
            objArtikel_EinkaufsSaetze = objDAArtikelEinkauf.GetDataBy(objArtikelsatz.Artikelident, intLieferantNr)
            If objArtikel_EinkaufsSaetze.Count = 0 Then
                objEinkaufRow = objArtikel_EinkaufsSaetze.NewArtikel_EinkaufRow
                objEinkaufRow.Artikelident = objArtikelsatz.Artikelident
                objEinkaufRow.LieferantNr = intLieferantNr
                objEinkaufRow.ARTGRP = "3"

                objArtikel_EinkaufsSaetze.AddArtikel_EinkaufRow(objEinkaufRow)
            Else
                objEinkaufRow = objArtikel_EinkaufsSaetze.Item(0)
            End If
            objEinkaufRow.TitelNr = objR.BestellNr
            objEinkaufRow.BestellNr = objR.BestellNr
            objEinkaufRow.LetzterEintrag = Date.Now
            objDAArtikelEinkauf.Update(objArtikel_EinkaufsSaetze)
        End If

        Return objArtikelsatz

    End Function

    ''' <summary>
    ''' Imports one Excel file with the given definition; only Format 0 is handled. A new Excel
    ''' instance opens the file, the active sheet is staged and its articles matched, and then the
    ''' workbook is closed and Excel quit. Errors inside the import are caught silently, so the
    ''' caller is not told about failures.
    ''' </summary>
    Public Sub StartImport(ByVal ExcelFilename As String, ByVal UseImportDef As ImportBestellPosOption)

        Try
            If UseImportDef.Format = 0 Then
                Try
                    objExcel = New [Excel].Application
                    objWrkBk = objExcel.Workbooks.Open(ExcelFilename)
                    objDAArtikel = New tblArtikelTableAdapters.ArtikelTableAdapter
                    objDAArtikelEinkauf = New tblArtikel_EinkaufTableAdapters.Artikel_EinkaufTableAdapter
                    objExcel.Visible = True
                    objDTBest = New tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungDataTable
                    ' Only the sheet that is active when the workbook opens is read.
                    WorksheetInTempTabelle(objExcel.ActiveSheet, UseImportDef)
                    ArtikeldatenAbgleichen(objDTBest)
                Catch ex As Exception

                End Try
                ' Runs after the inner Try, so the workbook is closed and Excel quit even when
                ' staging or matching threw.
                If Not objExcel Is Nothing Then
                    objWrkBk.Close()
                    objExcel.Quit()
                    objExcel = Nothing
                    objWrkBk = Nothing
                End If
            End If
        Catch ex As Exception
        End Try
   
    End Sub

    ''' <summary>
    ''' Opens the file in a new Excel instance, creates the article adapter and walks the
    ''' worksheets, comparing row-1 cells with empty text. Excel and the workbook stay in objExcel
    ''' and objWrkBk afterwards, and any exception is swallowed.
    ''' </summary>
    Public Sub LoadExcelHeader(ByVal ExcelFilename As String)
        Dim intCol As Integer = 1
        Try
            objExcel = New [Excel].Application
            objWrkBk = objExcel.Workbooks.Open(ExcelFilename)
            objDAArtikel = New tblArtikelTableAdapters.ArtikelTableAdapter
            For Each WS As Worksheet In objWrkBk.Worksheets
                Do While WS.Cells(1, intCol) <> ""
                Loop
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
