' Holds the account and identity data that the job-list exchange sends to the stored procedure,
' filled from the global defaults. Every constructor stores the order type and then calls
' WarenKorbKlasse_BenutzerSetzen. That method copies the customer and server numbers, credentials
' and location, and derives the two worker numbers from the location.
#Region "using"

Imports Quatero.Basis
Imports Quatero.Basis.Forms.EvrovanMsgBox
Imports Quatero.Basis.ProgLog
Imports Quatero.Adressen.Allgemein
Imports System.Security.Cryptography
Imports Quatero.WebService.TelbeNia

#End Region


Partial Public Class EvrovanWarenKorb

#Region "Properties"


    Public Property Evrovan_ServerNr As Integer

    Public Property Evrovan_KdNr As Integer


    '--- Evrovan.Online Benutzer

    Public Property Benutzer As String

    Public Property Passwort As String

    Public Property MDEVersion As Double

    Public Property FuerMitarbeiterNrFld As Integer

    ''' <summary>
    ''' The default of 1 is overwritten in every constructor path.
    ''' </summary>
    Public Property MitarbeiterNrFld As Integer = 1


    Public Property xmlGUID As String

    Public Property AuftragsTyp As NotebookAbgleich.AuftragsTyp

    ''' <summary>
    ''' Typed as an order type and compared with Wagen to tell a vehicle from a workplace.
    ''' </summary>
    Public Property Standort As NotebookAbgleich.AuftragsTyp

    Public Property EvrovanCloud As Boolean = False
    Public Property PositionenFuerTerminNr As String = ""


#End Region
    Protected Property ProgID As String

#Region "Shared"
    ''' <summary>
    ''' Passed by the parameterless constructor. GetAuftragsListe sends it as 0.
    ''' </summary>
    Public Const MitarbeiterBüro As Integer = -1
#End Region

#Region "Methods"


    '################################################################################
    '## Private Sub BenutzerLesen 
    '################################################################################
    Private Sub BenutzerLesen()

        If App.IsDebug Then
        End If


    End Sub



    '###############################################################################
    '## Private Sub WarenKorbKlasse_BenutzerSetzen 
    '################################################################################

    Private Sub WarenKorbKlasse_BenutzerSetzen(MitarbeiterNr As Integer)

        ProgID = AllgemeineFunktionen.GetProgId()

        Evrovan_KdNr = VorgabenVerwalten.globalVorgaben().ABA_WebService_Evrovan_KdNr
        Evrovan_ServerNr = VorgabenVerwalten.globalVorgaben().ABA_WebService_Evrovan_ServerNr
        Benutzer = VorgabenVerwalten.globalVorgaben().ABA_WebService_Benutzer
        Passwort = VorgabenVerwalten.globalVorgaben().ABA_WebService_Passwort
        Standort = VorgabenVerwalten.globalVorgaben().ABA_AktuellerStandort

        ' Always reset to 0. The list call sends App.Globals.ProgrammVersion rather than this
        ' value.
        MDEVersion = 0


        ' With Standort Wagen, the result is always FuerMitarbeiterNrFld 0 and MitarbeiterNrFld 1,
        ' whatever number was passed in. Otherwise, passing 7 gives FuerMitarbeiterNrFld 7 and
        ' takes MitarbeiterNrFld from the configured device number.
        If Standort = NotebookAbgleich.AuftragsTyp.Wagen Then

            '#1# Der Warenkorb kommt vom Fahrzeug
            FuerMitarbeiterNrFld = 0
            MitarbeiterNrFld = 1
        Else

            '#2# Der Warenkorb kommt vom MDE am Arbeitsplatz
            FuerMitarbeiterNrFld = MitarbeiterNr
            MitarbeiterNrFld = VorgabenVerwalten.globalVorgaben().ABA_GeräteNummer

        End If


    End Sub

    ''' <summary>
    ''' An omitted type becomes the enum's zero value.
    ''' </summary>
    Public Sub New(Optional ByVal Auftragstyp As NotebookAbgleich.AuftragsTyp = Nothing)

        Me.AuftragsTyp = Auftragstyp

        WarenKorbKlasse_BenutzerSetzen(EvrovanWarenKorb.MitarbeiterBüro)

    End Sub

    Public Sub New(MonteurNummer As Integer, EvrovanCloud As Boolean, Optional ByVal AuftragsTyp As NotebookAbgleich.AuftragsTyp = Nothing)
        Me.EvrovanCloud = EvrovanCloud
        Me.AuftragsTyp = AuftragsTyp
        ' In cloud mode the given fitter number is ignored and 999 is used instead.
        If EvrovanCloud Then MonteurNummer = 999

        WarenKorbKlasse_BenutzerSetzen(MonteurNummer)

    End Sub

    Public Sub New(MonteurNummer As Integer, Optional ByVal AuftragsTyp As NotebookAbgleich.AuftragsTyp = Nothing)
        Me.AuftragsTyp = AuftragsTyp

        WarenKorbKlasse_BenutzerSetzen(MonteurNummer)
    End Sub

#End Region


End Class
