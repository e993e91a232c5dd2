' Calculates and stores article prices by passing settings to SQL Server stored procedures and
' collecting their results. The constructor sets default values. A caller then sets the article
' key and options through the write-only properties and calls ArtikelPreis. ArtikelPreis fills the
' purchase price, multipliers, list price, surcharges and group codes that the read-only
' properties expose. NeuenArtikelVkSpeichern writes the list price in VK_Liste back to the Artikel
' table, UnterArtikelKalkulieren totals prices over sub-articles, and the remaining methods run
' further procedures keyed by Hkz and BestellNr. Errors are caught and shown in message boxes, not
' passed on to the caller.
Imports System.Data.SqlClient
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar
Imports Quatero.Basis.Datentypen.UtilDouble


Public Class Preise

    ''' <summary>
    ''' Article number used as the key for the ArtikelPreis call and in the WHERE clause of
    ''' NeuenArtikelVkSpeichern; Init does not reset it.
    ''' </summary>
    Private m_ArtikelNummer As Long
    Private m_VKListe As Double
    Private m_EK As Double
    Private m_EkMulti As Double
    Private m_VKZuschlagAuftrag As Double
    Private m_VKZuschlagKleinteile As Double
    Private m_VKMultiAuftrag As Double
    Private m_VKMultiKleinteile As Double
    Private m_PreisArt As String
    Private m_PreisPerBeruecksichtigen As Boolean
    Private m_PreisGruppe As String
    Private m_PreiseRunden As Boolean
    Private m_Hauswährung As Integer
    Private m_ProjektWährung As Integer
    Private m_Rab_ZuschlagGruppeAuftrag As String
    Private m_Rab_ZuschlagGruppeKleinteile As String
    Private m_ZuschlagGruppe As String
    Private m_MitRundungstabelle As Boolean
    Private m_Kupferpreis As Double    'wird übergeben oder mit Null übergeben, wenn er in Funktion ermittelt werden soll
    Private m_OhneKupferZuschlag As Boolean
    Private m_EKArt As Integer
    Private m_GewünschterPreis As Integer
    Private m_Artikel_MitKupferzuschlag As Boolean
    Private m_HKZ As String
    Private m_BestellNr As String
    Private m_EK_MitDreiNachkomma As Boolean
    Private m_ZuschlagsMultiAuchFuerListe As Boolean
    Private m_AufrufVonModul As Integer
    ''' <summary>
    ''' Chooses which column NeuenArtikelVkSpeichern updates; Init leaves it alone, so it stays
    ''' False unless PreisFest is set.
    ''' </summary>
    Private m_PreisFest As Boolean


    ''' <summary>
    ''' Multipliers start at 1 and amounts at 0, so results read before ArtikelPreis succeeds give a
    ''' zero price with a neutral factor; rounding is on and EKArt is 1 by default.
    ''' ZuschlagsMultiAuchFuerListe is the only value taken from outside: it is copied from the
    ''' global settings when the object is built, and the setter can override it afterwards.
    ''' </summary>
    Private Sub Init()
        m_EK = 0
        m_EkMulti = 1
        m_VKListe = 0
        m_VKZuschlagAuftrag = 0
        m_VKZuschlagKleinteile = 0
        m_VKMultiAuftrag = 1
        m_VKMultiKleinteile = 1
        m_PreisArt = ""
        m_PreisPerBeruecksichtigen = False
        m_PreisGruppe = ""
        m_PreiseRunden = True
        m_Hauswährung = 0
        m_ProjektWährung = 0
        m_Rab_ZuschlagGruppeAuftrag = ""
        m_Rab_ZuschlagGruppeKleinteile = ""
        m_ZuschlagGruppe = ""
        m_MitRundungstabelle = False
        m_Kupferpreis = 0
        m_OhneKupferZuschlag = False
        m_EKArt = 1
        m_GewünschterPreis = 0
        m_Artikel_MitKupferzuschlag = False
        m_HKZ = ""
        m_BestellNr = ""
        m_EK_MitDreiNachkomma = False
        m_ZuschlagsMultiAuchFuerListe = VorgabenVerwalten.globalVorgaben.ZuschlagsMultiAuchFuerListe
        m_AufrufVonModul = 0
    End Sub

    Sub New()
        Init()
    End Sub

    ''' <summary>
    ''' Like most write-only settings below, this value is read only when ArtikelPreis passes it to
    ''' the stored procedure.
    ''' </summary>
    WriteOnly Property AufrufVonModul() As Integer
        Set(ByVal value As Integer)
            m_AufrufVonModul = value
        End Set
    End Property

    WriteOnly Property ZuschlagsMultiAuchFuerListe() As Boolean
        Set(ByVal value As Boolean)
            m_ZuschlagsMultiAuchFuerListe = value
        End Set
    End Property

    WriteOnly Property EK_MitDreiNachkomma() As Boolean
        Set(ByVal value As Boolean)
            m_EK_MitDreiNachkomma = value
        End Set
    End Property

    ''' <summary>
    ''' Accepts an Integer but stores it in a Boolean field, so 0 becomes False and any other value
    ''' becomes True.
    ''' </summary>
    WriteOnly Property Artikel_MitKupferzuschlag() As Integer
        Set(ByVal value As Integer)
            m_Artikel_MitKupferzuschlag = value
        End Set
    End Property

    WriteOnly Property GewünschterPreis() As Integer
        Set(ByVal value As Integer)
            m_GewünschterPreis = value
        End Set
    End Property

    WriteOnly Property EKArt() As Integer
        Set(ByVal value As Integer)
            m_EKArt = value
        End Set
    End Property

    WriteOnly Property OhneKupferZuschlag() As Boolean
        Set(ByVal value As Boolean)
            m_OhneKupferZuschlag = value
        End Set
    End Property

    ''' <summary>
    ''' Has no setter, so it stays 0 until ArtikelPreis copies the global copper price into it;
    ''' afterwards it shows the price that was sent to the procedure.
    ''' </summary>
    ReadOnly Property KupferPreis() As Double
        Get
            Return m_Kupferpreis
        End Get

    End Property

    'wird als Out zurückliefert, um den Kupferpreis prüfen zu können, z.B. bei Artikel 53, der muss als Null initialisiert werden
    WriteOnly Property MitRundungstabelle() As Boolean
        Set(ByVal value As Boolean)
            m_MitRundungstabelle = value
        End Set
    End Property

    ''' <summary>
    ''' The three group codes come from VarChar(3) output parameters of ArtikelPreis and are empty
    ''' strings until that call has run.
    ''' </summary>
    ReadOnly Property Rab_ZuschlagGruppeKleinteile() As String

        Get
            Return m_Rab_ZuschlagGruppeKleinteile
        End Get
    End Property

    ReadOnly Property Rab_ZuschlagGruppeAuftrag() As String
        Get
            Return m_Rab_ZuschlagGruppeAuftrag
        End Get

    End Property

    WriteOnly Property ProjektWährung() As Integer
        Set(ByVal value As Integer)
            m_ProjektWährung = value
        End Set
    End Property

    WriteOnly Property Hauswährung() As Integer
        Set(ByVal value As Integer)
            m_Hauswährung = value
        End Set
    End Property

    WriteOnly Property PreiseRunden() As Boolean
        Set(ByVal value As Boolean)
            m_PreiseRunden = value
        End Set
    End Property

    WriteOnly Property PreisGruppe() As String
        Set(ByVal value As String)
            m_PreisGruppe = value
        End Set
    End Property

    WriteOnly Property PreisPerBeruecksichtigen() As Boolean
        Set(ByVal value As Boolean)
            m_PreisPerBeruecksichtigen = value
        End Set
    End Property

    ReadOnly Property ZuschlagGruppe() As String
        Get
            Return m_ZuschlagGruppe

        End Get

    End Property

    ReadOnly Property PreisArt() As String
        Get
            Return m_PreisArt
        End Get

    End Property

    ''' <summary>
    ''' The multipliers and surcharges returned by ArtikelPreis; multipliers stay 1 and surcharges 0
    ''' until it succeeds.
    ''' </summary>
    ReadOnly Property VKMultiKleinteile() As Double
        Get
            Return m_VKMultiKleinteile
        End Get

    End Property

    ReadOnly Property VKMultiAuftrag() As Double
        Get
            Return m_VKMultiAuftrag
        End Get

    End Property

    ReadOnly Property VKZuschlagKleinteile() As Double
        Get
            Return m_VKZuschlagKleinteile
        End Get

    End Property

    ReadOnly Property VKZuschlagAuftrag() As Double
        Get
            Return m_VKZuschlagAuftrag
        End Get

    End Property

    ReadOnly Property EkMulti() As Double
        Get
            Return m_EkMulti
        End Get

    End Property

    ''' <summary>
    ''' The only read-write price. ArtikelPreis fills it and NeuenArtikelVkSpeichern saves it, so a
    ''' caller can override the calculated value between the two calls.
    ''' </summary>
    Property VK_Liste() As Double
        Get
            Return m_VKListe

        End Get
        Set(ByVal Value As Double)
            m_VKListe = Value
        End Set
    End Property

    ReadOnly Property EK() As Double
        Get
            Return m_EK

        End Get

    End Property

    ''' <summary>
    ''' Together with BestellNr, this is the key for UnterArtikelKalkulieren,
    ''' Get_RohstoffZuschlagEinesArtikel and ArtikelPreis; ArtikelPreisGruppenBerechnen uses it
    ''' alone.
    ''' </summary>
    WriteOnly Property Hkz() As String
        Set(ByVal value As String)
            m_HKZ = value
        End Set
    End Property

    WriteOnly Property BestellNr() As String
        Set(ByVal value As String)
            m_BestellNr = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the article number; ArtikelPreis does nothing when NumLeer considers this value empty.
    ''' </summary>
    WriteOnly Property Ident() As Long
        Set(ByVal value As Long)
            m_ArtikelNummer = value
        End Set
    End Property

    'wenn Preis fest ist, darf kein Update durchgeführt werden
    WriteOnly Property PreisFest() As Boolean
        Set(ByVal value As Boolean)
            ' The flag only selects the column that NeuenArtikelVkSpeichern updates: True writes
            ' Vkliste, False writes Brutto.
            m_PreisFest = value
        End Set
    End Property

    ''' <summary>
    ''' Writes the current list price to the Artikel row whose Nummer equals Ident. Returns False
    ''' with a message when RunSql reports failure or an exception occurs. Example: with VK_Liste
    ''' 12.5, Ident 4711 and PreisFest False, Brutto of article 4711 becomes 12.5.
    ''' </summary>
    Public Function NeuenArtikelVkSpeichern() As Boolean
        Try
            NeuenArtikelVkSpeichern = True
            Dim sql As String
            If m_PreisFest = False Then
                ' Besides setting Brutto, an Ekmulti that is NULL or 0 is replaced by 1 and any
                ' other multiplier is kept; the price is formatted by UtilString.ReplaceKomma and
                ' joined into the statement text.
                sql = "Update Artikel SET Ekmulti=case when isnull(Ekmulti,0) = 0 THEN 1 ELSE Ekmulti END, Brutto=" & UtilString.ReplaceKomma(m_VKListe) & " WHERE Nummer=" & m_ArtikelNummer
                If SqlConnector.RunSql(sql) = False Then
                    NeuenArtikelVkSpeichern = False
                    MsgBox("Preisupdate Brutto fehlgeschlagen")
                End If
            Else
                ' The fixed-price branch updates only Vkliste and leaves Brutto and Ekmulti
                ' unchanged.
                sql = "Update Artikel SET Vkliste=" & UtilString.ReplaceKomma(m_VKListe) & " WHERE Nummer=" & m_ArtikelNummer
                If SqlConnector.RunSql(sql) = False Then
                    NeuenArtikelVkSpeichern = False
                    MsgBox("Preisupdate Vkliste fehlgeschlagen")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            NeuenArtikelVkSpeichern = False
        End Try
    End Function

    ''' <summary>
    ''' Runs Artikel_PreisKalkulieren for the current Hkz and PreisGruppe; nothing is read back, so
    ''' its effect lies only in the database, and failures are only shown to the user.
    ''' </summary>
    Public Sub ArtikelPreisGruppenBerechnen()
        Dim cmd As New SqlCommand
        Try

            cmd.Connection = SqlConnector.GetSqlCon
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "Artikel_PreisKalkulieren"
            cmd.Parameters.AddWithValue("@HKZ", m_HKZ)
            cmd.Parameters.AddWithValue("@Preisgruppe", m_PreisGruppe)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("Fehler bei der Preisgruppenberechnung" & ex.Message.ToString, MsgBoxStyle.Critical)

        End Try
    End Sub

    ''' <summary>
    ''' Adds the prices of each sub-article listed in Artikel_UnterArtikel for the current Hkz and
    ''' BestellNr to the ByRef totals, starting from whatever the caller passes in. Each total grows
    ''' by price times Menge, with 1 given to NZ as the fallback for Menge. Example: starting from
    ''' zero, sub-articles with EK 10, Brutto 20, Menge 2 and EK 5, Brutto 8, no Menge give KalkEK
    ''' 25 and KalkVK 48, and then KalkMulti 25/48, about 0.52.
    ''' </summary>
    Public Sub UnterArtikelKalkulieren(ByRef KalkEK As Decimal, ByRef KalkVK As Decimal, ByRef KalkMulti As Decimal)
        Try
            Dim s188 As New ArtikelSatzVerarbeiten
            Dim sql As String
            sql = "SELECT Artikel_UnterArtikel.*" & _
            "FROM Artikel_UnterArtikel " & _
            "WHERE HauptHKZ=@HauptHKZ AND HauptBestellNr=@HauptBestellNr ORDER BY LfdNr"

            Dim tb As New DataTable
            Using cmdUnter As New SqlCommand(sql, SqlConnector.GetSqlCon)
                ' If() turns a Nothing key into an empty string, so the parameter carries a value
                ' and the query simply matches no rows.
                cmdUnter.Parameters.AddWithValue("@HauptHKZ", If(m_HKZ, ""))
                cmdUnter.Parameters.AddWithValue("@HauptBestellNr", If(m_BestellNr, ""))
                Using da As New SqlDataAdapter(cmdUnter)
                    da.Fill(tb)
                End Using
            End Using
            For Each z As DataRow In tb.Rows

                ' One ArtikelSatzVerarbeiten instance is reused for every row, and its key and
                ' data source are set again before each lookup.
                s188.HKZ = z("UnterHKz")
                s188.BestellNr = z("UnterBestellnr")

                s188.DatenSourceFürOpenFestlegen = Sätze.DatenSourceBeimLesen.Artikel

                ' Sub-articles that the lookup does not find are skipped and add nothing to either
                ' total.
                If s188.OpenTabelleForBestellNummerSuche("=") > 0 Then
                    s188.ReadFirst()
                    KalkEK = KalkEK + (NZ(s188.m_ArtikelSatz.EK) * NZ(z("Menge"), 1))
                    ' The sub-article's VKListeFest flag picks the VK source: Brutto when it is
                    ' False, ListenVk otherwise.
                    If s188.m_ArtikelSatz.VKListeFest = False Then
                        KalkVK = KalkVK + (NZ(s188.m_ArtikelSatz.Brutto) * NZ(z("Menge"), 1))
                    Else
                        KalkVK = KalkVK + (NZ(s188.m_ArtikelSatz.ListenVk) * NZ(z("Menge"), 1))
                    End If

                End If


            Next

            ' When both totals are nonzero, the multiplier is EK divided by VK. When only one is
            ' nonzero, it is copied into the other and KalkMulti keeps its incoming value; when
            ' both are zero, nothing changes. Example: KalkEK 0 and KalkVK 48 make KalkEK 48.
            If NZ(KalkEK) <> 0 AndAlso NZ(KalkVK) <> 0 Then
                KalkMulti = NZ(KalkEK) / NZ(KalkVK)

            ElseIf NZ(KalkVK) <> 0 Then
                KalkEK = NZ(KalkVK)

            ElseIf (NZ(KalkEK) <> 0) Then
                KalkVK = NZ(KalkEK)

            End If

        Catch ex As Exception
            MsgBox("Fehler beim Kalkulieren der Unterartikel" & ex.Message.ToString, MsgBoxStyle.Critical)

        End Try
    End Sub

    'Bei PreisInklEinProzent = True wird auf den aufaddierten Rohstoffpreis der EinProzent-Zuschlag mit aufaddiert, ohne stellt er den reinen Rohstoffpreis plus der einzelnen Zuschläge dar
    'Rückgabe: Einen Double mit Gesamtrohstoffpreis eines Artikel
    Public Function Get_RohstoffZuschlagEinesArtikel(ByVal PreisInklEinProzent As Boolean, Optional ByVal PreisPer As Double = 0) As Double
        Try
            Dim cmd As New SqlCommand
            Dim RohstoffzuschlagEinesArtikel As Double = 0
            ' If Hkz or BestellNr is empty, the procedure is not called and the result is 0; an
            ' error also returns 0, so callers cannot tell the two cases apart.
            If UtilString.IsStringLeer(m_HKZ) = False AndAlso UtilString.IsStringLeer(m_BestellNr) = False Then
                cmd.Connection = SqlConnector.GetSqlCon
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "Artikel_RohstoffPreis"
                cmd.Parameters.AddWithValue("@IN_HKZ", m_HKZ)
                cmd.Parameters.AddWithValue("@IN_BestellNr", m_BestellNr)
                ' PreisPer defaults to 0 and is passed unchanged; the Boolean argument is sent as
                ' 1 or 0 in @IN_PlusEinProzent.
                cmd.Parameters.AddWithValue("@IN_PreisPer", PreisPer)

                If PreisInklEinProzent Then
                    cmd.Parameters.AddWithValue("@IN_PlusEinProzent", 1)
                Else
                    cmd.Parameters.AddWithValue("@IN_PlusEinProzent", 0)
                End If

                ' The result comes only from this Float output parameter, which is passed through
                ' NZ before it is returned.
                cmd.Parameters.Add("@OUT_RohstoffPreis", SqlDbType.Float)
                cmd.Parameters("@OUT_RohstoffPreis").Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()
                RohstoffzuschlagEinesArtikel = NZ(cmd.Parameters("@OUT_RohstoffPreis").Value)
            End If
            Return RohstoffzuschlagEinesArtikel

        Catch ex As Exception
            MsgBox("Fehler beim RohstoffZuschlagEinesArtikel" & ex.ToString, MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The main price calculation sends all settings to the ArtikelPreis procedure and copies its
    ''' eleven output parameters into the fields behind the read-only properties. Nothing is queried
    ''' when Ident is empty. A call that throws during execution leaves the fields unchanged, so the
    ''' properties still show the Init defaults or the results of an earlier run.
    ''' </summary>
    Public Sub ArtikelPreis()
      
        Dim cmd As New SqlCommand
        Try

            Dim CuPreis As Double
            ' The global copper price is used only when the copper surcharge is enabled globally
            ' and no price is held yet, so a nonzero price from an earlier run is kept. This runs
            ' before the Ident check, so KupferPreis can change even when no query follows.
            If VorgabenVerwalten.globalVorgaben.Artikel_MitKupferzuschlag Then
                CuPreis = NZ(VorgabenVerwalten.globalVorgaben.Artikel_Kupferpreis)
                If NZ(m_Kupferpreis) = 0 Then
                    m_Kupferpreis = CuPreis
                End If
            End If


            If Not NumLeer(m_ArtikelNummer) Then

                cmd.Connection = SqlConnector.GetSqlCon
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "ArtikelPreis"
                cmd.Parameters.AddWithValue("@IN_Nummer", m_ArtikelNummer)
                cmd.Parameters.AddWithValue("@IN_HKZ", m_HKZ)
                cmd.Parameters.AddWithValue("@IN_BestellNr", m_BestellNr)
                cmd.Parameters.AddWithValue("@IN_PreisGruppe", m_PreisGruppe)
                cmd.Parameters.AddWithValue("@IN_PreiseRunden", m_PreiseRunden)
                cmd.Parameters.AddWithValue("@IN_MitRundungstabelle", m_MitRundungstabelle)
                ' Flag 1 needs both conditions: the article carries the copper surcharge and
                ' OhneKupferZuschlag is not set. The copper price itself is sent either way.
                If m_Artikel_MitKupferzuschlag And Not m_OhneKupferZuschlag Then
                    cmd.Parameters.AddWithValue("@IN_MitKupfer", 1)
                Else
                    cmd.Parameters.AddWithValue("@IN_MitKupfer", 0)
                End If

                cmd.Parameters.AddWithValue("@IN_PreisPerBeruecksichtigen", m_PreisPerBeruecksichtigen)
                cmd.Parameters.AddWithValue("@IN_Kupferpreis", m_Kupferpreis)
                cmd.Parameters.AddWithValue("@IN_Hauswährung", m_Hauswährung)
                cmd.Parameters.AddWithValue("@IN_Projektwährung", m_ProjektWährung)
                ' The currency factor is a fixed constant, sent regardless of Hauswährung and
                ' Projektwährung.
                cmd.Parameters.AddWithValue("@IN_WährungsFaktor", 1.95583)
                cmd.Parameters.AddWithValue("@IN_EKArt", m_EKArt)
                ' The inventory date is read from the global settings on each call, not from a
                ' property.
                Dim InventurDatum As Date = VorgabenVerwalten.globalVorgaben.InventurDatum
                cmd.Parameters.AddWithValue("@IN_LetzteInventur", InventurDatum)
                cmd.Parameters.AddWithValue("@IN_GewünschterPreis", m_GewünschterPreis)
                cmd.Parameters.AddWithValue("@IN_EkMitDreiNachkomma", m_EK_MitDreiNachkomma)
                cmd.Parameters.AddWithValue("@IN_ZuschlagsMultiAuchFuerListe", m_ZuschlagsMultiAuchFuerListe)
                cmd.Parameters.AddWithValue("@IN_AufrufVonModul", m_AufrufVonModul)

                cmd.Parameters.Add("@OUT_EK", SqlDbType.Float)
                cmd.Parameters("@Out_EK").Direction = ParameterDirection.Output

                cmd.Parameters.Add("@OUT_EKMulti", SqlDbType.Float)
                cmd.Parameters("@OUT_EKMulti").Direction = ParameterDirection.Output

                cmd.Parameters.Add("@OUT_VKListe", SqlDbType.Float)
                cmd.Parameters("@OUT_VKListe").Direction = ParameterDirection.Output

                cmd.Parameters.Add("@OUT_VKZuschlagAuftrag", SqlDbType.Float)
                cmd.Parameters("@OUT_VKZuschlagAuftrag").Direction = ParameterDirection.Output

                cmd.Parameters.Add("@OUT_VKZuschlagKleinteile", SqlDbType.Float)
                cmd.Parameters("@OUT_VKZuschlagKleinteile").Direction = ParameterDirection.Output

                cmd.Parameters.Add("@OUT_VKMultiAuftrag", SqlDbType.Float)
                cmd.Parameters("@OUT_VKMultiAuftrag").Direction = ParameterDirection.Output

                cmd.Parameters.Add("@OUT_VKMultiKleinteile", SqlDbType.Float)
                cmd.Parameters("@OUT_VKMultiKleinteile").Direction = ParameterDirection.Output

                ' The declared sizes limit the text outputs to 15 characters for PreisArt and 3
                ' for each group code.
                cmd.Parameters.Add("@OUT_PreisArt", SqlDbType.VarChar, 15)
                cmd.Parameters("@OUT_PreisArt").Direction = ParameterDirection.Output

                cmd.Parameters.Add("@OUT_Rab_ZuschlagGruppeAuftrag", SqlDbType.VarChar, 3)
                cmd.Parameters("@OUT_Rab_ZuschlagGruppeAuftrag").Direction = ParameterDirection.Output

                cmd.Parameters.Add("@OUT_Rab_ZuschlagGruppeKleinteile", SqlDbType.VarChar, 3)
                cmd.Parameters("@OUT_Rab_ZuschlagGruppeKleinteile").Direction = ParameterDirection.Output

                cmd.Parameters.Add("@OUT_ZuschlagGruppe", SqlDbType.VarChar, 3)
                cmd.Parameters("@OUT_ZuschlagGruppe").Direction = ParameterDirection.Output

                cmd.ExecuteNonQuery()
                ' Numeric outputs go through NZ and text outputs through UtilString.NZ before
                ' being stored in the fields that the read-only properties return.
                m_EK = NZ(cmd.Parameters("@Out_EK").Value)
                m_EkMulti = NZ(cmd.Parameters("@OUT_EKMulti").Value)
                m_VKListe = NZ(cmd.Parameters("@OUT_VKListe").Value)
                m_VKZuschlagAuftrag = NZ(cmd.Parameters("@OUT_VKZuschlagAuftrag").Value)
                m_VKZuschlagKleinteile = NZ(cmd.Parameters("@OUT_VKZuschlagKleinteile").Value)
                m_VKMultiAuftrag = NZ(cmd.Parameters("@OUT_VKMultiAuftrag").Value)
                m_VKMultiKleinteile = NZ(cmd.Parameters("@OUT_VKMultiKleinteile").Value)
                m_PreisArt = UtilString.NZ(cmd.Parameters("@OUT_PreisArt").Value)
                m_Rab_ZuschlagGruppeAuftrag = UtilString.NZ(cmd.Parameters("@OUT_Rab_ZuschlagGruppeAuftrag").Value)
                m_Rab_ZuschlagGruppeKleinteile = UtilString.NZ(cmd.Parameters("@OUT_Rab_ZuschlagGruppeKleinteile").Value)
                m_ZuschlagGruppe = UtilString.NZ(cmd.Parameters("@Out_ZuschlagGruppe").Value)
            End If
        Catch ex As Exception
            MsgBox("Fehler bei der Preisberechnung" & ex.ToString, MsgBoxStyle.Critical)
        End Try

    End Sub


    ''' <summary>
    ''' Runs a batch recalculation of purchase prices and uses none of the outer Preise state. Its
    ''' defaults, "*" for HKZ and RabattGrp and -1 for EkMulti, are sent unchanged, and
    ''' ArtikelEkBerechen alone decides what they mean.
    ''' </summary>
    Public Class Wartung
        Public Property HKZ As String = "*"
        Public Property RabattGrp As String = "*"
        Public Property EkMulti As Double = -1



        Public Sub EkPreiseRechnen()
            Dim cmd As New SqlCommand
            Try
                cmd.Connection = SqlConnector.GetSqlCon
                cmd.CommandType = CommandType.StoredProcedure
                ' A timeout of 18000 seconds gives the procedure up to five hours.
                cmd.CommandTimeout = 18000
                cmd.CommandText = "ArtikelEkBerechen"
                cmd.Parameters.AddWithValue("@IN_HKZ", HKZ)
                cmd.Parameters.AddWithValue("@IN_RabattGrp", RabattGrp)
                cmd.Parameters.AddWithValue("@IN_EkMulti", EkMulti)
                ' The change date is a fixed literal, converted by CDate under the current
                ' culture.
                cmd.Parameters.AddWithValue("@IN_PreisAenderungDatum", CDate("01.01.1980"))
                cmd.ExecuteNonQuery()
                cmd.Dispose()
                cmd = Nothing
            Catch ex As Exception
                MsgBox("Fehler bei der Ek-Preisberechnung" & ex.ToString, MsgBoxStyle.Critical)
            End Try
        End Sub
    End Class


End Class
