' Extends an observable collection of small-order line entities. It dispatches dropped files, and
' it imports the DoozerCSV/DoozerExcel data into the order's third address, its special remark and
' its positions. It also converts amounts into the print currency, moves wage lines to the end,
' copies text between short and long texts, and keeps an OZ index that flags duplicate OZs for
' XRechnung export. DropFile hands Doozer files to DoozerArtikelImportieren, which reads the file,
' sorts the positions, fills text templates from the header row through ReplaceDoozerPlatzhalter,
' saves and then copies. Most members read or write the shared Regieauftrag; the currency
' converter is cached and objOZIndex is kept current by OZChanged.
Option Compare Text
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Adressen.Allgemein
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Basis
Imports System.ComponentModel
Imports System.Linq
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.ProjektRegieauftrag.Datenzugriff
Imports Quatero.Basis.App
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.evrovanProjektauftrag

Partial Public Class clsKleinteilElementeCollection
    Inherits ObservableCollection(Of clsKleinteilElementeEntity)

    ''' <summary>
    ''' Eine Datei in die Auftragspositionen fallen lassen
    ''' </summary>
    ''' <param name="FileName"></param>
    ''' <param name="EinfügenVor"></param>
    ''' <remarks></remarks>
    Public Sub DropFile(FileName As String, EinfügenVor As clsBasePosition)
        Dim Endung As clsBaseFileImportExport.TypSchnittstellendateiArt
        ' Nothing happens unless the project has at least one file interface registered. This
        ' holds even for Doozer files, which are never passed to those interfaces.
        If ParentPositionenModel.ProjektModel.PositionenSchnittstellen IsNot Nothing AndAlso ParentPositionenModel.ProjektModel.PositionenSchnittstellen.Count > 0 Then
            Endung = clsBaseFileImportExport.GetDateityp(FileName)
            ' Doozer files are imported here. The import only runs when editing and appending
            ' positions are both allowed; otherwise the drop is silently ignored.
            If Endung = clsBaseFileImportExport.TypSchnittstellendateiArt.DoozerExcel OrElse Endung = clsBaseFileImportExport.TypSchnittstellendateiArt.DoozerCSV Then
                ' Sonder-Funktion für den Doozer-Import
                If AllowEdit AndAlso AllowPosAppend Then
                    ' The header code comes from the DoozerHKZ setting, with an empty default. The
                    ' drop target is used as the current position, and no last-created position is
                    ' passed.
                    DoozerArtikelImportieren(VorgabeStr.GetVorgabewert("DoozerHKZ", ""), EinfügenVor, Nothing, FileName)
                End If
            Else
                ' The first interface in collection order whose CanComputeFile accepts the file
                ' handles it. Exit Sub keeps any later interface from processing the same file.
                For Each obj In ParentPositionenModel.ProjektModel.PositionenSchnittstellen
                    If obj.CanComputeFile(FileName) Then
                        obj.DropFile(FileName)
                        Exit Sub
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order: prepare the templates, read the file into a sorted
    ''' collection, load the header row, update the address and the remark, save, copy the
    ''' positions, and save again.
    ''' </summary>
    Public Sub DoozerArtikelImportieren(DoozerHKZ As String, AktPosition As clsKleinteilElementeEntity, LetztErzeugtePos As clsKleinteilElementeEntity, Dateiname As String)
        Dim DoozerArtikel As New Quatero.Artikel.Daten.Doozer_Positionen_Import(DoozerHKZ)
        Dim DoozerTB As DataTable
        Dim Liste As Collection = Nothing

        Dim Feldnamen(12) As VorgabeStr
        ' This prefix builds the placeholder tokens in the combined templates, such as
        ' [P_Adresse]. Each token is later replaced by a whole resolved field line.
        Dim DoozerMitarbeiterVorgabe As String = "P"
        ' Two stored text templates hold the order of the field tokens. Their values are joined
        ' into DoozerText, so changing either setting reorders or drops lines in the special
        ' remark.
        Dim DoozerFelderText As New VorgabeStr("AUFTR_DoozerText0", "[" & DoozerMitarbeiterVorgabe & "_Auftragsnummer]" & "[" & DoozerMitarbeiterVorgabe & "_WohnungsID]" & "[" & DoozerMitarbeiterVorgabe & "_Adresse]" & "[" & DoozerMitarbeiterVorgabe & "_Lage]" & "[" & DoozerMitarbeiterVorgabe & "_Gesamtfläche]" & "[" & DoozerMitarbeiterVorgabe & "_Leerstandsdatum]" & "[" & DoozerMitarbeiterVorgabe & "_Neuvermietungsdatum]" & "[" & DoozerMitarbeiterVorgabe & "_Vormieter]" & "[" & DoozerMitarbeiterVorgabe & "_Hauswart]", True)
        Dim DoozerMilestoneText As New VorgabeStr("AUFTR_DoozerText1", "[" & DoozerMitarbeiterVorgabe & "_Masnahmenart]" & "[" & DoozerMitarbeiterVorgabe & "_Start_Ausführung]" & "[" & DoozerMitarbeiterVorgabe & "_Ende_Ausführung]" & "[" & DoozerMitarbeiterVorgabe & "_Sonstiges]", True)
        Dim DoozerText As String = DoozerFelderText.Wert & DoozerMilestoneText.Wert
        Dim FeldnamenZeile(12) As String
        Dim FeldName As String = ""
        Dim ZeilenText As String = ""

        ' A level-1 heading given as the last created position is treated as if no position had
        ' been given.
        If LetztErzeugtePos IsNot Nothing AndAlso LetztErzeugtePos.Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe1 Then
            LetztErzeugtePos = Nothing
        End If
        ' Both templates are saved before the import, whatever its outcome.
        DoozerFelderText.Save()
        DoozerMilestoneText.Save()

        ' Builds the 13 per-field line templates at indices 0 to 12, with FeldnamenZeile holding
        ' the matching column names at the same index. For example, i=3 gives the field
        ' Gesamtfläche, the setting key AUFTR_DoozerGesamtfläche and the default "Gesamtfläche:
        ' [Gesamtfläche]" plus CRLF. Indices 9 and 10 are the milestone lines used for the address
        ' remark.
        For i = 0 To UBound(Feldnamen)
            Select Case i
                Case 0
                    FeldName = "WohnungsID"
                    ZeilenText = "Wohnungs-ID: [WohnungsID]" & vbCrLf
                Case 1 To 7, 12
                    Select Case i
                        Case 1
                            FeldName = "Adresse"
                        Case 2
                            FeldName = "Lage"
                        Case 3
                            FeldName = "Gesamtfläche"
                        Case 4
                            FeldName = "Leerstandsdatum"
                        Case 5
                            FeldName = "Neuvermietungsdatum"
                        Case 6
                            FeldName = "Vormieter"
                        Case 7
                            FeldName = "Hauswart"
                        Case 12
                            FeldName = "Auftragsnummer"
                    End Select
                    ZeilenText = FeldName & ": [" & FeldName & "]" & vbCrLf
                Case 8
                    FeldName = "Masnahmenart"
                    ZeilenText = "Maßnahmenart: [Masnahmenart]" & vbCrLf
                Case 9
                    FeldName = "Start_Ausführung"
                    ZeilenText = "Meilenstein: Ausführungsbeginn Hauptauftrag: [Start_Ausführung]" & vbCrLf
                Case 10
                    FeldName = "Ende_Ausführung"
                    ZeilenText = "Meilenstein: Ausführungsende Hauptauftrag: [Ende_Ausführung]" & vbCrLf
                Case 11
                    FeldName = "Sonstiges"
                    ZeilenText = "[Sonstiges]" & vbCrLf
                Case Else
                    Exit For
            End Select
            ' ZeilenText only serves as the default for the setting, so a stored template
            ' overrides it.
            Feldnamen(i) = New VorgabeStr("AUFTR_Doozer" & FeldName, ZeilenText, True)
            FeldnamenZeile(i) = FeldName
        Next

        DoozerArtikel.DateiName = Dateiname
        ' The file must be read before ArtikelUGS_ToCollection, which builds the position
        ' collection from the imported articles.
        DoozerArtikel.ArtikelUGS_DoozerCSV_Einlesen()
        Dim LetzterEintrag As List(Of Integer) = Nothing
        Liste = Quatero.ProjektRegieauftrag.Basis.clsBasePositionCollection.ArtikelUGS_ToCollection(Quatero.Artikel.Daten.ArtikelSuche.AufrufModul.Projekt, Me, True, LetzterEintrag)
        ' The query is materialised with ToList before Liste is cleared. Otherwise the deferred
        ' query would enumerate the emptied collection.
        Dim y = From s In Liste Order By s.BestellNummer
        Dim SortierteListe = y.ToList()

        ' Refills the same collection in BestellNummer order, so the copied positions are inserted
        ' sorted by order number.
        Liste.Clear()
        For Each E In SortierteListe
            Liste.Add(E)
        Next

        ' Only the first header row for the current ProgID is read, with single quotes doubled
        ' inside the literal. With no row, the address, the remark and the positions are all left
        ' unchanged.
        DoozerTB = SqlConnect.OpenDataset("SELECT TOP 1 * FROM Doozer_AuftragKopf WHERE ProgID='" & Replace(Quatero.Basis.App.Globals.ProgID, "'", "''") & "'").Tables(0)

        If DoozerTB.Rows.Count > 0 Then
            With Regieauftrag.Adresse3
                ' Name1 joins Masnahmenart, a space and Auftragsnummer, then cuts the result to 40
                ' characters. A 30-character measure plus a 15-character number gives 46
                ' characters, which become 40.
                .Name1 = Left(NZ(DoozerTB.Rows(0).Item("Masnahmenart")) & " " & NZ(DoozerTB.Rows(0).Item("Auftragsnummer")), 40)
                .Name2 = NZ(DoozerTB.Rows(0).Item("Lage"))
                .Name3 = NZ(DoozerTB.Rows(0).Item("WohnungsID"))
                .Strasse = NZ(DoozerTB.Rows(0).Item("Adresse_Strasse"))
                .PLZ = NZ(DoozerTB.Rows(0).Item("Adresse_PLZ"))
                .Ort = NZ(DoozerTB.Rows(0).Item("Adresse_Ort"))
                ' The remark of the third address is built only from the start and end milestone
                ' templates, each resolved against the header row.
                .Bemerkung = ReplaceDoozerPlatzhalter(DoozerTB.Rows(0), Feldnamen(9).Wert) & ReplaceDoozerPlatzhalter(DoozerTB.Rows(0), Feldnamen(10).Wert)
                ' The cast gives access to SaveChanges through clsBaseDatenhandling for the
                ' address object.
                DirectCast(Regieauftrag.Adresse3, Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling).SaveChanges()
            End With
            ' Each [P_Feld] token is replaced by its fully resolved line. For example, [P_Lage]
            ' becomes "Lage: 3. OG" plus CRLF, and it becomes empty when Lage has no value.
            For i = 0 To UBound(Feldnamen)
                DoozerText = Replace(DoozerText, "[" & DoozerMitarbeiterVorgabe & "_" & FeldnamenZeile(i) & "]", ReplaceDoozerPlatzhalter(DoozerTB.Rows(0), Feldnamen(i).Wert))
            Next
            ' Hier die Verhandlerdaten rüberschreiben
            Regieauftrag.RegieDaten.SonderBemerkung = DoozerText
            ' The order header is saved before any positions are copied.
            Regieauftrag.SaveChanges()
            ' Und jetzt die Eintrgäge in den Auftrag kopieren
            If Liste.Count > 0 Then
                ' Below a level-1 heading, insertion starts at the position after the heading so
                ' the new lines land under it. Both copy options are combined as flags.
                If AktPosition IsNot Nothing AndAlso AktPosition.Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe1 Then
                    ' bei einer Überschrift darf nur darunter eingefügt werden
                    CopyPositionen(Liste, AktPosition.NextPosition, ProjektRegieGlobals.TypPositionKopieroptionen.AmEndeEinfügenUndUmnummerieren Or ProjektRegieGlobals.TypPositionKopieroptionen.OptionFügeKapitelAnUeberschrift)
                Else
                    CopyPositionen(Liste, AktPosition, ProjektRegieGlobals.TypPositionKopieroptionen.AmEndeEinfügenUndUmnummerieren Or ProjektRegieGlobals.TypPositionKopieroptionen.OptionFügeKapitelAnUeberschrift)

                End If
            End If
            ' Saves again so the copied positions are stored with the order.
            Regieauftrag.SaveChanges()

        End If
        DoozerArtikel = Nothing
    End Sub

    ''' <summary>
    ''' Scans every column of the row and substitutes each [Column] token found in strS, matching
    ''' case-insensitively. The whole string is cleared, not just the token, when the value is
    ''' DBNull or blank, when a date equals the DateSerial sentinel, or when conversion fails. This
    ''' makes a template line disappear when its field is missing: "Lage: [Lage]" with Lage = "3.
    ''' OG" gives "Lage: 3. OG", and with a null Lage gives "".
    ''' </summary>
    Private Function ReplaceDoozerPlatzhalter(objRow As DataRow, strS As String) As String
        For Each C As DataColumn In objRow.Table.Columns
            If InStr(strS, "[" & C.ColumnName & "]", CompareMethod.Text) > 0 Then
                If IsDBNull(objRow(C.ColumnName)) OrElse Trim(objRow(C.ColumnName).ToString) = "" Then
                    strS = ""
                Else
                    Select Case C.DataType
                        ' Dates are written as dd.MM.yyyy. Any exception while comparing or
                        ' formatting empties the text.
                        Case GetType(DateTime)
                            Try
                                If objRow(C.ColumnName) = DateSerial(1900, 1, 1) Then
                                    strS = ""
                                Else
                                    strS = Replace(strS, "[" & C.ColumnName & "]", Format(objRow(C.ColumnName), "dd.MM.yyyy"))
                                End If
                            Catch ex As Exception
                                strS = ""
                            End Try
                        Case Else
                            Try
                                ' Other column types are inserted through implicit string
                                ' conversion, and a failed conversion empties the text.
                                strS = Replace(strS, "[" & C.ColumnName & "]", objRow(C.ColumnName))
                            Catch ex As Exception
                                strS = ""
                            End Try
                    End Select
                End If
            End If
        Next

        Return strS
    End Function

    Public Sub UpdateProgress(AnzahlNeuVerarbeitet As Integer) Implements Basis.Datentypen.IEvrovanProgressBar.UpdateProgress
    End Sub

    ''' <summary>
    ''' Cached converter, created on first use by WährungsUmrechnung.
    ''' </summary>
    Private objWährungsUmrechnung As clsWährungen

    Public Property WährungsUmrechnung As clsWährungen
        Get
            ' The converter is built once, with the rounding of this order and the order's
            ' exchange rate at that moment. Later changes to Wechselkurs only take effect after
            ' the setter assigns Nothing or a new instance.
            If objWährungsUmrechnung Is Nothing Then
                objWährungsUmrechnung = New clsWährungen(SqlConnect.GetSqlCon())
                objWährungsUmrechnung.SetRegieauftragRundung(AuftragNr)
                objWährungsUmrechnung.SetUmrechnungsfaktor(Regieauftrag.Wechselkurs)
            End If
            Return objWährungsUmrechnung
        End Get
        Set(value As clsWährungen)
            objWährungsUmrechnung = value
        End Set
    End Property

    ''' <summary>
    ''' This and the next two properties store their values on Regieauftrag and raise a change
    ''' notification under the property's name.
    ''' </summary>
    Public Property UseArbeitswerte As Boolean Implements IProjektRegiePositionCollection.UseArbeitswerte
        Get
            Return Regieauftrag.UseArbeitswerte
        End Get
        Set(value As Boolean)
            Regieauftrag.UseArbeitswerte = value
            MyPropertyChanged("UseArbeitswerte")
        End Set
    End Property

    Public Property MinutenProArbeitswert As Double Implements IProjektRegiePositionCollection.MinutenProArbeitswert
        Get
            Return Regieauftrag.MinutenProArbeitswert
        End Get
        Set(value As Double)
            Regieauftrag.MinutenProArbeitswert = value
            MyPropertyChanged("MinutenProArbeitswert")
        End Set
    End Property
    Public Property PreisProArbeitswert As Double Implements IProjektRegiePositionCollection.PreisProArbeitswert
        Get
            Return Regieauftrag.PreisProArbeitswert
        End Get
        Set(value As Double)
            Regieauftrag.PreisProArbeitswert = value
            MyPropertyChanged("PreisProArbeitswert")
        End Set
    End Property

    ''' <summary>
    ''' Converts from the house currency to the print currency. CByte requires the house currency
    ''' code to be in the range 0 to 255, or an OverflowException is raised.
    ''' </summary>
    Public Function BetragInDruckwaehrung(B As Double, RundenAuf As Integer, Optional RundungsTabelleVerwenden As Boolean = False) As Double
        Return WährungsUmrechnung.Umrechnen(B, CByte(Regieauftrag.Hauswaehrung), Regieauftrag.Druckwaehrung, RundenAuf, RundungsTabelleVerwenden)
    End Function
    Public Function BetragInDruckwaehrung(B As Double) As Double
        Return WährungsUmrechnung.Umrechnen(B, CByte(Regieauftrag.Hauswaehrung), Regieauftrag.Druckwaehrung)
    End Function

    ''' <summary>
    ''' Walks from AbPosition, or from the first position, along NextPosition until the first
    ''' invoice-closing position or the end. It collects non-package hourly-wage lines, work-value
    ''' lines (each type only if requested), and lines with LohnGP &gt; 0 or listed in
    ''' FahrtZone_Elemente. With FuerTermin set, only that appointment's lines count. With a closing
    ''' position, the collection is moved with it as target. Otherwise the lines are moved to the
    ''' end only if some other line followed a collected one: wage A then material B moves A, but B
    ''' then A moves nothing.
    ''' </summary>
    Public Sub LohnPositionenAnEndeVerschieben(AbPosition As clsKleinteilElementeEntity, StundenLohnVerschieben As Boolean, ArbeitswerteVerschieben As Boolean, FuerTermin As clsKT_ABA_TerminEntity)
        Dim Pos As clsKleinteilElementeEntity = AbPosition
        Dim ZuVerschieben As New Collection()
        Dim SymbolOderStunden As Boolean
        If Count > 0 Then
            If Pos Is Nothing Then
                Pos = First()
            End If
            While Pos IsNot Nothing AndAlso Not Pos.IsRechAbschlussPosition
                If FuerTermin Is Nothing OrElse Pos.TerminLfdNr = FuerTermin.LfdNr Then
                    If Not Pos.IsPaketPos AndAlso ((StundenLohnVerschieben AndAlso Pos.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn) OrElse (ArbeitswerteVerschieben AndAlso Pos.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert) OrElse Pos.LohnGP > 0) Then
                        ZuVerschieben.Add(Pos)
                    Else

                        ' A non-Nothing lookup result means the line's HKZ and order number appear
                        ' in FahrtZone_Elemente. HKZ and BestellNummer must not be Nothing for the
                        ' quote escaping.
                        If SqlConnect.DLookUp("KopfNummer", "FahrtZone_Elemente", "HKZ='" & Replace(Pos.HKZ, "'", "''") & "' AND " & "BestellNr='" & Replace(Pos.BestellNummer, "'", "''") & "'") IsNot Nothing Then
                            ZuVerschieben.Add(Pos)
                        Else
                            ' Set once a line that stays in place follows a collected one, and
                            ' never reset afterwards.
                            If Not SymbolOderStunden Then SymbolOderStunden = ZuVerschieben.Count > 0
                        End If
                    End If
                End If

                Pos = Pos.NextPosition
            End While
            If Pos IsNot Nothing AndAlso Pos.IsRechAbschlussPosition Then
                MovePositionen(ZuVerschieben, Pos)
            Else
                If SymbolOderStunden Then MovePositionen(ZuVerschieben, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the position with the highest LaufendeNummer for the appointment, or Nothing if
    ''' there is none. For example, numbers 4, 9 and 7 give the position with 9. T must not be
    ''' Nothing.
    ''' </summary>
    Public Function GetLastPositionZuTermin(T As clsKT_ABA_TerminEntity) As clsKleinteilElementeEntity
        Dim ret As clsKleinteilElementeEntity = Nothing
        Dim P As clsKleinteilElementeEntity
        For i As Integer = 0 To Count - 1
            P = ElementAt(i)
            If P.TerminLfdNr = T.LfdNr AndAlso (ret Is Nothing OrElse ret.LaufendeNummer < P.LaufendeNummer) Then
                ret = P
            End If
        Next
        Return ret
    End Function

    Public Sub AnzahlLinkedPositionenGewaehltChanged(Sender As Object, AnzahlGewählt As Integer) Implements IPosZusammenstellen.AnzahlLinkedPositionenGewaehltChanged
        Throw New NotImplementedException()
    End Sub


    ''' <summary>
    ''' Small-order lines hold no sub-positions (UnterstütztUnterpositionen is False), so there is
    ''' no sub-position collection and no other positions collection to put together.
    ''' </summary>
    Public Function CreateUnterposCollection(ParentPos As clsBaseProjektRegiePosition) As Quatero.ProjektRegieauftrag.Basis.clsBasePositionCollection Implements IProjektRegiePositionCollection.CreateUnterposCollection
        Return Nothing
    End Function

    Public Property PositionenCollection As Quatero.ProjektRegieauftrag.Basis.clsBasePositionCollection Implements IPosZusammenstellen.PositionenCollection

    Private Sub IPosZusammenstellen_AnzahlSelected1Changed(Sender As Object, AnzahlGewählt As Integer) Implements IPosZusammenstellen.AnzahlSelected1Changed
        Throw New NotImplementedException()
    End Sub

    ''' <summary>
    ''' Builds a new collection on each access, holding the same entity objects that have Selected1
    ''' set, with AuftragNr copied over.
    ''' </summary>
    Public ReadOnly Property ItemsSelected1 As clsKleinteilElementeCollection
        Get
            Dim c As New clsKleinteilElementeCollection(False) With {.AuftragNr = AuftragNr}
            For Each P In Me
                If P.Selected1 Then c.Add(P)
            Next
            Return c
        End Get
    End Property

    ''' <summary>
    ''' Without a Regieauftrag the getter returns False, but the setter still requires one.
    ''' </summary>
    Public Property RohstoffeKalkulieren As Boolean Implements IProjektRegiePositionCollection.RohstoffeKalkulieren
        Get
            If Regieauftrag IsNot Nothing Then
                Return Regieauftrag.RohstoffeKalkulieren
            End If
        End Get
        Set(value As Boolean)
            Regieauftrag.RohstoffeKalkulieren = value
        End Set
    End Property

    ''' <summary>
    ''' Without a Regieauftrag this returns 0.
    ''' </summary>
    Public ReadOnly Property VorgangArt As Byte Implements IProjektRegiePositionCollection.VorgangArt
        Get
            If Regieauftrag IsNot Nothing Then
                Return Regieauftrag.VorgangArt
            End If
        End Get
    End Property

    Public Sub LangtextInKurztextUebernehmen(Optional ImmerÜbernehmen As Boolean = False)
        If AllowEdit Then
            For Each pos In Items
                ' Unless forced, only lines whose three short texts are all empty are filled.
                ' Kurz3 is compared without trimming, so a Kurz3 of only spaces counts as filled.
                If ImmerÜbernehmen OrElse (pos.Kurz1.Trim = "" AndAlso pos.Kurz2.Trim = "" AndAlso pos.Kurz3 = "") Then
                    pos.LangtextInKurztextUebernehmen()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Nothing changes unless editing is allowed.
    ''' </summary>
    Public Sub KurztextInLangtextUebernehmen(Optional ImmerÜbernehmen As Boolean = False)
        Dim s As String
        If AllowEdit Then
            For Each pos In Items
                ' An RTF long text is converted to plain text and stripped of line feeds. If
                ' nothing visible remains, it is treated as empty and overwritten from the short
                ' text.
                If ImmerÜbernehmen OrElse pos.Langtext Is Nothing OrElse pos.Langtext.Trim = "" Then
                    pos.KurztextInLangtextUebernehmen()
                ElseIf pos.LangtextIsRTF Then
                    s = RTF2ASCII(pos.Langtext)
                    s = s.Replace(vbLf, "")
                    If s.Trim = "" Then
                        pos.KurztextInLangtextUebernehmen()

                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the price display of every position, for example after a currency or rounding
    ''' change.
    ''' </summary>
    Public Sub UpdatePositionenPreisanzeige()
        For Each Pos As clsKleinteilElementeEntity In Me
            Pos.UpdatePreisausgabe()
        Next
    End Sub


    Public Property VorgabeMengeneinheit As String
    Private strVorgabeHKZ As String
    ''' <summary>
    ''' The setter raises a change notification, unlike the auto-property VorgabeMengeneinheit.
    ''' </summary>
    Public Property VorgabeHKZ As String
        Get
            Return Me.strVorgabeHKZ
        End Get
        Set(value As String)
            Me.strVorgabeHKZ = value
            MyPropertyChanged("VorgabeHKZ")
        End Set
    End Property

    ''' <summary>
    ''' Reads whether the order produces an XRechnung. Assigned values are discarded.
    ''' </summary>
    Public Property XRechnungBedingungenPruefen As Boolean Implements IProjektRegiePositionCollection.XRechnungBedingungenPruefen
        Get
            Return Regieauftrag.XRechnungErzeugen
        End Get
        Set(value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Maps each trimmed OZ to the positions that carry it, and is maintained by OZChanged.
    ''' </summary>
    Public ReadOnly Property OZIndex As SortedList(Of String, List(Of clsBaseProjektRegiePosition)) Implements IProjektRegiePositionCollection.OZIndex
        Get
            Return objOZIndex
        End Get
    End Property

    ''' <summary>
    ''' Wenn es mehrer Positionen dieser OZ gibt, die in XRechnung exportiert werden sollen, dann müssen sie als gleiche OZ behandelt werden
    ''' </summary>
    ''' <param name="OZAlt"></param>
    ''' <param name="Pos"></param>
    ''' <remarks></remarks>
    Public Sub OZChanged(OZAlt As String, Pos As clsBaseProjektRegiePosition)
        Dim OZListe As List(Of clsBaseProjektRegiePosition)
        If OZIndex IsNot Nothing Then
            ' Removes the position from its old OZ list and re-checks it. If only one position
            ' remains under that OZ, that position is no longer a duplicate and is re-checked as
            ' well. Exceptions in this step are swallowed, and an emptied list stays in the index.
            If OZAlt.TrimEnd <> "" AndAlso OZIndex.ContainsKey(OZAlt) Then
                OZListe = objOZIndex.Item(OZAlt)
                Try
                    OZListe.Remove(Pos)
                    Pos.IsGleicheOZPosition = False
                    DirectCast(Pos, clsKleinteilElementeEntity).PositionPrüfen()
                    If OZListe.Count = 1 Then
                        OZListe.First.IsGleicheOZPosition = False
                        DirectCast(OZListe.First, clsKleinteilElementeEntity).PositionPrüfen()
                    End If
                Catch ex As Exception

                End Try
            End If
            ' Adds the position under its trimmed new OZ, creating the list when needed, and never
            ' lists it twice. With two or more entries, every one exported to XRechnung is
            ' flagged. For example, two exported lines with the same OZ are both flagged, and
            ' after one changes its OZ the other is unflagged by the branch above.
            If Pos.OZ.TrimEnd <> "" Then
                If objOZIndex.ContainsKey(Pos.OZ.TrimEnd) Then
                    OZListe = objOZIndex.Item(Pos.OZ.TrimEnd)
                Else
                    OZListe = New List(Of clsBaseProjektRegiePosition)
                    objOZIndex.Add(Pos.OZ.TrimEnd, OZListe)
                End If
                If Not OZListe.Contains(Pos) Then
                    OZListe.Add(Pos)
                End If
                If OZListe.Count > 1 Then
                    For Each P In OZListe
                        If P.InXRechnungExportieren Then P.IsGleicheOZPosition = True
                    Next
                Else
                    Pos.IsGleicheOZPosition = False
                End If

            End If
        End If

    End Sub
End Class
