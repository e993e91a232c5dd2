' Builds the call to the stored procedure ArtikelSuchen from the article search settings held in
' this class's properties. A caller sets the properties and passes a SqlCommand to
' SuchenStoredParameterBesetzen. That method first runs SuchParameterBesetzen, which normalises
' the record count and splits Suchbegriff into up to five keys (Suchen1 to Suchen5), possibly
' changing SuchIndex. It then fills the command's connection, timeout and parameters, including
' the field name from SuchFeld and the direction code from SuchRichtung. Option Compare Text makes
' the string Select Case tests case-insensitive, so "bn=" matches like "BN=".
Option Compare Text
Option Explicit On
Imports System.Data.SqlClient
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis


''' <summary>
''' Holds the search settings and turns them into parameters for the ArtikelSuchen procedure; it is
''' MustInherit, so only derived classes can be created.
''' </summary>
Public MustInherit Class ArtikelSuchenStored

#Region "public Properties"
    Public Enum eAufrufModule
        Artikel
        Regie
        Projekt
    End Enum

    ''' <summary>
    ''' Mapped by SuchRichtung to the codes AKT, RANDOM, NEXT and PREV.
    ''' </summary>
    Public Enum enumSuchRichtung
        Exakt
        Random
        Naechster
        Vorher
    End Enum


    Property LangTextLesen As Boolean = False
    Property ArtikelID As Int32 = 0
    Property FreieSuchWhereKlausel As String = ""
    ''' <summary>
    ''' A value of 0 is raised to 1 in SuchParameterBesetzen; other values are passed as they are.
    ''' </summary>
    Property AnzahlSaetze As Integer = 1
    Property Suchart As enumSuchRichtung = enumSuchRichtung.Random
    Property Suchbegriff As String = ""
    ''' <summary>
    ''' When not empty, HKZ becomes the first search key and SuchFeld gets the prefix "HKZ+".
    ''' </summary>
    Property HKZ As String = "*"
    ''' <summary>
    ''' May be overwritten when Suchbegriff starts with a prefix such as "AN=".
    ''' </summary>
    Property SuchIndex As ArtikelSuche.SuchIndexe = ArtikelSuche.SuchIndexe.cnstBestellNrSuche
    Property EinkaufsPreisBerechnen As Boolean = False
    Property PreiseNachlesen As Boolean = False

    ''' <summary>
    ''' Returns the column name for SuchIndex, e.g. cnstArtikelNrSuche with a non-empty HKZ gives
    ''' "HKZ+ArtikelNr"; the setter only stores a fallback name.
    ''' </summary>
    Private Property SuchFeld() As String
        Get
            Select Case SuchIndex
                Case ArtikelSuche.SuchIndexe.cnstID
                    SuchFeld = "Nummer"
                Case ArtikelSuche.SuchIndexe.cnstBestellNrSuche
                    SuchFeld = "BestellNr"
                Case ArtikelSuche.SuchIndexe.cnstArtikelNrSuche
                    SuchFeld = "ArtikelNr"
                Case ArtikelSuche.SuchIndexe.cnstMatchcodeSuche
                    SuchFeld = "Matchcode"
                Case ArtikelSuche.SuchIndexe.cnstText1Suche
                    SuchFeld = "Text1"
                Case ArtikelSuche.SuchIndexe.cnstText2Suche
                    SuchFeld = "Text2"
                Case ArtikelSuche.SuchIndexe.cnstText3Suche
                    SuchFeld = "Text3"
                Case ArtikelSuche.SuchIndexe.cnstAlternativeArtikelNr
                    SuchFeld = "AlternativeArtikelNr"
                Case ArtikelSuche.SuchIndexe.cnstEuroArtikelNr
                    SuchFeld = "EuroArtikelNr"
                Case Else
                    ' Reached only for SuchIndex values not listed above.
                    SuchFeld = m_SuchFeld
            End Select
            If Not UtilString.IsStringLeer(HKZ) Then
                SuchFeld = "HKZ+" & SuchFeld
            End If
        End Get
        Set(ByVal strSuchFeld As String)
            m_SuchFeld = strSuchFeld
        End Set
    End Property

    Public ReadOnly Property SuchRichtung() As String
        Get
            Select Case Suchart
                Case enumSuchRichtung.Exakt
                    SuchRichtung = "AKT"
                Case enumSuchRichtung.Random
                    SuchRichtung = "RANDOM"
                Case enumSuchRichtung.Naechster
                    SuchRichtung = "NEXT"
                Case enumSuchRichtung.Vorher
                    SuchRichtung = "PREV"
                Case Else
                    SuchRichtung = m_SuchRichtung
            End Select
        End Get
    End Property

    Property PreisGruppe As String = ""
    Property PreiseRunden As Boolean = True
    Property MitRundungsTabelle As Boolean = False
    Property MitKupfer As Boolean = False
    Property PreisPerBeruecksichtigen As Boolean = False
    Property NurWennLagerBestand As Boolean = False

    Property GanzeNummer As Boolean = False
    Property TeilDerNummer As Boolean = False
    Property EkMitDreiNachkomma As Boolean = False
    ''' <summary>
    ''' The default is read from the global Vorgaben when the object is created.
    ''' </summary>
    Property ZuschlagsMultiAuchFuerListe As Boolean = VorgabenVerwalten.globalVorgaben.ZuschlagsMultiAuchFuerListe


    Property MitReferenzSuche As Boolean = False
    Property NurVerkaufte As Boolean = False
    ''' <summary> Volltextsuche </summary>
    Property VollTextSuche As Boolean = False
    Property AnzeigeArt As Integer = 0

    Property AufrufVonModul As eAufrufModule = eAufrufModule.Artikel
    Property LagerNummer As Integer = 0

    Property Hauswährung As Integer = 1
    Property Projektwährung As Integer = 1
    Property Kupferpreis As Double = 1.0
    Property WährungsFaktor As Double = 1.95583

