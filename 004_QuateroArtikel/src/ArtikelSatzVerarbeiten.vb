' Manages a cursor over article rows loaded into an in-memory DataTable and writes the current
' record back. DatenSourceFürOpenFestlegen picks the table (Artikel, Artikel_Gefunden or
' ArtikelUGS) for each query and also decides which column names are read and written. Rows of the
' latter two tables are limited to the program id fetched in the constructor. Open, OpenArtikel,
' OpenTabelleForBestellNummerSuche and SucheStarten_Bestellnr fill m_dt and the row count.
' ReadFirst, ReadNext, ReadPrev and ReadLast then move m_SatzNr and load that row into the shared
' m_ArtikelSatz, from which AddArtikel and EigenenLangTextSchreiben also take their values.
Imports Quatero.Basis.Datentypen

Partial Public Class Sätze

    Public Class ArtikelSatzVerarbeiten
        ''' <summary>
        ''' Set this before opening or reading. The open methods, DatenLesenDatei and
        ''' DatenFelderBesetzen all branch on it, and it must match the table m_dt came from so that
        ''' DatenLesenDatei picks the right key column and SatzFüllen the right column names.
        ''' </summary>
        Property DatenSourceFürOpenFestlegen As DatenSourceBeimLesen

        ''' <summary>
        ''' Artikel_SuchenStored has no branch in Open, OpenTabelleForBestellNummerSuche or
        ''' DatenLesenDatei. In DatenLesenDatei it ends in the message box and returns False.
        ''' </summary>
        Public Enum DatenSourceBeimLesen
            Artikel
            Artikel_Gefunden
            Artikel_UGS
            Artikel_SuchenStored
        End Enum

        Public Enum enumSuchRichtung
            Exakt
            Random
            Naechster
            Vorher
        End Enum

        ''' <summary>
        ''' Rows of the most recent load; every Read method indexes into it by m_SatzNr.
        ''' </summary>
        Private m_dt As DataTable
        ''' <summary>
        ''' Row count of m_dt, stored right after each load; EOF compares the cursor against it.
        ''' </summary>
        Private m_AnzahlSätze As Long
        ''' <summary>
        ''' Program id from the constructor. It limits Artikel_Gefunden by RechnerID and ArtikelUGS
        ''' by ProgID to rows carrying this id.
        ''' </summary>
        Private m_ProgId As String
        ''' <summary>
        ''' Zero-based index of the current row in m_dt.
        ''' </summary>
        Private m_SatzNr As Long

        ''' <summary>
        ''' Search keys for OpenTabelleForBestellNummerSuche and SucheStarten_Bestellnr; SchonDa
        ''' overwrites both.
        ''' </summary>
        Property HKZ As String
        Property BestellNr As String
        Property LangTextLesen As Boolean
        Property LangTextSchreiben As Boolean
        Property EinkaufBerechnen As Boolean
        Property ArtikelID As Integer

        ''' <summary>
        ''' Adds the Uebernehmen filter and the program id to the caller's condition. The default
        ''' "1=1" keeps the WHERE valid when no condition is given, e.g. WHERE 1=1 AND Uebernehmen
        ''' &lt;&gt;0 AND RechnerID='&lt;id&gt;' Order BY Sortierung.
        ''' </summary>
        Private Function GetArtikel_Gefunden_SQL(Optional strWhere As String = "1=1", Optional Sortierung As String = "Sortierung") As String
            Return "Select * FROM Artikel_Gefunden WHERE " & strWhere & " AND Uebernehmen <>0 AND RechnerID='" & m_ProgId & "' Order BY " & Sortierung
        End Function

        Private Function GetArtikel_UGS_SQL(Optional strWhere As String = "1=1", Optional Sortierung As String = "Sortierung") As String
            Return "Select * FROM ArtikelUGS WHERE " & strWhere & " AND Uebernehmen <>0 AND ProgID='" & m_ProgId & "' Order BY " & Sortierung
        End Function

        ''' <summary>
        ''' Artikel rows carry no program id, so only the caller's condition applies; the default
        ''' order is HKZ, then Bestellnr.
        ''' </summary>
        Private Function GetArtikel_SQL(Optional strWhere As String = "1=1", Optional Sortierung As String = "HKZ, Bestellnr") As String
            Return "Select * FROM Artikel WHERE " & strWhere & " Order BY " & Sortierung
        End Function

        ''' <summary>
        ''' Loads the table chosen by DatenSourceFürOpenFestlegen using each SQL builder's default
        ''' condition and sort. It stores the row count for EOF and returns it. m_SatzNr is not
        ''' reset, so ReadFirst is the usual next call.
        ''' </summary>
        Public Function Open(Optional Sortierung As String = "Sortierung",
                             Optional strWhere As String = "1=1") As Integer
            Select Case DatenSourceFürOpenFestlegen
                Case DatenSourceBeimLesen.Artikel
                    m_dt = DatenHandling_Tools.SqlConnector.GetData(GetArtikel_SQL)

                Case DatenSourceBeimLesen.Artikel_Gefunden
                    m_dt = DatenHandling_Tools.SqlConnector.GetData(GetArtikel_Gefunden_SQL)

                Case DatenSourceBeimLesen.Artikel_UGS
                    m_dt = DatenHandling_Tools.SqlConnector.GetData(GetArtikel_UGS_SQL)

            End Select
            m_AnzahlSätze = UtilInt.NZ(m_dt.Rows.Count, 0)
            Return UtilInt.NZ(m_dt.Rows.Count, 0)
        End Function

        ''' <summary>
        ''' Queries Artikel whatever DatenSourceFürOpenFestlegen is, but ReadFirst reads the row
        ''' according to that property, which should therefore be Artikel. The integer goes into the
        ''' SQL unquoted.
        ''' </summary>
        Public Function OpenArtikel(Nummer As Integer) As Integer
            Dim strWhere As String
            strWhere = "Nummer=" & UtilInt.NZ(Nummer)

            m_dt = DatenHandling_Tools.SqlConnector.GetData(GetArtikel_SQL(strWhere, "Nummer"))
            m_AnzahlSätze = UtilInt.NZ(m_dt.Rows.Count, 0)
            Return UtilInt.NZ(m_dt.Rows.Count, 0)
        End Function

        ''' <summary>
        ''' Single quotes in both keys are doubled so a value like O'Brien stays inside its SQL
        ''' literal.
        ''' </summary>
        Public Function OpenArtikel(suchHKZ As String, suchBestellNr As String) As Integer
            Dim strWhere As String
            strWhere = "HKZ='" & Replace(UtilString.NZ(suchHKZ), "'", "''") & "' AND Bestellnr='" & Replace(suchBestellNr, "'", "''") & "'"

            m_dt = DatenHandling_Tools.SqlConnector.GetData(GetArtikel_SQL(strWhere, "Nummer"))
            m_AnzahlSätze = UtilInt.NZ(m_dt.Rows.Count, 0)
            Return UtilInt.NZ(m_dt.Rows.Count, 0)
        End Function


        Public Property SuchRichtung As enumSuchRichtung

        ''' <summary>
        ''' Turns SuchRichtung into the comparison used on BestellNr: Exakt gives "=", Naechster
        ''' "&gt;", Vorher "&lt;", and Random or any other value "&gt;=". Example: Naechster with
        ''' BestellNr 100 yields BestellNr&gt;'100', which is compared as text.
        ''' </summary>
        Private Function OperatorSetzenAnhandSuchRichtung() As String
            Select Case SuchRichtung
                Case enumSuchRichtung.Exakt
                    Return "="

                Case enumSuchRichtung.Random
                    Return ">="

                Case enumSuchRichtung.Naechster
                    Return ">"

                Case enumSuchRichtung.Vorher
                    Return "<"

                Case Else
                    Return ">="

            End Select
        End Function

        Public Property FreieSuchWhereKlausel As String = ""

        Public Property Suchtiefe As Integer = 1

        ''' <summary>
        ''' Builds a SELECT Nummer query on Artikel with the SuchRichtung operator and hands it to a
        ''' new ArtikelSuche limited to one article, whose Artikel_UGSTabelleFüllen is then called.
        ''' Afterwards this object switches to the Artikel_UGS source and reopens with an exact HKZ
        ''' and BestellNr match. It returns True when at least one ArtikelUGS row is found.
        ''' </summary>
        Public Function SucheStarten_Bestellnr() As Boolean
            Dim strWhere As String
            Dim SuchOperator As String
            Dim SuchSatz As New ArtikelSuche

            Me.akSuchIndex = ArtikelSuche.SuchIndexe.cnstBestellNrSuche
            SuchSatz.LangTextLesen = Me.LangTextLesen
            SuchSatz.NeuerSuchVorgang = True
            SuchSatz.AbAktuelledieNaechsten100 = False
            SuchSatz.NurLagerArtikel = False
            SuchSatz.SuchIndex = ArtikelSuche.SuchIndexe.cnstBestellNrSuche
            SuchSatz.MaxAnzahlArtikel = 1

            SuchOperator = OperatorSetzenAnhandSuchRichtung()

            strWhere = "SELECT Nummer FROM Artikel WHERE BestellNr" & SuchOperator & "'" & Replace(BestellNr, "'", "''") & "'"
            ' HKZ narrows the Artikel query only when it is filled; an empty HKZ searches across
            ' all HKZ values.
            If Not (UtilString.IsStringLeer(HKZ)) Then
                strWhere = strWhere & " AND HKZ='" & Replace(HKZ, "'", "''") & "'"
            End If

            SuchSatz.FreieSuchAbfrage = strWhere
            SuchSatz.Artikel_UGSTabelleFüllen()
            ' The switch to Artikel_UGS stays in effect for later Open, Read and AddArtikel calls
            ' on this object.
            Me.DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS

            Return OpenTabelleForBestellNummerSuche("=") > 0

        End Function

        ''' <summary>
        ''' Always filters on the exact HKZ plus BestellNr compared with SuchOperator. For
        ''' Artikel_Gefunden and ArtikelUGS it also filters on the program id, but unlike Open not
        ''' on Uebernehmen. Returns the row count, which is also stored for EOF.
        ''' </summary>
        Public Function OpenTabelleForBestellNummerSuche(Optional SuchOperator As String = "=") As Integer
            Select Case DatenSourceFürOpenFestlegen
                Case DatenSourceBeimLesen.Artikel
                    m_dt = DatenHandling_Tools.SqlConnector.GetData("Select * FROM Artikel WHERE HKZ='" & _
                                                                    Replace(HKZ, "'", "''") & "' AND BestellNr" & SuchOperator & "'" & _
                                                                    Replace(BestellNr, "'", "''") & "'")

                Case DatenSourceBeimLesen.Artikel_Gefunden
                    m_dt = DatenHandling_Tools.SqlConnector.GetData("Select * FROM Artikel_Gefunden WHERE HKZ='" & _
                                                                    Replace(HKZ, "'", "''") & "' AND BestellNr" & SuchOperator & "'" & _
                                                                    Replace(BestellNr, "'", "''") & "' AND RechnerID='" & m_ProgId & "'")

                Case DatenSourceBeimLesen.Artikel_UGS
                    m_dt = DatenHandling_Tools.SqlConnector.GetData("Select * FROM ArtikelUGS WHERE HKZ='" &
                                                                    Replace(HKZ, "'", "''") & "' AND BestellNr" & SuchOperator & "'" &
                                                                    Replace(BestellNr, "'", "''") & "' AND ProgID='" & m_ProgId & "'")

            End Select
            m_AnzahlSätze = UtilInt.NZ(m_dt.Rows.Count, 0)
            Return UtilInt.NZ(m_dt.Rows.Count, 0)

        End Function

        ''' <summary>
        ''' Loads row m_SatzNr into m_ArtikelSatz. The key column differs per table:
        ''' Artikel_Gefunden keeps the article number in ArtikelID, the others in Nummer. Returns
        ''' True once the source is recognised. An out-of-range index throws inside the Try, is
        ''' shown in a message box and yields False.
        ''' </summary>
        Private Function DatenLesenDatei() As Boolean
            Dim DatenFeld As String

            Try
                DatenLesenDatei = False
                Select Case DatenSourceFürOpenFestlegen
                    Case DatenSourceBeimLesen.Artikel
                        DatenFeld = "Nummer"

                    Case DatenSourceBeimLesen.Artikel_Gefunden
                        DatenFeld = "ArtikelID"

                    Case DatenSourceBeimLesen.Artikel_UGS
                        DatenFeld = "Nummer"

                    Case Else
                        DatenFeld = ""
                        MsgBox("Es wurde keine Datenquelle angegeben")
                        Exit Function

                End Select

                ' True is set before filling, so only an exception from the row access or from
                ' SuchSatzFüllen turns the result back to False.
                DatenLesenDatei = True
                m_ArtikelSatz.SuchSatzFüllen(m_dt.Rows(m_SatzNr), DatenFeld, DatenSourceFürOpenFestlegen)

            Catch Ex As Exception
                MsgBox(Ex.ToString)
                DatenLesenDatei = False
            End Try
        End Function

        ''' <summary>
        ''' Adds one column/value pair per field of m_ArtikelSatz to an insert or update command;
        ''' the caller executes it. sqlBefehl is untyped and late-bound, so both SqlShortInsert and
        ''' SqlShortUpdate fit. Column names follow DatenSourceFürOpenFestlegen: the list price is
        ''' ListenVk in ArtikelUGS and VkListe in Artikel, and the reference number is
        ''' ReferenzNummer in Artikel_Gefunden and RevNummer otherwise. The columns Rabatt through
        ''' Text4 go only to Artikel_Gefunden and ArtikelUGS, while Artikel gets RabattGr, Werks and
        ''' EigeneLohnMinuten instead.
        ''' </summary>
        Private Function DatenFelderBesetzen(ByRef sqlBefehl) As Boolean
            Try
                sqlBefehl.AddFeldWithValue("HKZ", UtilString.NZ(m_ArtikelSatz.HKZ))
                sqlBefehl.AddFeldWithValue("BestellNr", UtilString.NZ(m_ArtikelSatz.BestellNr))
                sqlBefehl.AddFeldWithValue("ArtikelNummer", UtilString.NZ(m_ArtikelSatz.ArtikelNummer))
                sqlBefehl.AddFeldWithValue("AlternativeArtikelNr", UtilString.NZ(m_ArtikelSatz.AlternativeArtikelNr))
                sqlBefehl.AddFeldWithValue("HerstellerNr", UtilString.NZ(m_ArtikelSatz.HerstellerNr))
                sqlBefehl.AddFeldWithValue("EuroArtikelNr", UtilString.NZ(m_ArtikelSatz.EuroArtikelNr))
                sqlBefehl.AddFeldWithValue("Text1", UtilString.NZ(m_ArtikelSatz.Text1))
                sqlBefehl.AddFeldWithValue("Text2", UtilString.NZ(m_ArtikelSatz.Text2))
                sqlBefehl.AddFeldWithValue("Text3", UtilString.NZ(m_ArtikelSatz.Text3))
                sqlBefehl.AddFeldWithValue("Matchcode", UtilString.NZ(m_ArtikelSatz.Matchcode))
                sqlBefehl.AddFeldWithValue("Brutto", UtilDouble.NZ(m_ArtikelSatz.Brutto))
                sqlBefehl.AddFeldWithValue("Netto", UtilDouble.NZ(m_ArtikelSatz.Netto))
                sqlBefehl.AddFeldWithValue("LohnMinuten", UtilDouble.NZ(m_ArtikelSatz.LohnMinuten))
                sqlBefehl.AddFeldWithValue("MengenEinheit", UtilString.NZ(m_ArtikelSatz.MengenEinheit))
                sqlBefehl.AddFeldWithValue("Mwst", UtilString.NZ(m_ArtikelSatz.Mwst))
                sqlBefehl.AddFeldWithValue("LangTextImmerDrucken", UtilBool.NZ(m_ArtikelSatz.LangTextImmerDrucken))
                sqlBefehl.AddFeldWithValue("Para35Anteil", UtilDouble.NZ(m_ArtikelSatz.Para35Anteil))
                sqlBefehl.AddFeldWithValue("PreisPer", m_ArtikelSatz.PreisPer)
                sqlBefehl.AddFeldWithValue("EK", UtilDouble.NZ(m_ArtikelSatz.EK))
                If DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS Then
                    sqlBefehl.AddFeldWithValue("ListenVk", UtilDouble.NZ(m_ArtikelSatz.ListenVk))
                End If

                If Me.DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_Gefunden Then
                    sqlBefehl.AddFeldWithValue("ReferenzNummer", UtilString.NZ(m_ArtikelSatz.ReferenzNummer))

                ElseIf Me.DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel Or
                       DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS Then
                    sqlBefehl.AddFeldWithValue("RevNummer", UtilString.NZ(m_ArtikelSatz.ReferenzNummer))
                End If

                If Me.DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel Then
                    sqlBefehl.AddFeldWithValue("VkListe", UtilDouble.NZ(m_ArtikelSatz.ListenVk))
                    sqlBefehl.AddFeldWithValue("VKListeFest", UtilBool.NZ(m_ArtikelSatz.VKListeFest))
                    sqlBefehl.AddFeldWithValue("VKZuschlagFest", UtilBool.NZ(m_ArtikelSatz.VKZuschlagFest))
                    sqlBefehl.AddFeldWithValue("EKFest", UtilBool.NZ(m_ArtikelSatz.EKFest))
                    sqlBefehl.AddFeldWithValue("Kennung", UtilInt.NZ(m_ArtikelSatz.Kennung))
                End If

                If Me.DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_Gefunden Or
                   Me.DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS Then
                    sqlBefehl.AddFeldWithValue("Rabatt", UtilDouble.NZ(m_ArtikelSatz.Rabatt))
                    sqlBefehl.AddFeldWithValue("Ebene", UtilInt.NZ(m_ArtikelSatz.Ebene))
                    sqlBefehl.AddFeldWithValue("Menge", UtilDouble.NZ(m_ArtikelSatz.Menge))
                    sqlBefehl.AddFeldWithValue("LohnminutenEigen", UtilDouble.NZ(m_ArtikelSatz.LohnminutenEigen))
                    sqlBefehl.AddFeldWithValue("VKZ_String", UtilString.NZ(m_ArtikelSatz.VKZ_String))
                    sqlBefehl.AddFeldWithValue("VKZ", UtilString.NZ(m_ArtikelSatz.Vkz))
                    sqlBefehl.AddFeldWithValue("Kennziffer", UtilString.NZ(m_ArtikelSatz.Kennziffer))
                    sqlBefehl.AddFeldWithValue("MakroNummer", UtilString.NZ(m_ArtikelSatz.MakroNummer))
                    sqlBefehl.AddFeldWithValue("ArtikelStufe", UtilInt.NZ(m_ArtikelSatz.ArtikelStufe))
                    sqlBefehl.AddFeldWithValue("MakroText", UtilString.NZ(m_ArtikelSatz.MakroText))
                    sqlBefehl.AddFeldWithValue("Uebernehmen", UtilBool.NZ(m_ArtikelSatz.Uebernehmen))
                    sqlBefehl.AddFeldWithValue("ZuschlagGruppe", UtilString.NZ(m_ArtikelSatz.ZuschlagGruppe))
                    sqlBefehl.AddFeldWithValue("ZuschlagVKKleinteile", UtilDouble.NZ(m_ArtikelSatz.ZuschlagVKKleinteile))
                    sqlBefehl.AddFeldWithValue("VKMultiKleinteile", UtilDouble.NZ(m_ArtikelSatz.VKMultiKleinteile))
                    sqlBefehl.AddFeldWithValue("PreisArt", UtilString.NZ(m_ArtikelSatz.PreisArt))
                    sqlBefehl.AddFeldWithValue("KZ", UtilInt.NZ(m_ArtikelSatz.KZ))
                    sqlBefehl.AddFeldWithValue("Werkspreis", UtilDouble.NZ(m_ArtikelSatz.Werkspreis))
                    sqlBefehl.AddFeldWithValue("Sortierung", UtilInt.NZ(m_ArtikelSatz.Sortierung))
                    sqlBefehl.AddFeldWithValue("LagerBestand", UtilDouble.NZ(m_ArtikelSatz.LagerBestand))
                    sqlBefehl.AddFeldWithValue("Lagerfach", UtilString.NZ(m_ArtikelSatz.Lagerfach))
                    sqlBefehl.AddFeldWithValue("LaumPosNummer", UtilString.NZ(m_ArtikelSatz.LaumPosNummer))
                    sqlBefehl.AddFeldWithValue("Zeile", UtilInt.NZ(m_ArtikelSatz.Zeile))
                    sqlBefehl.AddFeldWithValue("VonPos", UtilInt.NZ(m_ArtikelSatz.VonPos))
                    sqlBefehl.AddFeldWithValue("BisPos", UtilInt.NZ(m_ArtikelSatz.BisPos))
                    sqlBefehl.AddFeldWithValue("Lager", UtilInt.NZ(m_ArtikelSatz.Lager))
                    sqlBefehl.AddFeldWithValue("Rab_ZuschlagGruppeKleinteile", UtilString.NZ(m_ArtikelSatz.Rab_ZuschlagGruppeKleinteile))
                    sqlBefehl.AddFeldWithValue("Rab_ZuschlagGruppeAuftrag", UtilString.NZ(m_ArtikelSatz.Rab_ZuschlagGruppeAuftrag))
                    sqlBefehl.AddFeldWithValue("VKMulti", UtilDouble.NZ(m_ArtikelSatz.VKMulti))
                    sqlBefehl.AddFeldWithValue("ZuschlagVkAuftrag", UtilDouble.NZ(m_ArtikelSatz.ZuschlagVkAuftrag))
                    sqlBefehl.AddFeldWithValue("PositionsNummer", UtilInt.NZ(m_ArtikelSatz.PositionsNummer))
                    sqlBefehl.AddFeldWithValue("MakroSetMerker", UtilString.NZ(m_ArtikelSatz.MakroSetMerker))
                    sqlBefehl.AddFeldWithValue("Text4", UtilString.NZ(m_ArtikelSatz.Text4))

                Else
                    sqlBefehl.AddFeldWithValue("RabattGr", UtilString.NZ(m_ArtikelSatz.RabattGr))
                    sqlBefehl.AddFeldWithValue("Werks", UtilDouble.NZ(m_ArtikelSatz.Werkspreis))
                    sqlBefehl.AddFeldWithValue("EigeneLohnMinuten", UtilDouble.NZ(m_ArtikelSatz.LohnminutenEigen))
                End If
                ' The long text is written to ArtikelEigeneTexte here, before the caller executes
                ' the main command.
                If LangTextSchreiben Then
                    EigenenLangTextSchreiben()
                End If

            Catch Ex As Exception
                MsgBox(Ex.ToString)
            End Try
        End Function

        ''' <summary>
        ''' Fills and executes the long-text command itself. Nummer is passed as text built from
        ''' ArtikelID, matching the quoted key in the update filter of EigenenLangTextSchreiben.
        ''' </summary>
        Private Sub LangTextBesetzen(sqlShort)
            sqlShort.AddFeldWithValue("Nummer", UtilString.NZ(m_ArtikelSatz.ArtikelID))
            sqlShort.AddFeldWithValue("BestellNummer", UtilString.NZ(m_ArtikelSatz.BestellNr))
            sqlShort.AddFeldWithValue("Text1", UtilString.NZ(m_ArtikelSatz.Text1))
            sqlShort.AddFeldWithValue("Text2", UtilString.NZ(m_ArtikelSatz.Text2))
            sqlShort.AddFeldWithValue("TextFeld", UtilString.NZ(m_ArtikelSatz.Langtext))
            sqlShort.Execute()

        End Sub


        ''' <summary>
        ''' Writes only when m_ArtikelSatz.Langtext is not empty. A DLookUp on ArtikelEigeneTexte
        ''' decides between updating the existing row for this ArtikelID and inserting a new one.
        ''' </summary>
        Public Sub EigenenLangTextSchreiben()
            If Not (UtilString.IsStringLeer(m_ArtikelSatz.Langtext)) Then
                If Not (UtilInt.NumLeer(DatenHandling_Tools.SqlConnector.DLookUp("Nummer",
                                                                                 "ArtikelEigeneTexte",
                                                                                  "Nummer=" & m_ArtikelSatz.ArtikelID))) Then
                    Dim sqlShort As New Quatero.Basis.Datenbank.SqlShortUpdate("ArtikelEigeneTexte",
                                                                                "Nummer='" & m_ArtikelSatz.ArtikelID & "'")
                    LangTextBesetzen(sqlShort)
                Else
                    Dim sqlShort As New Quatero.Basis.Datenbank.SqlShortInsert("ArtikelEigeneTexte")
                    LangTextBesetzen(sqlShort)
                End If
            End If
        End Sub


        ''' <summary>
        ''' Copies the keys into HKZ and BestellNr and runs the exact search on the current source.
        ''' As a side effect, m_dt and the row count now hold the matching rows while m_SatzNr is
        ''' unchanged.
        ''' </summary>
        Public Function SchonDa(suchHkz As String, suchBestellnr As String) As Boolean
            Me.HKZ = suchHkz
            Me.BestellNr = suchBestellnr
            Return (OpenTabelleForBestellNummerSuche("=") > 0)
        End Function

        ''' <summary>
        ''' Writes m_ArtikelSatz to table Artikel. An existing HKZ/BestellNr pair is updated only
        ''' when WennVorhandenDannÜberschreiben is True and is otherwise left alone. A new pair is
        ''' inserted, then re-read with an exact search and ReadFirst so that m_ArtikelSatz holds
        ''' the stored row. SchonDa and DatenFelderBesetzen follow DatenSourceFürOpenFestlegen, so
        ''' the check and the column set refer to Artikel only when that property is Artikel.
        ''' </summary>
        Public Function AddArtikel(Optional WennVorhandenDannÜberschreiben As Boolean = True) As Boolean
            If SchonDa(m_ArtikelSatz.HKZ, m_ArtikelSatz.BestellNr) Then
                If WennVorhandenDannÜberschreiben Then
                    Dim sqlShort As New Quatero.Basis.Datenbank.SqlShortUpdate("Artikel",
                                                                                "BestellNr='" & Replace(m_ArtikelSatz.BestellNr, "'", "''") &
                                                                                 "' AND HKZ='" & Replace(m_ArtikelSatz.HKZ, "'", "''") & "'")
                    DatenFelderBesetzen(sqlShort)
                    sqlShort.Execute()
                End If

            Else
                Dim sqlShort As New Quatero.Basis.Datenbank.SqlShortInsert("Artikel")
                DatenFelderBesetzen(sqlShort)
                sqlShort.Execute()

                ' Relies on SchonDa having copied the record's HKZ and BestellNr into this
                ' object's search keys.
                OpenTabelleForBestellNummerSuche("=")
                ReadFirst()
            End If
        End Function

        ''' <summary>
        ''' True only at index 0. ReadPrev checks it after stepping back, so reaching index 0
        ''' returns False without loading that row; ReadFirst loads it.
        ''' </summary>
        Public Function BOF() As Boolean
            Return (m_SatzNr = 0)
        End Function

        ''' <summary>
        ''' Example: with 3 rows, indexes 0 to 2 are readable and index 3 counts as EOF. An empty
        ''' table is EOF at every index.
        ''' </summary>
        Public Function EOF() As Boolean
            Return ((m_SatzNr >= m_AnzahlSätze) Or (m_AnzahlSätze = 0))
        End Function

        ''' <summary>
        ''' Resets the cursor to the first row. On an empty table it returns False and leaves
        ''' m_ArtikelSatz untouched.
        ''' </summary>
        Public Function ReadFirst() As Boolean
            m_SatzNr = 0
            If Not (EOF) Then
                Return DatenLesenDatei()
            End If
        End Function

        ''' <summary>
        ''' Advances first and then checks. A False result leaves m_SatzNr past the end, and
        ''' m_ArtikelSatz keeps the last row read.
        ''' </summary>
        Public Function ReadNext() As Boolean
            m_SatzNr = m_SatzNr + 1
            If EOF() Then
                Return False
            Else
                Return DatenLesenDatei()
            End If
        End Function

        Public Function ReadPrev() As Boolean
            m_SatzNr = m_SatzNr - 1
            If BOF() Then
                Return False
            Else
                Return DatenLesenDatei()
            End If
        End Function

        ''' <summary>
        ''' Has no EOF check: on an empty table the index becomes -1, the row access in
        ''' DatenLesenDatei throws, and the result is False after the message box.
        ''' </summary>
        Public Function ReadLast() As Boolean
            m_SatzNr = m_AnzahlSätze - 1
            Return DatenLesenDatei
        End Function

        Private Property akSuchIndex As ArtikelSuche.SuchIndexe

        ''' <summary>
        ''' The current record, shared by the read and write paths. DatenLesenDatei fills it;
        ''' DatenFelderBesetzen, EigenenLangTextSchreiben and AddArtikel read it, so callers set its
        ''' fields before AddArtikel.
        ''' </summary>
        Public m_ArtikelSatz As New Sätze.ArtikelSuchSatz

        ''' <summary>
        ''' The program id is needed before any query on Artikel_Gefunden or ArtikelUGS, since those
        ''' filter by it.
        ''' </summary>
        Public Sub New()
            m_ProgId = SharedFunktionen.GetProgId

        End Sub
    End Class

End Class
