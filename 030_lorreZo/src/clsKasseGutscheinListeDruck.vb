' Prints a list of register vouchers by building a parameterised query over Kasse_Gutschriften
' left-joined to Adressen and handing it to the base class's LoadDaten. Constructor arguments set
' the filters: settled state, a creation-time range, customer number and search term, while the
' program id filter comes from global settings. While the query text is assembled, each filter is
' also published to the layout as a Druck.* variable, empty when the filter is off. GetDataSet and
' GetDesignDataSet both rebuild the command from scratch on each call. Option Compare Text makes
' string comparisons with = and <> in this file case-insensitive.
Option Compare Text

Public Class clsKasseGutscheinListeDruck
    Inherits clsDruckvorlage

#Region "Rückgabedaten-Eigenschaften"


#End Region

#Region "Private Eigenschaften übergabedaten"

    Private m_DruckTyp As lorreZo.GutscheinListenTyp
    ''' <summary>
    ''' Nothing for a Date is its minimum value; this value is later treated as no lower bound.
    ''' </summary>
    Private m_VonDatum As Date = Nothing
    Private m_BisDatum As DateTime = Nothing
    Private m_Suchbegriff As String = ""
    Private m_KundenNummer As Long = 0

#End Region

#Region "Private Datenbank Eigenschaften"
    Dim cmdStapel As SqlClient.SqlCommand
#End Region

#Region "Listendruck-Funktionen"


#End Region

#Region "Dataset"
    Public Overrides Function GetDataSet() As System.Data.DataSet
        ' Each call builds a new command and adds the Druck.* variables again.
        Return LoadDaten(getSQLStatement())
    End Function

    Public Overrides Function GetDesignDataSet() As System.Data.DataSet
        Return LoadDaten(getSQLStatement(True))
    End Function
    ' Erstellen der Art des SQLs
    'DruckTyp: Gutscheine -> Alle Gutscheine
    '          Erledigte -> Nur erledigte anzeigen
    '          Nicht Erledigte -> Nur nicht erledigte Gutscheine anzeigen

    '''<remarks> Konstruktor mit Datumsbereich und verschiedenen Übergabeparametern die auf bestimmte Druckvorlagen gehen.</remarks>
    Sub New(ByVal VonDatum As Date, ByVal BisDatum As Date, ByVal DruckTyp As lorreZo.GutscheinListenTyp, Optional ByVal Suchbegriff As String = "", Optional ByVal KundenNummer As Long = 0)
        ' Stores all filters; form number 22000 and the layout path go to the base class.
        MyBase.New(22000, "Gutscheinliste", "$Daten$Formular\KasseGutscheinListe.LST", combit.ListLabel25.LlProject.List)
        m_VonDatum = VonDatum
        m_BisDatum = BisDatum
        m_DruckTyp = DruckTyp
        m_Suchbegriff = Suchbegriff
        m_KundenNummer = KundenNummer

    End Sub

    ''' <summary>
    ''' Leaves both dates at their minimum value, so no date filter applies; search term and
    ''' customer number keep their initial "" and 0.
    ''' </summary>
    Sub New(ByVal DruckTyp As lorreZo.GutscheinListenTyp)
        MyBase.New(22000, "Gutscheinliste", "$Daten$Formular\KasseGutscheinListe.LST", combit.ListLabel25.LlProject.List)
        m_VonDatum = Nothing
        m_BisDatum = Nothing
        m_DruckTyp = DruckTyp
    End Sub


    ''' <summary>
    ''' Erstellt das SQL-Kommando für die Gutscheinliste.
    ''' </summary>
    Private Function getSQLStatement(Optional ByVal Design As Boolean = False) As SqlClient.SqlCommand
        ' The command comes from the base class; the local connection only supplies the connection
        ' string copied into the shared resource.
        Dim cmdStapel As SqlClient.SqlCommand = createSQLCommand()
        Dim cDBDatenLokal As New SqlClient.SqlConnection
        cDBDatenLokal.ConnectionString = ConnectString
        cDBDatenLokal.Open()
        Belletra.Basis.ObjectHandler.Ressources.SQLConnection.ConnectionString = cDBDatenLokal.ConnectionString


        'BLL7-120 Kassengutscheine Drucken: der Laden und das Datum der Einlösung ergänzen.
        'BLL7-1080
        cmdStapel.CommandText = "SELECT Kasse_Gutschriften.Filiale, Kasse_Gutschriften.FilialKundenNr, Kasse_Gutschriften.KassenNr, " +
                                    "Kasse_Gutschriften.GutschriftNr, Kasse_Gutschriften.BelegNr, Kasse_Gutschriften.Bemerkung, " +
                                    "Kasse_Gutschriften.AdrGruppe, Kasse_Gutschriften.AdrNummer, Adressen.SuchName AS AdrSuchname, " +
                                    "Adressen.Strasse AS AdrStrasse, Adressen.PLZ AS AdrPlz, Adressen.Ort AS AdrOrt, " +
                                    "Kasse_Gutschriften.AnlageZeit, Kasse_Gutschriften.AusstellungsBetrag,Betrag as [AktWert] , " +
                                    "Kasse_Gutschriften.Erledigt, Kasse_Gutschriften.Eingelöst_Am, Kasse_Gutschriften.Mwst, Kasse_Gutschriften.Storniert " +
                                "FROM Kasse_Gutschriften LEFT JOIN Adressen ON (Kasse_Gutschriften.AdrNummer = Adressen.Nummer) " +
                                    "And (Kasse_Gutschriften.AdrGruppe = Adressen.Gruppe) " +
                                "WHERE "

        'BLL7-1082 Suche nach Bereich

        Dim cmdTmp As SqlClient.SqlCommand
        ' Qualifies every appended column with the table name, since the query also joins
        ' Adressen.
        Dim prefix As String = "Kasse_Gutschriften" + "."

        ' The text so far ends in WHERE, so exactly one of these branches must add the first
        ' condition without AND. For the remaining types the condition matches every non-NULL
        ' Erledigt and keeps every later AND valid; rows with NULL Erledigt match no branch.
        If m_DruckTyp = GutscheinListenTyp.erledigte Then
            cmdTmp = cmdStapel
            cmdTmp.CommandText += prefix + "Erledigt<>0 "
        ElseIf m_DruckTyp = GutscheinListenTyp.offene Then
            cmdTmp = cmdStapel
            cmdTmp.CommandText += prefix + "Erledigt=0 "
        Else
            cmdTmp = cmdStapel
            cmdTmp.CommandText += "(" + prefix + "Erledigt=0 OR " + prefix + "Erledigt<>0) "
        End If

        ' A date equal to Nothing, the minimum Date, disables the lower bound and leaves
        ' Druck.VonDatum empty.
        If m_VonDatum <> Nothing Then
            cmdTmp = cmdStapel
            cmdTmp.CommandText += " AND " + prefix + "AnlageZeit>=@VonDatum "
            cmdStapel.Parameters.Add("@VonDatum", SqlDbType.DateTime).Value = m_VonDatum
            ' The layout gets the date as text formatted by the current culture.
            objLL.Variables.Add("Druck.VonDatum", m_VonDatum.ToString())
        Else
            objLL.Variables.Add("Druck.VonDatum", "")
        End If
        If m_BisDatum <> Nothing Then
            cmdTmp = cmdStapel
            ' Inclusive upper bound on a DateTime: a BisDatum at midnight excludes vouchers
            ' created later that same day.
            cmdTmp.CommandText += " AND " + prefix + "AnlageZeit<=@BisDatum "
            cmdStapel.Parameters.Add("@BisDatum", SqlDbType.DateTime).Value = m_BisDatum
            objLL.Variables.Add("Druck.BisDatum", m_BisDatum.ToString())
        Else
            objLL.Variables.Add("Druck.BisDatum", "")
        End If

        ' Only positive numbers filter; 0 or a negative value lists all customers.
        If m_KundenNummer > 0 Then
            cmdTmp = cmdStapel
            cmdTmp.CommandText += " AND " + prefix + "AdrNummer=@AdrNummer "
            cmdStapel.Parameters.Add("@AdrNummer", SqlDbType.BigInt).Value = m_KundenNummer
            objLL.Variables.Add("Druck.Kundennummer", CStr(m_KundenNummer))
        Else
            objLL.Variables.Add("Druck.Kundennummer", "")
        End If

        If Not m_Suchbegriff = "" Then
            ' A numeric term is matched against GutschriftNr with no wildcards, so it acts as an
            ' exact match, e.g. "123"; any other term is wrapped as "%term%" and matched anywhere
            ' in Bemerkung.
            If IsNumeric(m_Suchbegriff) Then
                cmdTmp = cmdStapel
                cmdTmp.CommandText += " AND " + prefix + "GutschriftNr LIKE @Suchbegriff "
                cmdStapel.Parameters.Add("@Suchbegriff", SqlDbType.NVarChar, 30).Value = m_Suchbegriff
            Else
                cmdTmp = cmdStapel
                cmdTmp.CommandText += " AND " + prefix + "Bemerkung LIKE @Suchbegriff "
                cmdStapel.Parameters.Add("@Suchbegriff", SqlDbType.NVarChar, 30).Value = "%" + m_Suchbegriff + "%"
            End If
            objLL.Variables.Add("Druck.Suchbegriff", m_Suchbegriff)
        Else
            objLL.Variables.Add("Druck.Suchbegriff", "")
        End If

        ' Both branches add the same clause; with the offline voucher module only rows whose
        ' ProgID is an empty string qualify, otherwise only rows of the current ProgID.
        If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline Then
            cmdTmp = cmdStapel
            cmdTmp.CommandText += " AND " + prefix + "ProgID=@ProgID "
            cmdStapel.Parameters.Add("@ProgID", SqlDbType.NVarChar, 50).Value = ""
        Else
            cmdTmp = cmdStapel
            cmdTmp.CommandText += " AND " + prefix + "ProgID=@ProgID "
            cmdStapel.Parameters.Add("@ProgID", SqlDbType.NVarChar, 50).Value = Belletra.Basis.Variables.GlobalVar.ProgID

        End If

        cmdTmp = cmdStapel
        ' Newest vouchers first.
        cmdTmp.CommandText += " ORDER BY " + prefix + "AnlageZeit DESC"
        ' The list title follows the print type; see getListenBezeichnung.
        objLL.Variables.Add("Druck.Bezeichnung", getListenBezeichnung(Me.m_DruckTyp))

        objLL.AutoShowPrintOptions = True

        Return cmdStapel
    End Function

    Private Function getListenBezeichnung(ByVal Drucktyp As lorreZo.GutscheinListenTyp) As String
        ' Any type other than the three named ones falls back to the generic title.
        Select Case Drucktyp
            Case GutscheinListenTyp.alle
                Return "Gutscheine"
            Case GutscheinListenTyp.erledigte
                Return "Erledigte Gutscheine"
            Case GutscheinListenTyp.offene
                Return "Offene Gutscheine"
            Case Else
                Return "Gutscheinliste"
        End Select
    End Function

#End Region

End Class