#End Region

    Private m_SuchRichtung As String
    Private m_SuchFeld As String
    Private Suchen1 As String
    Private Suchen2 As String
    Private Suchen3 As String
    Private Suchen4 As String
    Private Suchen5 As String

#Region "Such Kriterien festlegen"

    ''' <summary>
    ''' Fills Suchen1 to Suchen5 from Suchbegriff and HKZ; it also writes back to AnzahlSaetze,
    ''' SuchIndex and Suchbegriff.
    ''' </summary>
    Private Sub SuchParameterBesetzen()
        ' Elements 1 to 5 are the ones read; element 0 is not used.
        Dim str(5) As String
        If AnzahlSaetze = 0 Then
            AnzahlSaetze = 1
        End If

        ' Cleared first so keys from an earlier call don't carry over.
        Suchen1 = "" : Suchen2 = "" : Suchen3 = "" : Suchen4 = "" : Suchen5 = ""
        ' A "=" at position 2 or later selects the prefix path, e.g. "BN=4711" gives InStr 3,
        ' SuchIndex becomes the order-number search and Suchen1 becomes "4711".
        If UtilInt.NZ(InStr(2, UtilString.NZ(Suchbegriff), "="), 0) Then
            Select Case UtilString.Left(Suchbegriff, 3)
                Case "BN="
                    SuchIndex = ArtikelSuche.SuchIndexe.cnstBestellNrSuche
                Case "AN="
                    SuchIndex = ArtikelSuche.SuchIndexe.cnstArtikelNrSuche
                Case "MA="
                    SuchIndex = ArtikelSuche.SuchIndexe.cnstMatchcodeSuche
                Case "K1="
                    SuchIndex = ArtikelSuche.SuchIndexe.cnstText1Suche
                Case "K2="
                    SuchIndex = ArtikelSuche.SuchIndexe.cnstText2Suche
                Case "K3="
                    SuchIndex = ArtikelSuche.SuchIndexe.cnstText3Suche
                Case "AL="
                    SuchIndex = ArtikelSuche.SuchIndexe.cnstAlternativeArtikelNr
                Case "EA="
                    SuchIndex = ArtikelSuche.SuchIndexe.cnstEuroArtikelNr
            End Select
            ' Drops the first three characters in every case on this path and keeps at most 30
            ' after them; Suchbegriff itself is changed.
            Suchbegriff = Mid(Suchbegriff, 4, 30)
            Suchen1 = Suchbegriff
        Else
            ' With HKZ set, HKZ is key 1 and the term fills keys 2 to 5.
            If Not UtilString.IsStringLeer(HKZ) Then
                Suchen1 = HKZ
                If UtilString.IsStringLeer(Suchbegriff) = False Then
                    ' A term in double quotes is sent as one key without the quotes, cut to 18
                    ' characters, e.g. "ab cd" in quotes gives Suchen2 = ab cd.
                    If UtilString.Left(Suchbegriff, 1) = """" AndAlso UtilString.Right(Suchbegriff, 1) = """" AndAlso Suchbegriff.Length > 2 Then
                        Suchen2 = UtilString.Left(Mid(Suchbegriff, 2, Suchbegriff.Length - 2), 18)
                    Else
                        ' The split is asked for 4 parts; entries 1 to 4 are then read, each cut
                        ' to 18 characters, and missing entries become empty.
                        SharedFunktionen.SucheZerpflücken(Suchbegriff, str, 4)
                        Suchen2 = UtilString.Left(UtilString.NZ(str(1), ""), 18)
                        Suchen3 = UtilString.Left(UtilString.NZ(str(2), ""), 18)
                        Suchen4 = UtilString.Left(UtilString.NZ(str(3), ""), 18)
                        Suchen5 = UtilString.Left(UtilString.NZ(str(4), ""), 18)
                    End If
                End If
            Else
                ' Without HKZ the term alone fills up to five keys.
                If UtilString.IsStringLeer(Suchbegriff) = False Then
                    If UtilString.Left(Suchbegriff, 1) = """" AndAlso UtilString.Right(Suchbegriff, 1) = """" AndAlso Suchbegriff.Length > 2 Then
                        Suchen1 = Mid(Suchbegriff, 2, Suchbegriff.Length - 2)
                        ' Inner text of 19 characters is kept; longer text is cut to 18 and a
                        ' closing quote is added, so a 25-character text becomes 18 characters
                        ' plus a double quote.
                        If Suchen1.Length > 19 Then
                            Suchen1 = (UtilString.Left(Suchen1, 18)) & """"
                        End If
                    Else
                        ' Same split as above but into 5 parts, since key 1 is free here.
                        SharedFunktionen.SucheZerpflücken(Suchbegriff, str, 5)
                        Suchen1 = UtilString.Left(UtilString.NZ(str(1), ""), 18)
                        Suchen2 = UtilString.Left(UtilString.NZ(str(2), ""), 18)
                        Suchen3 = UtilString.Left(UtilString.NZ(str(3), ""), 18)
                        Suchen4 = UtilString.Left(UtilString.NZ(str(4), ""), 18)
                        Suchen5 = UtilString.Left(UtilString.NZ(str(5), ""), 18)
                    End If
                End If
            End If
        End If
    End Sub

#End Region
#Region "Such Kriterien festlegen"
    ''' <summary> Belegt die Suchparameter </summary>
    ''' <param name="cmd">GetstellterSqlCommand</param>
    Public Function SuchenStoredParameterBesetzen(ByRef cmd As SqlCommand) As Boolean
        ' Errors are caught and shown in a message box, not rethrown.
        Dim bRet As Boolean = True
        ' Must run before the parameters are added, because they read Suchen1 to Suchen5, and
        ' SuchFeld depends on the SuchIndex this call may set.
        SuchParameterBesetzen()

        Try
            With cmd
                ' The caller's command is set up in place through ByRef; the 300-second timeout
                ' applies when the caller executes it.
                .Connection = SqlConnector.GetSqlCon()
                .CommandTimeout = 300
                .CommandType = CommandType.StoredProcedure
                .CommandText = "ArtikelSuchen"
                ' AddWithValue appends, so the command should not already hold these parameter
                ' names; the NZ calls turn keys that were never set into empty values.
                .Parameters.AddWithValue("@IN_Schlüssel_1", UtilString.NZ(Suchen1))
                .Parameters.AddWithValue("@IN_Schlüssel_2", UtilString.NZ(Suchen2))
                .Parameters.AddWithValue("@IN_Schlüssel_3", UtilString.NZ(Suchen3))
                .Parameters.AddWithValue("@IN_Schlüssel_4", UtilString.NZ(Suchen4))
                .Parameters.AddWithValue("@IN_Schlüssel_5", UtilString.NZ(Suchen5))
                ' Evaluated here, after any prefix in Suchbegriff has changed SuchIndex.
                .Parameters.AddWithValue("@IN_SuchArt", SuchFeld)
                .Parameters.AddWithValue("@IN_PreisGruppe", PreisGruppe)
                .Parameters.AddWithValue("@IN_PreiseRunden", PreiseRunden)
                .Parameters.AddWithValue("@IN_MitRundungsTabelle", MitRundungsTabelle)
                .Parameters.AddWithValue("@IN_MitKupfer", MitKupfer)
                .Parameters.AddWithValue("@IN_PreisPerBeruecksichtigen", PreisPerBeruecksichtigen)
                .Parameters.AddWithValue("@IN_Kupferpreis", Kupferpreis)
                .Parameters.AddWithValue("@IN_Hauswährung", Hauswährung)
                .Parameters.AddWithValue("@IN_Projektwährung", Projektwährung)
                .Parameters.AddWithValue("@IN_WährungsFaktor", WährungsFaktor)
                .Parameters.AddWithValue("@IN_AnzahlArtikel", AnzahlSaetze)
                .Parameters.AddWithValue("@IN_MitLangText", LangTextLesen)
                .Parameters.AddWithValue("@IN_NurWennLagerBestand", NurWennLagerBestand)
                .Parameters.AddWithValue("@IN_LagerNummer", LagerNummer)
                .Parameters.AddWithValue("@IN_NurVerkaufte", NurVerkaufte)
                .Parameters.AddWithValue("@IN_MitRevSuche", MitReferenzSuche)
                ' Sends the text code from SuchRichtung, not the enum value.
                .Parameters.AddWithValue("@IN_SuchRichtung", SuchRichtung)
                .Parameters.AddWithValue("@IN_GanzeNummer", GanzeNummer)
                .Parameters.AddWithValue("@IN_TeilDerNummer", TeilDerNummer)
                .Parameters.AddWithValue("@IN_EkMitDreiNachkomma", EkMitDreiNachkomma)
                .Parameters.AddWithValue("@IN_ZuschlagsMultiAuchFuerListe", ZuschlagsMultiAuchFuerListe)
                ' Passed as the enum value, not its name.
                .Parameters.AddWithValue("@IN_AufrufVonModul", AufrufVonModul)
                .Parameters.AddWithValue("@IN_AnzeigeArt", AnzeigeArt)
                .Parameters.AddWithValue("@IN_VollTextSuche", VollTextSuche)
            End With
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return bRet
    End Function

#End Region

End Class
