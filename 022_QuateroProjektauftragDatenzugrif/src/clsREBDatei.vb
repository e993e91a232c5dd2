' Holds an REB measurement file as an ordered list of lines in Zeilen (one header line, then text
' and data lines) and moves it between three places: the order's measured quantities in the
' database (ReadFromDB), a line-based text file (ReadFile, SaveFile) and back into the database
' (SaveChanges). ReadFromDB and ReadFile each replace Zeilen completely, and SaveFile and
' SaveChanges work on whatever they left there. SaveChanges first merges data lines per sheet and
' OZ through GleicheDatenZeilenZusammenfassen and then takes one of two save paths, depending on
' whether Projektauftrag was assigned. The error flags it sets on lines are what
' ExistPositionMitFehler and ExistPositionNichtGefunden later report. Option Compare Text makes
' the string comparisons here, such as sheet numbers and record prefixes, use text comparison.
Option Compare Text

Public Class clsREBDatei
    Inherits ProjektRegieauftrag.Basis.clsBaseDatenhandling
    ''' <summary>
    ''' When Nothing, ReadFromDB builds an order from AuftragNr and SaveChanges takes the branch
    ''' that writes through SaveToAufmassMengen; when set, SaveChanges updates this object's
    ''' measurement sheets directly.
    ''' </summary>
    Public Property Projektauftrag As clsProjektauftrag = Nothing
    Public Property DAMengen As tblAuftrag_Aufmass_MengenTableAdapters.Auftrag_Aufmaß_MengenTableAdapter
    Public Property DABlätter As tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter
    Public Property DAREBDaten As tblAuftrag_Aufmass_Mengen_DetailsTableAdapters.Auftrag_Aufmass_Mengen_DetailsTableAdapter
    Public Property FormelParser As clsFormelParser
    ''' <summary>
    ''' Sheet numbers already in the database, keyed "K" + BlattNr; SaveChanges rebuilds it and adds
    ''' each sheet it creates so none is created twice.
    ''' </summary>
    Public Property VorhandeneAufmassBlaetter As Collection
    Public Property AuftragNr As String
    ''' <summary>
    ''' Replaced as a whole by ReadFromDB and ReadFile; SaveFile writes it in this order.
    ''' </summary>
    Public Property Zeilen As ObjectModel.ObservableCollection(Of clsBaseREBDatenzeile)
    Public Property Filename As String

    Private blnBlattUeberlaufAufgetreten As Boolean = False
    ''' <summary>
    ''' The setter raises PropertyChanged so bound views update; ReadFromDB resets it to False and
    ''' sets it to True when a sheet runs out of rows and lines move to a new sheet number.
    ''' </summary>
    Public Property BlattUeberlaufAufgetreten As Boolean
        Set(value As Boolean)
            Me.blnBlattUeberlaufAufgetreten = value
            Me.PropertyChanged("BlattUeberlaufAufgetreten")
        End Set
        Get
            Return Me.blnBlattUeberlaufAufgetreten
        End Get
    End Property

    ''' <summary>
    ''' Returns True when no hint text was produced. HinweisMeldungen is assigned only when the
    ''' query returns quantity rows; otherwise it keeps the caller's value and the result is True.
    ''' </summary>
    Public Function ReadFromDB(ProgID As String, AuftragNr As String, ByRef HinweisMeldungen As String) As Boolean
        Dim DAMengen As New tblAuftrag_Aufmass_MengenTableAdapters.Auftrag_Aufmaß_MengenTableAdapter
        Dim ds As DataSet
        Dim Hinweis As String = ""
        Dim PaketDarin As Boolean = False
        Dim OZFehlt As Boolean = False
        Dim Zusatz As String = ""
        Dim Projekt As clsProjektauftrag
        Dim Pos As clsBaseAuftragPosition
        Dim Positionen As clsPositionCollection

        Me.BlattUeberlaufAufgetreten = False
        Me.Zeilen = New ObjectModel.ObservableCollection(Of clsBaseREBDatenzeile)
        Me.AuftragNr = AuftragNr
        ' Checks whether this ProgID has selected any sheets of the order in the temporary
        ' selection table; single quotes are doubled so values can sit inside the SQL literals.
        ds = Basis.Datenbank.SqlConnect.OpenDataset("SELECT * FROM TMPAuftrag_AufmassBlattWahl WHERE ProgID='" & Replace(ProgID, "'", "''") & "' AND AuftragNr='" & Replace(AuftragNr, "'", "''") & "' AND gewählt<>0")
        If ds.Tables(0).Rows.Count > 0 Then
            ' The sheet filter is added only when a selection exists, so with no selection every
            ' sheet of the order is read.
            Zusatz = " AND EXISTS(SELECT BlattNr FROM TMPAuftrag_AufmassBlattWahl WHERE TMPAuftrag_AufmassBlattWahl.BlattNr=Auftrag_Aufmaß.BlattNr AND ProgID='" & Replace(ProgID, "'", "''") & "' AND TMPAuftrag_AufmassBlattWahl.AuftragNr=Auftrag_Aufmaß.Aufmass_AuftragNr AND gewählt<>0)"
        End If
        ' Reads the quantity rows joined to their sheets and positions, leaving out control sheets
        ' (non-empty KontrolleZuBlattNr). Ordering by BlattNr lets the loop below detect a new
        ' sheet by comparing with the previous row.
        ds = Basis.Datenbank.SqlConnect.OpenDataset("SELECT Auftrag_Aufmaß_Mengen.* FROM Auftrag_Aufmaß INNER JOIN Auftrag_Aufmaß_Mengen ON Auftrag_Aufmaß.BlattNr = Auftrag_Aufmaß_Mengen.BlattNr AND  Auftrag_Aufmaß.Aufmass_AuftragNr = Auftrag_Aufmaß_Mengen.Aufmaß_Mengen_AuftragNr  INNER JOIN Auftrag_Positionen ON Auftrag_Aufmaß_Mengen.Position_LfdZaehler = Auftrag_Positionen.LfdZaehler AND Auftrag_Aufmaß_Mengen.Aufmaß_Mengen_AuftragNr = Auftrag_Positionen.AuftragNr WHERE (Auftrag_Positionen.AuftragNr = '" & _
                                                              Replace(AuftragNr, "'", "''") & "') AND (ISNULL(Auftrag_Aufmaß.KontrolleZuBlattNr, '') = '') " & Zusatz & " ORDER BY Auftrag_Aufmaß_Mengen.BlattNr, Auftrag_Positionen.LfdNummer")
        If Projektauftrag Is Nothing Then
            Projekt = New clsProjektauftrag(Me.AuftragNr)
        Else
            Projekt = Projektauftrag
        End If
        ' Positions in order-confirmation status; quantity rows whose LfdZaehler is not among them
        ' are skipped below.
        Positionen = Projekt.PositionenZuStatus(Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", Nothing, False, False)
        ' The header line is added even when no quantity rows are found.
        Me.Zeilen.Add(New clsREBUeberschriftZeile(Projekt.AuftragNr, Projekt.Projektbezeichnung, Projekt.OZMaske))
        If ds.Tables(0).Rows.Count > 0 Then
            Dim Reihe As Byte = 0
            Dim BlattziffIndex As Byte = 0
            Dim Blatt As String = ds.Tables(0).Rows(0)("BlattNr")
            Dim HighestBlattNummer As String = ""
            Dim AnzahlBlatt As New Collection
            Dim daBlätter As New tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter
            ' Collects every existing sheet number of the order, keyed "K" + BlattNr, so overflow
            ' sheets get numbers not already used; the highest number is found by string
            ' comparison.
            Dim t As tblAuftrag_Aufmass.Auftrag_AufmaßDataTable = daBlätter.GetDataByAuftragNr(Me.AuftragNr)
            Dim BlattNrHochzählen As Int16 = 0
            Dim Rest As Integer
            For Each row As tblAuftrag_Aufmass.Auftrag_AufmaßRow In t.Rows
                AnzahlBlatt.Add(row.BlattNr.ToString, "K" + row.BlattNr)
                If HighestBlattNummer < row.BlattNr Then HighestBlattNummer = row.BlattNr
            Next
            ' Picks the first of 10, 100 and 1000 that is larger than the highest sheet number,
            ' since the integer quotient is 0 only then. Example: highest "0042" gives 42\10 = 4
            ' and 42\100 = 0, so the step is 100.
            For i As Integer = 1 To 3
                If Math.DivRem(CInt(Val(HighestBlattNummer)), CInt(10 ^ i), Rest) = 0 Then
                    BlattNrHochzählen = CShort(10 ^ i)
                    Exit For
                End If
            Next
            daBlätter = Nothing
            t = Nothing
            Dim BlattNr As String = Blatt
            For Each row As DataRow In ds.Tables(0).Rows
                'Nur die Pos welche Menge haben und einen Berechnungsfeld eintrag haben.
                Dim AufmassPos As clsAuftragPosition
                ' A missing LfdZaehler or a position that is not a clsAuftragPosition ends in
                ' Nothing, and the row is then skipped.
                Try
                    AufmassPos = CType(Positionen.Item_LfdZaehler(CType(row("Position_LfdZaehler"), Integer)), clsAuftragPosition)
                Catch ex As Exception
                    AufmassPos = Nothing
                End Try
                ' Only rows with a formula text and a nonzero quantity are used, and never package
                ' positions of the two listed display types.
                If Not AufmassPos Is Nothing AndAlso row("BerechnungsFeld").ToString.Trim <> "" AndAlso row("Menge") <> 0 AndAlso AufmassPos.Zeilentyp <> Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.PaketEinzelpreisAnzeigen AndAlso AufmassPos.Zeilentyp <> Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.PaketBereinigt Then
                    ' On a new sheet the row counter and the sheet letter index start again at 0.
                    If Blatt <> row("BlattNr") Then
                        Reihe = 0
                        BlattziffIndex = 0
                        Blatt = row("BlattNr")
                        BlattNr = Blatt
                    End If
                    ' These flags only feed the hint text. Positions without an OZ produce no
                    ' lines at all.
                    If AufmassPos.IsPaketPos OrElse AufmassPos.IsPaketAnfang Then PaketDarin = True
                    If AufmassPos.OZ.Trim = "" Then OZFehlt = True
                    If AufmassPos.OZ.Trim <> "" Then
                        'Auf 38 Zeichen splitten in eine neu Zeile.
                        For Each Formel As String In clsFormelParser.SplittFormel(row("BerechnungsFeld").ToString, 38)
                            Dim neu As New clsREBDatenzeile
                            neu.AuftragNr = row("Aufmaß_Mengen_AuftragNr")
                            neu.OZ = AufmassPos.OZ
                            neu.LfdZaehler = row("Position_LfdZaehler")
                            neu.BlattNr = BlattNr
                            neu.ZeileNr = Reihe
                            neu.Index = BlattziffIndex   'Blattbuchstabe (Blatt)
                            neu.Faktor = 1.0
                            neu.Formeltext = Formel
                            neu.Ergebnis = CType(row("Menge"), Double)
                            ' Formula number 91 marks lines built from quantity rows; merging and
                            ' saving only handle lines with this number.
                            neu.REB_FormelNr = 91
                            neu.Erlaeuterung = row("SortKey").ToString
                            ' Each index holds rows 0 to 25 and each sheet number holds indexes 0
                            ' to 9, so 260 lines fit on one number. The line is stamped with the
                            ' current values before they advance, so only the next line moves on.
                            If Reihe = 25 Then
                                If BlattziffIndex = 9 Then
                                    ' After the tenth index the step is added until a free number
                                    ' is found, formatted with four digits. Example: sheet "0005"
                                    ' with step 100 gives "0105", or "0205" if "0105" already
                                    ' exists.
                                    Do
                                        BlattNr = Format(Val(BlattNr) + BlattNrHochzählen, "0000")
                                    Loop While AnzahlBlatt.Contains("K" + BlattNr)
                                    ' Registers the new number so a later overflow does not reuse
                                    ' it.
                                    AnzahlBlatt.Add(BlattNr, "K" + BlattNr)     'Als Vorhanden in Fremdschlüssel Collection rein
                                    Me.BlattUeberlaufAufgetreten = True
                                    BlattziffIndex = 0
                                Else
                                    BlattziffIndex += 1
                                End If
                                Reihe = 0
                            Else
                                Reihe += 1
                            End If
                            Me.Zeilen.Add(neu)
                        Next
                    End If
                End If
            Next
            If OZFehlt Then Hinweis = "Es existieren aufgemessene Positionen die keine OZ besitzen."
            If PaketDarin Then
                If Hinweis <> "" Then Hinweis += vbCrLf
                Hinweis += "Es existieren aufgemessene Positionen innerhalb eines Paketes."
            End If
            ' The closing sentence is added only when there is at least one hint.
            If Hinweis <> "" Then
                Hinweis += vbCrLf & "Diese Positionen können nicht exportiert werden!"
            End If

            HinweisMeldungen = Hinweis
        End If
        Return (Hinweis = "")
    End Function

    ''' <summary>
    ''' The record type is taken from the first two characters. "00" is the header; "11" is a text
    ''' line when column 13 holds "*" and a data line otherwise, and only data lines get a reference
    ''' to this object. Lines with any other prefix are dropped.
    ''' </summary>
    Public Sub ReadFile(Filename As String)
        Dim fn As Integer = FreeFile()
        Dim s As String
        Me.Filename = Filename
        Me.Zeilen = New ObjectModel.ObservableCollection(Of clsBaseREBDatenzeile)
        FileOpen(fn, Filename, OpenMode.Input)
        Do While Not EOF(fn)
            s = LineInput(fn)
            If Left(s, 2) = "00" Then
                Me.Zeilen.Add(New clsREBUeberschriftZeile(s))
            ElseIf Left(s, 2) = "11" Then
                If Mid(s, 13, 1) = "*" Then
                    Me.Zeilen.Add(New clsREBTextzeile(s))
                Else
                    Me.Zeilen.Add(New clsREBDatenzeile(s, Me))
                End If
            End If
        Loop
        FileClose(fn)
    End Sub

    ''' <summary>
    ''' Needs a file name set earlier by ReadFile or by the overload below.
    ''' </summary>
    Public Sub SaveFile()
        If Me.Filename <> "" Then
            SaveFile(Me.Filename)
        Else
            Throw New ArgumentException("SaveFile ohne Dateinamen aufgerufen")
        End If
    End Sub
    ''' <summary>
    ''' Opens the file for Output, so existing content is replaced; each line writes its own record
    ''' format in list order.
    ''' </summary>
    Public Sub SaveFile(FileName As String)
        Dim fn As Integer = FreeFile()
        Me.Filename = FileName
        FileOpen(fn, FileName, OpenMode.Output)
        For Each z As clsBaseREBDatenzeile In Me.Zeilen
            z.WriteToFile(fn)
        Next
        FileClose(fn)
    End Sub

    ''' <summary>
    ''' Merges data lines with formula number 91 that share sheet, OZ and formula number into the
    ''' first such line, keyed "K" &amp; BlattNr &amp; ";" &amp; OZ &amp; ";" &amp; REB_FormelNr.
    ''' The returned collection holds those first-line objects; they are the same objects as in
    ''' Zeilen, so their evrovan_Formeltext changes there too. Every processed line gets Verarbeitet
    ''' = True.
    ''' </summary>
    Private Function GleicheDatenZeilenZusammenfassen() As Collection
        Dim Zeilen As New Collection
        Dim neu As clsREBDatenzeile
        Dim Vorzeichen As String
        For Each z As clsBaseREBDatenzeile In Me.Zeilen
            If TypeOf z Is clsREBDatenzeile AndAlso z.REB_FormelNr = 91 Then
                Vorzeichen = CType(z, clsREBDatenzeile).VorzeichenFaktor
                ' A leading plus is dropped, so only a minus is written before the factor.
                If Vorzeichen = "+" Then Vorzeichen = ""
                Try
                    ' Looking up a missing key throws, and the Catch branch treats this as the
                    ' first line of its group.
                    neu = CType(Zeilen("K" & z.BlattNr & ";" & z.OZ & ";" & z.REB_FormelNr), clsREBDatenzeile)
                    ' An "=" already in the merged text is turned into "+", so the formula keeps
                    ' adding on; TrimEnd is applied to the whole text.
                    If InStr(neu.evrovan_Formeltext, "=") > 0 Then
                        neu.evrovan_Formeltext = Replace(neu.evrovan_Formeltext, "=", "+").TrimEnd
                    End If
                    ' A factor other than 1 wraps the formula: a factor of 2 on "3*4" appends the
                    ' sign, 2 formatted with three decimals, then "*(3*4)".
                    If z.Faktor <> 1 Then
                        neu.evrovan_Formeltext = neu.evrovan_Formeltext & Vorzeichen & Format(z.Faktor, "#,###0.000") & "*(" & z.Formeltext.TrimEnd & ")"
                    Else
                        neu.evrovan_Formeltext = neu.evrovan_Formeltext & z.Formeltext.TrimEnd
                    End If
                Catch ex As Exception
                    ' For the first line of a group with a factor, any "=" is taken out of the
                    ' formula and placed after the closing parenthesis.
                    If z.Faktor <> 1 AndAlso z.Formeltext.Contains("=") Then
                        z.evrovan_Formeltext = Vorzeichen & Format(z.Faktor, "#,###0.000") & "*(" & z.Formeltext.TrimEnd.Replace("=", "") & ")="
                    ElseIf z.Faktor <> 1 Then
                        z.evrovan_Formeltext = Format(z.Faktor, "#,###0.000") & "*(" & z.Formeltext.TrimEnd & ")"
                    Else
                        z.evrovan_Formeltext = z.Formeltext.TrimEnd
                    End If
                    Zeilen.Add(z, "K" & z.BlattNr & ";" & z.OZ & ";" & z.REB_FormelNr)
                End Try
                z.Verarbeitet = True
            End If
        Next
        Return Zeilen
    End Function

    ''' <summary>
    ''' Both branches resolve a line with LfdZaehler 0 through its OZ among the order-confirmation
    ''' positions. Lines whose OZ has no matching position are marked PositionNichtGefunden, where
    ''' the code does so, instead of being saved as quantities.
    ''' </summary>
    Public Overrides Sub SaveChanges()
        Dim Projektauftrag As clsProjektauftrag
        Dim Pos As clsBaseAuftragPosition
        Dim Positionen As clsPositionCollection

        ' Without an assigned order, a new one is filled with SetAuftragDaten for AuftragNr.
        If Me.Projektauftrag Is Nothing Then
            Projektauftrag = New clsProjektauftrag
            Call Projektauftrag.SetAuftragDaten(Me.AuftragNr)
        Else
            Projektauftrag = Me.Projektauftrag
        End If
        Me.VorhandeneAufmassBlaetter = New Collection
        Me.DABlätter = New tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter
        Me.DAMengen = New tblAuftrag_Aufmass_MengenTableAdapters.Auftrag_Aufmaß_MengenTableAdapter
        Me.DAREBDaten = New tblAuftrag_Aufmass_Mengen_DetailsTableAdapters.Auftrag_Aufmass_Mengen_DetailsTableAdapter
        For Each ab As clsAufmassBlatt In Projektauftrag.AufmassBlaetter.Items
            Me.VorhandeneAufmassBlaetter.Add(ab.BlattNr.ToString, "K" + ab.BlattNr.ToString)
        Next
        Positionen = Projektauftrag.PositionenZuStatus(evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", False)
        'Daten alle Positionen welche in einer OZ vorhanden sind in die Formelbuchsabe stellen und wegschreiben
        If Me.Projektauftrag Is Nothing Then
            ' Merged data lines are written as measurement quantities; a line whose OZ matches no
            ' position is not written here.
            For Each neu As clsBaseREBDatenzeile In GleicheDatenZeilenZusammenfassen()
                If neu.AuftragNr = "" Then neu.AuftragNr = Me.AuftragNr
                If TypeOf neu Is clsREBDatenzeile AndAlso neu.REB_FormelNr = 91 Then
                    If neu.LfdZaehler = 0 Then
                        Pos = Positionen.Item_OZ(neu.OZ)
                        If Not Pos Is Nothing Then
                            neu.LfdZaehler = Pos.LfdZaehler
                            neu.SaveToAufmassMengen()
                        End If
                    Else
                        neu.SaveToAufmassMengen()
                    End If
                End If
            Next
            ' Every line, text and header lines included, is then saved on its own. A line that
            ' already has an LfdZaehler loses its not-found flag.
            For Each neu As clsBaseREBDatenzeile In Me.Zeilen
                If neu.AuftragNr = "" Then neu.AuftragNr = Me.AuftragNr
                If neu.LfdZaehler = 0 Then
                    Pos = Positionen.Item_OZ(neu.OZ)
                    If Not Pos Is Nothing Then
                        neu.LfdZaehler = Pos.LfdZaehler
                        neu.SaveChanges()
                    Else
                        If TypeOf neu Is clsREBDatenzeile AndAlso neu.REB_FormelNr = 91 Then
                            neu.PositionNichtGefunden = True
                        End If
                    End If
                Else
                    neu.PositionNichtGefunden = False
                    neu.SaveChanges()
                End If
            Next
            'Die Daten über die Funktion Eintragen werden in die Mengen Details geschrieben
            evrovanProjektauftragAufmass.AufmassMengenInPositionenEintragen(Me.AuftragNr)
        Else
            Dim FormelParser As New clsFormelParser
            Dim Ergebnis As String = ""
            'Daten alle Positionen welche in einer OZ vorhanden sind in die Formelbuchsabe stellen und wegschreiben
            For Each neu As clsBaseREBDatenzeile In GleicheDatenZeilenZusammenfassen()
                If TypeOf neu Is clsREBDatenzeile AndAlso neu.REB_FormelNr = 91 Then
                    If neu.LfdZaehler = 0 Then
                        Pos = Positionen.Item_OZ(neu.OZ)
                    Else
                        Pos = Positionen.Item_LfdZaehler(neu.LfdZaehler)
                    End If
                    If Not Pos Is Nothing Then
                        'Kopfdaten in clsAufmassblatt zusammenbauen IN DB speichern --> Wenn es nicht schon besteht
                        Dim neuesAufmassblatt As clsAufmassBlatt
                        Try
                            ' A sheet number not yet in the database gets a new sheet dated today
                            ' with the note "REB Import", saved at once and registered. Any
                            ' exception in this block is caught and ignored, and the search below
                            ' runs anyway.
                            If Not Me.VorhandeneAufmassBlaetter.Contains("K" + neu.BlattNr) Then
                                neuesAufmassblatt = Me.Projektauftrag.AufmassBlaetter.CreateAufmassblatt
                                neuesAufmassblatt.AuftragNr = Me.AuftragNr
                                neuesAufmassblatt.BlattNr = neu.BlattNr
                                neuesAufmassblatt.Datum = Date.Today
                                neuesAufmassblatt.Erlaeuterung = "REB Import"
                                neuesAufmassblatt.KontrolleZuBlattNr = ""
                                Me.Projektauftrag.AufmassBlaetter.Add(neuesAufmassblatt)
                                neuesAufmassblatt.SaveChanges()
                                Me.VorhandeneAufmassBlaetter.Add(neuesAufmassblatt.BlattNr, "K" + neuesAufmassblatt.BlattNr)
                            End If
                        Catch ex As Exception

                        End Try

                        ' Only the first quantity on the sheet with the position's LfdZaehler is
                        ' updated, because of the Exit For below.
                        For Each AufmassBlatt As clsAufmassBlatt In Me.Projektauftrag.AufmassBlaetter.Items
                            If AufmassBlatt.BlattNr = neu.BlattNr Then
                                For Each AufmassMenge As clsAufmassPosition In AufmassBlatt.AufmassMengen.Items
                                    If AufmassMenge.LfdZaehler = Pos.LfdZaehler Then
                                        ' The merged formula is stored without "=" and without
                                        ' trailing spaces.
                                        AufmassMenge.BerechnungsFeld = Replace(neu.evrovan_Formeltext, "=", "").TrimEnd
                                        AufmassMenge.SortKey = CType(neu, clsREBDatenzeile).Erlaeuterung.TrimEnd
                                        ' Fomel auswerten 
                                        Ergebnis = ""
                                        Try
                                            Ergebnis = FormelParser.EvalFormel(AufmassMenge.BerechnungsFeld)
                                            ' The result may use a decimal comma, but Val only
                                            ' reads a point, so "12,5" is turned into "12.5"
                                            ' first.
                                            AufmassMenge.Menge = Val(Replace(Ergebnis, ",", "."))
                                        Catch ex As Exception
                                            neu.Fehlertexte = neu.Fehlertexte & ex.Message & vbCrLf
                                            neu.Fehlercode = 1
                                        End Try
                                        ' An empty result, a non-numeric result or "+unendlich"
                                        ' sets bit 1 of Fehlercode and adds a message, on top of
                                        ' any evaluation exception already recorded.
                                        If Not (IsNumeric(Ergebnis) AndAlso Ergebnis <> "+unendlich") OrElse Ergebnis = "" Then
                                            neu.Fehlercode = neu.Fehlercode Or 1
                                            neu.Fehlertexte = neu.Fehlertexte & "Formel konnte nicht ausgewertet werden" & vbCrLf
                                        End If
                                        ' The old quantity details are cleared before the quantity
                                        ' is saved.
                                        AufmassMenge.MengenDetails.Clear()
                                        AufmassMenge.SaveChanges()
                                        For Each ap As clsBaseREBDatenzeile In Me.Zeilen
                                            Pos = Positionen.Item_OZ(neu.OZ)
                                            If Not Pos Is Nothing Then
                                                neu.AuftragNr = Me.AuftragNr
                                                neu.LfdZaehler = Pos.LfdZaehler
                                                neu.SaveChanges()
                                            Else
                                                If TypeOf neu Is clsREBDatenzeile AndAlso neu.REB_FormelNr = 91 Then
                                                    neu.PositionNichtGefunden = True
                                                    neu.SaveChanges()
                                                End If
                                            End If
                                        Next
                                        Exit For
                                    End If
                                Next
                            End If
                        Next
                    End If
                End If
            Next
            ' Each sheet's quantities are written to the database and then reloaded so the details
            ' show the newly stored state.
            For Each AufmassBlatt As clsAufmassBlatt In Me.Projektauftrag.AufmassBlaetter.Items
                AufmassBlatt.AufmassMengen.SaveDataTableToDB()
                AufmassBlatt.LoadAufmassBlattMengen()   ' Noch ein Reload wegen den MengenDetails
            Next
        End If
    End Sub
    ''' <summary>
    ''' Sucht ob es Positionen mit Fehler hat, welche beim Verarbeiten der Daten aufgetretetn sind. 
    ''' handelt es sich zB um Positionen die nicht gefunden zur Formel wurde.
    ''' </summary>
    ''' <returns> True = Es ist eine Position mit Fehler vorhanden oder False</returns>
    ''' <remarks></remarks>
    Public Function ExistPositionMitFehler() As Boolean
        For Each neu As clsBaseREBDatenzeile In Me.Zeilen
            ' Only data lines count; Fehlercode is set when SaveChanges evaluates formulas on the
            ' path with an assigned Projektauftrag.
            If TypeOf neu Is clsREBDatenzeile AndAlso neu.Fehlercode <> 0 Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' True when any data line had no position for its OZ in the last SaveChanges call.
    ''' </summary>
    Public Function ExistPositionNichtGefunden() As Boolean
        For Each neu As clsBaseREBDatenzeile In Me.Zeilen
            If TypeOf neu Is clsREBDatenzeile AndAlso neu.PositionNichtGefunden Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Delete has an empty body, so calling it changes neither the lines nor the database.
    ''' </summary>
    Public Overrides Sub Delete()

    End Sub

End Class
