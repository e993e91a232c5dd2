' Loads article rows from one of three tables (Artikel, Artikel_Gefunden or ArtikelUGS) into an
' in-memory DataTable, moves a cursor over them and copies the current row into the public
' m_ArtikelSatz buffer; it also writes that buffer back to the Artikel table as an insert or
' update. DatenSourceFürOpenFestlegen must be set before any open, read or write, because it
' chooses the table, the key column used when copying a row and the set of columns written. The
' usual order is an open call (Open, OpenArtikel, OpenTabelleForBestellNummerSuche), then
' ReadFirst or ReadLast, then ReadNext or ReadPrev. Rows from the two work tables are limited to
' the program id taken once in the constructor.
Option Explicit On
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilTypen
Imports System.Data
Imports Quatero.Artikel.Utilities

Public Class ArtikelSatzVerarbeiten
    ''' <summary>
    ''' Result of the most recent open; every open call replaces it, and the move functions index
    ''' into it.
    ''' </summary>
    Dim m_dt As DataTable
    ''' <summary>
    ''' Row count cached at each open; EOF compares the cursor against it, so it must be refreshed
    ''' whenever m_dt changes.
    ''' </summary>
    Dim m_AnzahlSätze As Long
    ''' <summary>
    ''' Value matched against RechnerID (Artikel_Gefunden) or ProgID (ArtikelUGS), so each program
    ''' sees only its own work rows.
    ''' </summary>
    Dim m_ProgId As String
    ''' <summary>
    ''' Zero-based row index into m_dt; opens do not reset it, so ReadFirst or ReadLast has to
    ''' follow an open.
    ''' </summary>
    Dim m_SatzNr As Long
    ''' <summary>
    ''' Chooses the source table for Open and OpenTabelleForBestellNummerSuche, the key column in
    ''' DatenLesenDatei and the column set in DatenFelderBesetzen.
    ''' </summary>
    Property DatenSourceFürOpenFestlegen As DatenSourceBeimLesen
    ''' <summary>
    ''' Search key used by OpenTabelleForBestellNummerSuche and SucheStarten_Bestellnr; SchonDa
    ''' overwrites it together with BestellNr.
    ''' </summary>
    Property HKZ As String
    Property BestellNr As String
    Property LangTextLesen As Boolean
    Property LangTextSchreiben As Boolean
    Property EinkaufBerechnen As Boolean
    Property ArtikelID As Integer
    Property FreieSuchWhereKlausel As String = ""
    Property Suchtiefe As Integer = 1
    ''' <summary>
    ''' Read only by OperatorSetzenAnhandSuchRichtung to pick the comparison in
    ''' SucheStarten_Bestellnr.
    ''' </summary>
    Property SuchRichtung As enumSuchRichtung

    Private Property akSuchIndex As ArtikelSuche.SuchIndexe
    '********************************************************************************************************************************
    Private Function SqlText(Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function
    '********************************************************************************************************************************
    Private Function GetArtikel_Gefunden_SQL(Optional strWhere As String = "1=1", Optional Sortierung As String = "Sortierung") As String
        Return ("Select * FROM Artikel_Gefunden WHERE " + strWhere + " AND Uebernehmen <>0 AND RechnerID='" + m_ProgId + "' Order BY " + Sortierung)
    End Function
    ''' <summary>
    ''' Same shape as the Artikel_Gefunden query, but this table keeps the program id in the ProgID
    ''' column.
    ''' </summary>
    Private Function GetArtikel_UGS_SQL(Optional strWhere As String = "1=1", Optional Sortierung As String = "Sortierung") As String
        Return ("Select * FROM ArtikelUGS WHERE " + strWhere + " AND Uebernehmen <>0 AND ProgID='" + m_ProgId + "' Order BY " + Sortierung)
    End Function
    ''' <summary>
    ''' The master table has no Uebernehmen or program filter.
    ''' </summary>
    Private Function GetArtikel_SQL(Optional strWhere As String = "1=1", Optional Sortierung As String = "HKZ, Bestellnr") As String
        Return ("Select * FROM Artikel WHERE " + strWhere + " Order BY " + Sortierung)
    End Function
    '********************************************************************************************************************************
    Function Open(Optional Sortierung As String = "Sortierung", Optional strWhere As String = "1=1") As Integer
        Select Case DatenSourceFürOpenFestlegen
            Case Sätze.DatenSourceBeimLesen.Artikel
                m_dt = SqlConnector.GetData(GetArtikel_SQL(strWhere, "HKZ, Bestellnr"))
            Case Sätze.DatenSourceBeimLesen.Artikel_Gefunden
                m_dt = SqlConnector.GetData(GetArtikel_Gefunden_SQL(strWhere, Sortierung))
            Case Sätze.DatenSourceBeimLesen.Artikel_UGS
                m_dt = SqlConnector.GetData(GetArtikel_UGS_SQL(strWhere, Sortierung))
        End Select
        m_AnzahlSätze = NZ(m_dt.Rows.Count, 0)
        Return (NZ(m_dt.Rows.Count, 0))
    End Function
    '********************************************************************************************************************************
    Function OpenArtikel(Nummer As Integer) As Integer
        Dim Where As String
        Where = "Nummer=" & NZ(Nummer)
        m_dt = SqlConnector.GetData(GetArtikel_SQL(Where, "Nummer"))
        m_AnzahlSätze = NZ(m_dt.Rows.Count, 0)
        Return (NZ(m_dt.Rows.Count, 0))
    End Function
    '********************************************************************************************************************************
    Function OpenArtikel(suchHKZ As String, suchBestellNr As String) As Integer
        Dim Where As String
        ' HKZ goes through NZ and quoting, BestellNr only through quoting; both must match
        ' exactly.
        Where = "HKZ='" + SqlText(NZ(suchHKZ)) + "' AND Bestellnr='" + SqlText(suchBestellNr) + "'"
        m_dt = SqlConnector.GetData(GetArtikel_SQL(Where, "Nummer"))
        m_AnzahlSätze = NZ(m_dt.Rows.Count, 0)
        Return (NZ(m_dt.Rows.Count, 0))
    End Function
    '********************************************************************************************************************************
    Private Function OperatorSetzenAnhandSuchRichtung() As String
        Select Case SuchRichtung
            Case enumSuchRichtung.Exakt
                Return "="
            Case enumSuchRichtung.Naechster
                Return (">")
            Case enumSuchRichtung.Random
                Return (">=")
            Case enumSuchRichtung.Vorher
                Return ("<")
            Case Else
                Return (">=")
        End Select
    End Function
    '********************************************************************************************************************************
    Function SucheStarten_Bestellnr() As Boolean
        Dim NeueSuche As ArtikelSuche
        Dim SuchOperator As String
        Dim FreieSuchAbfrage As String

        NeueSuche = New ArtikelSuche
        akSuchIndex = ArtikelSuche.SuchIndexe.cnstBestellNrSuche
        NeueSuche.LangTextLesen = LangTextLesen
        NeueSuche.NeuerSuchVorgang = True
        NeueSuche.AbAktuelledieNaechsten100 = False
        NeueSuche.NurLagerArtikel = False
        NeueSuche.SuchIndex = ArtikelSuche.SuchIndexe.cnstBestellNrSuche
        NeueSuche.MaxAnzahlArtikel = 1

        SucheStarten_Bestellnr = False
        SuchOperator = OperatorSetzenAnhandSuchRichtung()
        ' With SuchRichtung = Naechster and BestellNr 100 the query reads BestellNr>'100'; the
        ' column is compared as a string literal.
        FreieSuchAbfrage = "SELECT Nummer FROM Artikel WHERE BestellNr" + SuchOperator + "'" & SqlText(BestellNr) & "'"
        ' The manufacturer code narrows the search only when HKZ is not empty.
        If Not UtilString.IsStringLeer(HKZ) Then
            FreieSuchAbfrage = FreieSuchAbfrage & " AND HKZ='" & SqlText(HKZ) & "'"
        End If
        NeueSuche.FreieSuchAbfrage = FreieSuchAbfrage
        NeueSuche.Artikel_UGSTabelleFüllen(False)
        ' The source stays switched after the search, so later reads and AddArtikel calls follow
        ' the ArtikelUGS rules until it is set again.
        DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS
        ' The reopen uses the default "=" operator with both HKZ and BestellNr, whatever
        ' SuchRichtung was.
        Return (OpenTabelleForBestellNummerSuche() > 0)
    End Function
    '********************************************************************************************************************************
    Function OpenTabelleForBestellNummerSuche(Optional SuchOperator As String = "=") As Integer
        Select Case DatenSourceFürOpenFestlegen
            Case Sätze.DatenSourceBeimLesen.Artikel
                m_dt = SqlConnector.GetData("Select * FROM Artikel WHERE HKZ='" + SqlText(HKZ) + "' AND BestellNr" + SuchOperator + "'" + SqlText(BestellNr) + "'")
            Case Sätze.DatenSourceBeimLesen.Artikel_Gefunden
                m_dt = SqlConnector.GetData("Select * FROM Artikel_Gefunden WHERE HKZ='" + SqlText(HKZ) + "' AND BestellNr" + SuchOperator + "'" + SqlText(BestellNr) + "' AND RechnerID='" & m_ProgId & "'")
            Case Sätze.DatenSourceBeimLesen.Artikel_UGS
                m_dt = SqlConnector.GetData("Select * FROM ArtikelUGS WHERE HKZ='" + SqlText(HKZ) + "' AND BestellNr" + SuchOperator + "'" + SqlText(BestellNr) + "' AND ProgID='" & m_ProgId & "'")
        End Select
        m_AnzahlSätze = NZ(m_dt.Rows.Count, 0)
        Return (NZ(m_dt.Rows.Count, 0))
    End Function
    '********************************************************************************************************************************
    Private Function DatenLesenDatei() As Boolean
        Try
            Dim SatzID As String
            DatenLesenDatei = False
            Select Case DatenSourceFürOpenFestlegen
                Case Sätze.DatenSourceBeimLesen.Artikel
                    SatzID = "Nummer"
                Case Sätze.DatenSourceBeimLesen.Artikel_Gefunden
                    SatzID = "ArtikelID"
                Case Sätze.DatenSourceBeimLesen.Artikel_UGS
                    SatzID = "Nummer"
                Case Else
                    SatzID = ""
                    MsgBox("Es wurde keine Datenquelle angegeben")
                    Exit Function
            End Select
            ' True is set before the copy so that the Catch block can turn it back to False if the
            ' copy throws.
            DatenLesenDatei = True
            m_ArtikelSatz.SuchSatzFüllen(m_dt.Rows(CInt(m_SatzNr)), SatzID, DatenSourceFürOpenFestlegen, LangTextLesen)
        Catch ex As Exception
            MsgBox(ex.ToString)
            DatenLesenDatei = False
        End Try
    End Function
    '********************************************************************************************************************************
    Private Function DatenFelderBesetzen(ByRef sqlBefehl As Object) As Boolean
        Try
            sqlBefehl.AddFeldWithValue("HKZ", NZ(m_ArtikelSatz.HKZ))
            sqlBefehl.AddFeldWithValue("BestellNr", NZ(m_ArtikelSatz.BestellNr))
            sqlBefehl.AddFeldWithValue("ArtikelNummer", NZ(m_ArtikelSatz.ArtikelNummer))
            sqlBefehl.AddFeldWithValue("AlternativeArtikelNr", NZ(m_ArtikelSatz.AlternativeArtikelNr))
            sqlBefehl.AddFeldWithValue("HerstellerNr", NZ(m_ArtikelSatz.HerstellerNr))
            sqlBefehl.AddFeldWithValue("EuroArtikelNr", NZ(m_ArtikelSatz.EuroArtikelNr))
            sqlBefehl.AddFeldWithValue("Text1", NZ(m_ArtikelSatz.Text1))
            sqlBefehl.AddFeldWithValue("Text2", NZ(m_ArtikelSatz.Text2))
            sqlBefehl.AddFeldWithValue("Text3", NZ(m_ArtikelSatz.Text3))
            sqlBefehl.AddFeldWithValue("Matchcode", NZ(m_ArtikelSatz.Matchcode))
            sqlBefehl.AddFeldWithValue("Brutto", NZ(m_ArtikelSatz.Brutto))
            sqlBefehl.AddFeldWithValue("Netto", NZ(m_ArtikelSatz.Netto))
            sqlBefehl.AddFeldWithValue("LohnMinuten", NZ(m_ArtikelSatz.LohnMinuten))
            sqlBefehl.AddFeldWithValue("MengenEinheit", NZ(m_ArtikelSatz.MengenEinheit))
            sqlBefehl.AddFeldWithValue("Mwst", NZ(m_ArtikelSatz.Mwst))
            sqlBefehl.AddFeldWithValue("LangTextImmerDrucken", NZ(m_ArtikelSatz.LangTextImmerDrucken))
            sqlBefehl.AddFeldWithValue("Para35Anteil", NZ(m_ArtikelSatz.Para35Anteil))
            ' PreisPer is the one field passed without NZ.
            sqlBefehl.AddFeldWithValue("PreisPer", m_ArtikelSatz.PreisPer)
            sqlBefehl.AddFeldWithValue("EK", NZ(m_ArtikelSatz.EK))
            If (DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS) Then
                sqlBefehl.AddFeldWithValue("ListenVk", NZ(m_ArtikelSatz.ListenVk))
            End If
            ' The same ReferenzNummer value is stored in column ReferenzNummer for
            ' Artikel_Gefunden and in RevNummer for the other two sources.
            If (DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_Gefunden) Then
                sqlBefehl.AddFeldWithValue("ReferenzNummer", NZ(m_ArtikelSatz.ReferenzNummer))
            ElseIf (DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel) Or (DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS) Then
                sqlBefehl.AddFeldWithValue("RevNummer", NZ(m_ArtikelSatz.ReferenzNummer))
            End If
            If (DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel) Then
                sqlBefehl.AddFeldWithValue("VkListe", NZ(m_ArtikelSatz.ListenVk))
                sqlBefehl.AddFeldWithValue("VKListeFest", NZ(m_ArtikelSatz.VKListeFest))
                sqlBefehl.AddFeldWithValue("VKZuschlagFest", NZ(m_ArtikelSatz.VKZuschlagFest))
                sqlBefehl.AddFeldWithValue("EKFest", NZ(m_ArtikelSatz.EKFest))
                sqlBefehl.AddFeldWithValue("Kennung", NZ(m_ArtikelSatz.Kennung))
            End If
            ' Position, macro and stock columns exist only in the work tables; the master table
            ' gets RabattGr, Werks and EigeneLohnMinuten instead.
            If (DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_Gefunden) Or (DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS) Then
                sqlBefehl.AddFeldWithValue("Rabatt", NZ(m_ArtikelSatz.Rabatt))
                sqlBefehl.AddFeldWithValue("Ebene", NZ(m_ArtikelSatz.Ebene))
                sqlBefehl.AddFeldWithValue("Menge", NZ(m_ArtikelSatz.Menge))
                sqlBefehl.AddFeldWithValue("LohnminutenEigen", NZ(m_ArtikelSatz.LohnminutenEigen))
                sqlBefehl.AddFeldWithValue("VKZ_String", NZ(m_ArtikelSatz.VKZ_String))
                sqlBefehl.AddFeldWithValue("VKZ", NZ(m_ArtikelSatz.Vkz))
                sqlBefehl.AddFeldWithValue("Kennziffer", NZ(m_ArtikelSatz.Kennziffer))
                sqlBefehl.AddFeldWithValue("MakroNummer", NZ(m_ArtikelSatz.MakroNummer))
                sqlBefehl.AddFeldWithValue("ArtikelStufe", NZ(m_ArtikelSatz.ArtikelStufe))
                sqlBefehl.AddFeldWithValue("MakroText", NZ(m_ArtikelSatz.MakroText))
                sqlBefehl.AddFeldWithValue("Uebernehmen", NZ(m_ArtikelSatz.Uebernehmen))
                sqlBefehl.AddFeldWithValue("ZuschlagGruppe", NZ(m_ArtikelSatz.ZuschlagGruppe))
                sqlBefehl.AddFeldWithValue("ZuschlagVKKleinteile", NZ(m_ArtikelSatz.ZuschlagVKKleinteile))
                sqlBefehl.AddFeldWithValue("VKMultiKleinteile", NZ(m_ArtikelSatz.VKMultiKleinteile))
                sqlBefehl.AddFeldWithValue("PreisArt", NZ(m_ArtikelSatz.PreisArt))
                sqlBefehl.AddFeldWithValue("KZ", NZ(m_ArtikelSatz.KZ))
                sqlBefehl.AddFeldWithValue("Werkspreis", NZ(m_ArtikelSatz.Werkspreis))
                sqlBefehl.AddFeldWithValue("Sortierung", NZ(m_ArtikelSatz.Sortierung))
                sqlBefehl.AddFeldWithValue("LagerBestand", NZ(m_ArtikelSatz.LagerBestand))
                sqlBefehl.AddFeldWithValue("Lagerfach", NZ(m_ArtikelSatz.Lagerfach))
                sqlBefehl.AddFeldWithValue("LaumPosNummer", NZ(m_ArtikelSatz.LaumPosNummer))
                sqlBefehl.AddFeldWithValue("Zeile", NZ(m_ArtikelSatz.Zeile))
                sqlBefehl.AddFeldWithValue("VonPos", NZ(m_ArtikelSatz.VonPos))
                sqlBefehl.AddFeldWithValue("BisPos", NZ(m_ArtikelSatz.BisPos))
                sqlBefehl.AddFeldWithValue("Lager", NZ(m_ArtikelSatz.Lager))
                sqlBefehl.AddFeldWithValue("Rab_ZuschlagGruppeKleinteile", NZ(m_ArtikelSatz.Rab_ZuschlagGruppeKleinteile))
                sqlBefehl.AddFeldWithValue("Rab_ZuschlagGruppeAuftrag", NZ(m_ArtikelSatz.Rab_ZuschlagGruppeAuftrag))
                sqlBefehl.AddFeldWithValue("VKMulti", NZ(m_ArtikelSatz.VKMulti))
                sqlBefehl.AddFeldWithValue("ZuschlagVkAuftrag", NZ(m_ArtikelSatz.ZuschlagVkAuftrag))
                sqlBefehl.AddFeldWithValue("PositionsNummer", NZ(m_ArtikelSatz.PositionsNummer))
                sqlBefehl.AddFeldWithValue("MakroSetMerker", NZ(m_ArtikelSatz.MakroSetMerker))
                sqlBefehl.AddFeldWithValue("Text4", NZ(m_ArtikelSatz.Text4))
            Else
                sqlBefehl.AddFeldWithValue("RabattGr", NZ(m_ArtikelSatz.RabattGr))
                sqlBefehl.AddFeldWithValue("Werks", NZ(m_ArtikelSatz.Werkspreis))
                sqlBefehl.AddFeldWithValue("EigeneLohnMinuten", NZ(m_ArtikelSatz.LohnminutenEigen))
            End If
            ' The long text goes to ArtikelEigeneTexte at once, before the caller runs the main
            ' command.
            If (LangTextSchreiben) Then
                EigenenLangTextSchreiben()
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    '********************************************************************************************************************************
    Private Sub LangTextBesetzen(sqlShort As Object, Satz As ArtikelSuchSatz)
        sqlShort.AddFeldWithValue("Nummer", NZ(Satz.ArtikelID))
        sqlShort.AddFeldWithValue("BestellNummer", NZ(Satz.BestellNr))
        sqlShort.AddFeldWithValue("Text1", NZ(Satz.Text1))
        sqlShort.AddFeldWithValue("Text2", NZ(Satz.Text2))
        sqlShort.AddFeldWithValue("TextFeld", NZ(Satz.Langtext))
        sqlShort.Execute()
    End Sub
    ''' <summary>
    ''' Does nothing when m_ArtikelSatz has no long text, even if another record is passed in.
    ''' Otherwise a DLookUp on ArtikelEigeneTexte decides between updating the existing row and
    ''' inserting a new one.
    ''' </summary>
    Sub EigenenLangTextSchreiben(Satz As ArtikelSuchSatz)
        If Not UtilString.IsStringLeer(m_ArtikelSatz.Langtext) Then
            If Not UtilInt.NumLeer(SqlConnector.DLookUp("Nummer", "ArtikelEigeneTexte", "Nummer=" & Satz.ArtikelID)) Then
                Dim sqlShort As New SqlShortUpdate("ArtikelEigeneTexte", "Nummer='" & Satz.ArtikelID & "'")
                LangTextBesetzen(sqlShort, Satz)
            Else
                Dim sqlShort As New SqlShortInsert("ArtikelEigeneTexte")
                LangTextBesetzen(sqlShort, Satz)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the long text of the current buffer.
    ''' </summary>
    Sub EigenenLangTextSchreiben()
        EigenenLangTextSchreiben(m_ArtikelSatz)
    End Sub
    ''' <summary>
    ''' Overwrites the HKZ and BestellNr properties and reopens with an exact match on the current
    ''' source, so m_dt and the row count are replaced as a side effect.
    ''' </summary>
    Function SchonDa(suchHkz As String, suchBestellnr As String) As Boolean
        HKZ = suchHkz
        BestellNr = suchBestellnr

        Return (OpenTabelleForBestellNummerSuche() > 0)
    End Function
    ''' <summary>
    ''' Existing rows (same HKZ and BestellNr) are updated only when overwriting is allowed;
    ''' otherwise it returns False without writing. New rows are inserted, then reopened and read,
    ''' so m_ArtikelSatz is reloaded from the stored row.
    ''' </summary>
    Function AddArtikel(Optional WennVorhandenDannÜberschreiben As Boolean = True) As Boolean
        Try
            Dim sqlBefehl As Object
            If SchonDa(m_ArtikelSatz.HKZ, m_ArtikelSatz.BestellNr) Then
                If WennVorhandenDannÜberschreiben Then
                    sqlBefehl = New SqlShortUpdate("Artikel", "BestellNr='" & SqlText(m_ArtikelSatz.BestellNr) & "' AND HKZ='" & SqlText(m_ArtikelSatz.HKZ) & "'")
                    DatenFelderBesetzen(sqlBefehl)
                    sqlBefehl.Execute()
                    Return True
                Else
                    Return False
                End If
            Else
                sqlBefehl = New SqlShortInsert("Artikel")
                DatenFelderBesetzen(sqlBefehl)
                sqlBefehl.Execute()
                OpenTabelleForBestellNummerSuche()
                Return (ReadFirst())
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    '********************************************************************************************************************************
    ' Movefunktionen
    Function BOF() As Boolean
        Return (m_SatzNr = 0)
    End Function
    ''' <summary>
    ''' With 3 rows, index 3 is past the end; an empty table counts as EOF at any index.
    ''' </summary>
    Function EOF() As Boolean
        Return (m_SatzNr >= m_AnzahlSätze Or m_AnzahlSätze = 0)
    End Function

    ''' <summary>
    ''' Resets the cursor and loads row 0 unless the table is empty.
    ''' </summary>
    Function ReadFirst() As Boolean
        m_SatzNr = 0
        If Not EOF() Then
            Return (DatenLesenDatei())
        Else
            Return (False)
        End If
    End Function

    ''' <summary>
    ''' Moves forward before checking: with 3 rows, moving from index 2 to 3 returns False and
    ''' leaves the cursor at 3.
    ''' </summary>
    Function ReadNext() As Boolean
        m_SatzNr = m_SatzNr + 1
        If EOF() Then
            Return (False)
        End If
        Return (DatenLesenDatei())
    End Function

    ''' <summary>
    ''' Moves back before checking: moving from index 1 to 0 returns False and does not load row 0;
    ''' ReadFirst loads it.
    ''' </summary>
    Function ReadPrev() As Boolean
        m_SatzNr = m_SatzNr - 1
        If BOF() Then
            Return (False)
        Else
            Return (DatenLesenDatei())
        End If
    End Function

    ''' <summary>
    ''' Has no EOF check: an empty table gives index -1, and DatenLesenDatei catches the resulting
    ''' error and returns False.
    ''' </summary>
    Function ReadLast() As Boolean
        m_SatzNr = m_AnzahlSätze - 1
        Return (DatenLesenDatei())
    End Function

    ''' <summary>
    ''' Creates an empty buffer and reads the program id once for all work-table filters.
    ''' </summary>
    Sub New()
        m_ArtikelSatz = New Sätze.ArtikelSuchSatz
        m_ProgId = GetProgId()
    End Sub

    ''' <summary>
    ''' Shared buffer: the read functions fill it, and AddArtikel and EigenenLangTextSchreiben take
    ''' their values from it.
    ''' </summary>
    Public m_ArtikelSatz As Sätze.ArtikelSuchSatz

    ''' <summary>
    ''' Direction of the order-number search, turned into a SQL operator by
    ''' OperatorSetzenAnhandSuchRichtung.
    ''' </summary>
    Public Enum enumSuchRichtung
        Exakt
        Random
        Naechster
        Vorher
    End Enum
End Class
