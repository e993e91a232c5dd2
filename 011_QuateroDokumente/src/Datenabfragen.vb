Imports Sätze
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Quatero.Artikel.Daten.SharedFunktionen
Imports Quatero.Adressen.Allgemein
Imports Sätze.DocSqlConnector
Imports Quatero.Projektauftrag
Imports Quatero.Projektauftrag.Sätze


''' <summary>
''' Builds the document search procedure call from the search text and the filter properties.
''' </summary>
Public Class Datenabfragen

#Region "Such-Parameter"

    '*** Die 4 Suchen-Felder   
    Private Property Suchen1 As String
    Private Property Suchen2 As String
    Private Property Suchen3 As String
    Private Property Suchen4 As String

    '*** Suchtext vom Suchen-Formular ***
    Property Suchbegriff As String
    Property MaxDokumenteInAnzeige As Integer = 1000
    Property UnscharfeSuche As Boolean = False

#End Region

#Region "Filter"
    Property DokumentID As Integer = 0
    Property Programmteil As Sätze.Dokumente.Programmteile = Sätze.Dokumente.Programmteile.Alle
    'Filter beschränkt Auswahl auf Projekte mit Schlagwort   
    Property Filter_Schlagwort As String = ""

    'Filter beschränkt Auswahl auf Projekt mit angegebener Projektnummer     
    Property Filter_ProjektNummer As String = ""

    'Filter beschränkt Auswahl auf Regie mit angegebener Regienummer     
    Property Filter_RegieNummer As String = ""

    'Filter beschränkt Auswahl auf Projekt mit Filter_Vorgangsnummer     
    Property Filter_Vorgangsnummer As String = ""

    'Filter für Beschreibung     
    Property Filter_Beschreibung As String = ""

    'Filter beschränkt Auswahl auf Dokumente mit Adresse    
    Property Filter_AdresseNr As Integer = -1

    'Filter beschränkt Auswahl auf Dokumente mit Bewertung    
    Property Filter_Bewertung As Integer = 0

    'True: Standard-Dokumente sind mit im Projekt
    Property StandardDokumenteJoin As Boolean = False

#End Region

#Region "Immer gleich"
    Public Const Sortierung As String = "Beschreibung"
    ''' <summary>
    ''' The search always covers every address type.
    ''' </summary>
    Public Const Filter_AdressTyp As Sätze.Dokumente_Adressen.AdressTypen = Sätze.Dokumente_Adressen.AdressTypen.Alle

#End Region


    Public Shared ReadOnly Property ProgId As String
        Get
            Return GetProgId()
        End Get
    End Property

    ''' <summary>
    ''' An empty ProgID only raises a message. The empty value is still returned and passed to the
    ''' search.
    ''' </summary>
    Public Shared Function GetProgId() As String
        Dim globals As New Globals()
        Dim progIdWert As String

        progIdWert = globals.ProgID

        If IsStringLeer(progIdWert) Then
            MsgBox("ProgID ist leer")
        End If

        Return progIdWert
    End Function

    Private Sub SuchParameterbesetzen()
        ' Indices run from 0 to 4, and only 1 to 4 are used.
        Dim arrSuchen(4) As String

        'Wenn "Suchbegriff" nicht leer ist, wird die Such-Phrase aufgesplittet 
        '   in die Felder Suchen1-4 geschrieben  
        If Not IsStringLeer(Suchbegriff) Then
            'Besetzen von Suchen1 - 4
            SucheZerpflücken(Suchbegriff, arrSuchen, 4)
        End If

        '   ist Feld1 leer, wird "" reingeschrieben/wegen IN Parameter in DB-Proc     
        Suchen1 = UtilString.NZ(arrSuchen(1), "")
        '   Feld 2-4 wird leer wenn NULL. Weil die Proc 2-4 überspringt wenn Feld 1 leer
        Suchen2 = UtilString.NZ(arrSuchen(2), "")
        Suchen3 = UtilString.NZ(arrSuchen(3), "")
        Suchen4 = UtilString.NZ(arrSuchen(4), "")

    End Sub

    ''' <summary>
    ''' The search fields are rebuilt from Suchbegriff on each call. Errors show a message and
    ''' return Nothing, so callers must check for it.
    ''' </summary>
    Function GetDokumente() As DataTable
        Try
            Dim cmd As New SqlCommand()
            SuchParameterbesetzen()

            cmd.Connection = GetSqlConNeu()
            ' This is 180 seconds instead of the SqlCommand default of 30.
            cmd.CommandTimeout = 180
            cmd.CommandType = Data.CommandType.StoredProcedure
            cmd.CommandText = "GetDokumente_SuchenRs"

            '*** Die NV-Parameter dürfen nie NULL sein. Sonst liefert die Proc ev. Falsche Ergebnisse
            cmd.Parameters.AddWithValue("@IN_ID", UtilString.NZ(DokumentID))
            cmd.Parameters.AddWithValue("@IN_Schlüssel_1", UtilString.NZ(Suchen1))
            cmd.Parameters.AddWithValue("@IN_Schlüssel_2", UtilString.NZ(Suchen2))
            cmd.Parameters.AddWithValue("@IN_Schlüssel_3", UtilString.NZ(Suchen3))
            cmd.Parameters.AddWithValue("@IN_Schlüssel_4", UtilString.NZ(Suchen4))
            cmd.Parameters.AddWithValue("@IN_SuchArt", -1)
            ' The limit is 1000 unless the property is set.
            cmd.Parameters.AddWithValue("@IN_MaxAnzahlDokumente", MaxDokumenteInAnzeige)
            cmd.Parameters.AddWithValue("@IN_UnscharfeSuche", UnscharfeSuche)
            cmd.Parameters.AddWithValue("@IN_Sortierung", UtilString.NZ(Sortierung))
            ' Each access reads ProgID anew through a new Globals instance.
            cmd.Parameters.AddWithValue("@IN_ProgID", ProgId)

            '*** Besetzen der Filter
            cmd.Parameters.AddWithValue("@IN_Filter_Programmteil", Programmteil)
            cmd.Parameters.AddWithValue("@IN_Filter_Schlagwort", UtilString.NZ(Filter_Schlagwort))
            ' The defaults of -1 for the address and 0 for the rating go to the procedure
            ' unchanged.
            cmd.Parameters.AddWithValue("@IN_Filter_Adresse", UtilInt.NZ(Filter_AdresseNr))
            cmd.Parameters.AddWithValue("@IN_Filter_ProjektNummer", UtilString.NZ(Filter_ProjektNummer))
            cmd.Parameters.AddWithValue("@IN_Filter_RegieNummer", UtilString.NZ(Filter_RegieNummer))
            cmd.Parameters.AddWithValue("@IN_Filter_Vorgangsnummer", UtilString.NZ(Filter_Vorgangsnummer))
            cmd.Parameters.AddWithValue("@IN_Filter_Beschreibung", UtilString.NZ(Filter_Beschreibung))
            cmd.Parameters.AddWithValue("@IN_Filter_AdressTyp", UtilInt.NZ(Filter_AdressTyp))
            cmd.Parameters.AddWithValue("@IN_Filter_Bewertung", UtilInt.NZ(Filter_Bewertung))
            cmd.Parameters.AddWithValue("@IN_StandardDokumenteJoin", UtilBool.NZ(StandardDokumenteJoin))

            Return GetData(cmd)

        Catch ex As Exception
            MsgBox(ex.ToString())
            Return Nothing
        End Try
    End Function

    Private Sub Init()
    End Sub

End Class
