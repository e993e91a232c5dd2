Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen

''' <summary>
''' One row of the LiBraS Adressen table, keyed by Gruppe and Nummer: the base of the address
''' screens' Adresse (BelleTra.Adressen). Values are held in memory; Nachlesen loads them,
''' Speichern writes them back, AnlegenLeerSatz creates the row under the next free number.
''' </summary>
Public Class Adresse

    Protected m_Nummer As Integer
    Protected m_Gruppe As AdrGruppe
    Protected m_BLZ As String
    Private m_Eingrenzung As EingrenzungSuche

    Public Sub New()
    End Sub

    ''' <summary>Sets only the key; Nachlesen loads the data.</summary>
    Public Sub New(Nummer As Integer, Gruppe As AdrGruppe, Optional Eingrenzung As EingrenzungSuche = EingrenzungSuche.Keine)
        m_Nummer = Nummer
        m_Gruppe = Gruppe
        m_Eingrenzung = Eingrenzung
    End Sub

    Public Property Nummer As Integer
        Get
            Return m_Nummer
        End Get
        Set(value As Integer)
            m_Nummer = value
        End Set
    End Property

    Public Property Gruppe As AdrGruppe
        Get
            Return m_Gruppe
        End Get
        Set(value As AdrGruppe)
            m_Gruppe = value
        End Set
    End Property

    ''' <summary>The supplier's trade number (Verkehrsnummer).</summary>
    Public Property VerkehrsNr As String

    Public Property BLZ As String
        Get
            Return m_BLZ
        End Get
        Set(value As String)
            m_BLZ = value
        End Set
    End Property

    ''' <summary>True once Nachlesen has found the row.</summary>
    Public Property Datengeladen As Boolean
    Public Property SuchName As String
    Public Property Anrede As String
    Public Property Anrede_Titel As String
    Public Property Name1 As String
    Public Property Name2 As String
    Public Property Name3 As String
    Public Property Strasse As String
    Public Property PLZ As String
    Public Property Ort As String
    Public Property Land As String
    Public Property Telefon As String
    Public Property Fax As String
    Public Property eMail As String
    Public Property Handy As String
    Public Property Briefanrede As String
    Public Property zuHänden As String
    Public Property Homepage As String
    Public Property Geburtstag As Date
    Public Property Bankname As String
    Public Property BankKontoNummer As String
    Public Property KontoInhaber As String
    Public Property IBAN As String
    Public Property BIC As String
    Public Property SEPAMandatsreferenz As String
    Public Property UmsatzSteuerID As String
    Public Property FiBuKontonummer As String
    Public Property KundenKartenNr As String
    Public Property BücherGilde As Boolean
    Public Property Kunde_deaktiv As Boolean
    ''' <summary>
    ''' Read only by Nachlesen: a customer's price group (column VKPreisgruppe, 0 none), the supplier
    ''' whose prices a customer gets (0 none) and a supplier's wholesaler profile.
    ''' </summary>
    Public Property VK_Preisgruppe As Integer
    Public Property Kunde_Preisbasis_Lieferant As Integer
    Public Property BarsortimentProfilEnum As Belletra.Basis.AdressEnums.eBarsortimentProfil
    ''' <summary>
    ''' The cash desk's customer data: discount (a fraction, 0.05 = 5 %), credit on the customer
    ''' account, invoice instead of receipt, and how the receipt is handed out
    ''' (Quatero.Kasse.Daten.Vorgabewerte.BonAusgabeArtKunde). Nachlesen reads them, Speichern
    ''' writes the last two.
    ''' </summary>
    Public Property Rabatt As Double
    Public Property AktuellesGuthaben As Double
    Public Property Auto_RechnungsErstellung As Boolean
    Public Property BonAusgabe As Integer

    ''' <summary>The columns Nachlesen reads and Speichern writes, paired with their properties.</summary>
    Private Shared ReadOnly Felder As String() = {"SuchName", "Anrede", "Anrede_Titel", "Name1", "Name2", "Name3", "Strasse", "PLZ", "Ort", "Land",
        "Telefon", "Fax", "eMail", "Handy", "Briefanrede", "zuHänden", "Homepage", "Geburtstag", "BankName", "BLZ", "BankKontoNummer", "KontoInhaber",
        "IBAN", "BIC", "SEPAMandatsreferenz", "UmsatzSteuerID", "FibuKontonummer", "KundenKartenNr", "BücherGilde", "Kunde_deaktiv"}

    Private Function Wert(Feld As String) As Object
        Select Case Feld
            Case "Geburtstag" : Return If(Geburtstag = Date.MinValue, CObj(DBNull.Value), Geburtstag)
            Case "BLZ" : Return If(UtilString.IsStringLeer(m_BLZ), CObj(DBNull.Value), m_BLZ)
            Case "BücherGilde" : Return BücherGilde
            Case "Kunde_deaktiv" : Return Kunde_deaktiv
            Case "BankName" : Return UtilString.NZ(Bankname)
            Case "FibuKontonummer" : Return UtilString.NZ(FiBuKontonummer)
            Case Else : Return UtilString.NZ(CallByName(Me, Feld, CallType.Get))
        End Select
    End Function

    ''' <summary>Loads the row of Nummer and Gruppe; without a row all values stay as they are.</summary>
    Public Overridable Sub Nachlesen()
        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT * FROM Adressen WHERE Nummer=@Nummer AND Gruppe=@Gruppe"
        cmd.Parameters.AddWithValue("@Nummer", m_Nummer)
        cmd.Parameters.AddWithValue("@Gruppe", CInt(m_Gruppe))
        Dim dt As DataTable = AdrConnect.SqlConnector.GetData(cmd)
        If dt.Rows.Count = 0 Then Return
        Dim r As DataRow = dt.Rows(0)
        For Each Feld In Felder
            Select Case Feld
                Case "Geburtstag" : Geburtstag = UtilDate.NZ(r(Feld))
                Case "BLZ" : m_BLZ = UtilString.NZ(r(Feld))
                Case "BücherGilde" : BücherGilde = UtilBool.NZ(r(Feld))
                Case "Kunde_deaktiv" : Kunde_deaktiv = UtilBool.NZ(r(Feld))
                Case "BankName" : Bankname = UtilString.NZ(r(Feld))
                Case "FibuKontonummer" : FiBuKontonummer = UtilString.NZ(r(Feld))
                Case Else : CallByName(Me, Feld, CallType.Set, UtilString.NZ(r(Feld)))
            End Select
        Next
        Dim Spalte = Function(Feld As String) If(r.Table.Columns.Contains(Feld), r(Feld), Nothing)
        VK_Preisgruppe = UtilInt.NZ(Spalte("VKPreisgruppe"))
        Kunde_Preisbasis_Lieferant = UtilInt.NZ(Spalte("Kunde_Preisbasis_Lieferant"))
        BarsortimentProfilEnum = UtilInt.NZ(Spalte("BarsortimentProfil"))
        Rabatt = UtilDouble.NZ(Spalte("Rabatt"))
        AktuellesGuthaben = UtilDouble.NZ(Spalte("AktuellesGuthaben"))
        Auto_RechnungsErstellung = UtilBool.NZ(Spalte("Auto_RechnungsErstellung"))
        BonAusgabe = UtilInt.NZ(Spalte("BonAusgabe"))
        VerkehrsNr = UtilString.NZ(Spalte("VerkehrsNr"))
        Datengeladen = True
    End Sub

    ''' <summary>Writes all values back to the row of Nummer and Gruppe.</summary>
    Public Overridable Function Speichern() As Boolean
        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        Dim Sets As New List(Of String)
        For i = 0 To Felder.Length - 1
            Sets.Add("[" & Felder(i) & "]=@p" & i)
            cmd.Parameters.AddWithValue("@p" & i, Wert(Felder(i)))
        Next
        Sets.Add("[Auto_RechnungsErstellung]=@AutoRg") : cmd.Parameters.AddWithValue("@AutoRg", Auto_RechnungsErstellung)
        Sets.Add("[BonAusgabe]=@BonAusgabe") : cmd.Parameters.AddWithValue("@BonAusgabe", BonAusgabe)
        cmd.CommandText = "UPDATE Adressen SET " & String.Join(", ", Sets) & ", Letzte_Änderung=GETDATE() WHERE Nummer=@Nummer AND Gruppe=@Gruppe"
        cmd.Parameters.AddWithValue("@Nummer", m_Nummer)
        cmd.Parameters.AddWithValue("@Gruppe", CInt(m_Gruppe))
        Return cmd.ExecuteNonQuery() > 0
    End Function

    ''' <summary>
    ''' One address of the group picked in the address screens' search dialog (BelleTra.Adressen,
    ''' loaded as AdrConnect loads its screens), read in; Nothing when none was picked.
    ''' </summary>
    Public Shared Function Suchen(Gruppe As AdrGruppe) As Adresse
        Dim Typ As Type = New Quatero.Basis.Datentypen.ClassLoader("BelleTra.Adressen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=0dd7bcc04dae9d94", "C:\belletra.net\DLLs-Elrazo\BelleTra.Adressen.dll", "BelleTra.Adressen.Adresse").GetLoadType()
        If Typ Is Nothing Then Return Nothing
        Dim Gefunden = TryCast(Typ.InvokeMember("Suchen", Reflection.BindingFlags.InvokeMethod Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static, Nothing, Nothing, {Gruppe, ""}), Adresse)
        If Gefunden IsNot Nothing Then Gefunden.Nachlesen()
        Return Gefunden
    End Function

    ''' <summary>True when an address with this number stands in the group.</summary>
    Public Shared Function Exists(Nummer As Integer, Gruppe As AdrGruppe) As Boolean
        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT COUNT(*) FROM Adressen WHERE Nummer=@Nummer AND Gruppe=@Gruppe"
        cmd.Parameters.AddWithValue("@Nummer", Nummer)
        cmd.Parameters.AddWithValue("@Gruppe", CInt(Gruppe))
        Return UtilInt.NZ(cmd.ExecuteScalar()) > 0
    End Function

    ''' <summary>
    ''' Asks for a new customer card number and returns it; the old one when the entry is empty or
    ''' the number already belongs to another address of the group.
    ''' </summary>
    Public Function KartenNummerÄndern(AlteNummer As String, Nummer As Integer, Gruppe As AdrGruppe) As String
        Dim Neu As String = Quatero.Basis.Forms.EvrovanEingabeBox.Show("Neue Kundenkartennummer", "Kundenkarte ändern", AlteNummer)
        If UtilString.IsStringLeer(Neu) OrElse Neu = AlteNummer Then Return AlteNummer
        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT COUNT(*) FROM Adressen WHERE KundenKartenNr=@Karte AND Gruppe=@Gruppe AND Nummer<>@Nummer"
        cmd.Parameters.AddWithValue("@Karte", Neu)
        cmd.Parameters.AddWithValue("@Gruppe", CInt(Gruppe))
        cmd.Parameters.AddWithValue("@Nummer", Nummer)
        If UtilInt.NZ(cmd.ExecuteScalar()) > 0 Then
            MsgBox("Die Kartennummer " & Neu & " ist bereits vergeben.", MsgBoxStyle.Exclamation)
            Return AlteNummer
        End If
        Return Neu
    End Function

    ''' <summary>
    ''' Creates an empty row in Gruppe under the next free number (the highest plus one) and takes
    ''' that number.
    ''' </summary>
    Public Overridable Function AnlegenLeerSatz() As Boolean
        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT ISNULL(MAX(Nummer),0)+1 FROM Adressen WHERE Gruppe=@Gruppe"
        cmd.Parameters.AddWithValue("@Gruppe", CInt(m_Gruppe))
        m_Nummer = UtilInt.NZ(cmd.ExecuteScalar())
        cmd.CommandText = "INSERT INTO Adressen (Gruppe, Nummer, Anlagedatum) VALUES (@Gruppe, @Nummer, GETDATE())"
        cmd.Parameters.AddWithValue("@Nummer", m_Nummer)
        Return cmd.ExecuteNonQuery() = 1
    End Function

End Class
