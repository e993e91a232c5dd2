' Holds the print engine's settings for one session. The constructor reads them once from the
' Vorgabe defaults store and the registry into private fields, getters return those cached fields,
' and most setters write the new value back to the same store and update the field. Path
' properties normalise directory strings with GetPfad, create the local directory and its Formular
' subfolder on first use, and translate between real paths and the $Daten$ placeholder. The class
' is also an IDebugOutput logger: InitDebug (called by Init or the LokalerPfad setter) picks and
' resets the log file, and AddDebug filters by level, forwards to an optional DebugZiel such as
' the debug window, and appends timestamped lines. Option Compare Text makes the string =
' comparisons and the VB Replace and InStr calls here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Imports quatero.Basis.Registry
Imports quatero.Basis.Vorgaben
Imports quatero.Basis.IxmeTo
Imports Quatero.Debitoren.Allgemein
Imports System.Runtime.CompilerServices
Imports System.IO
Imports System.Reflection.Assembly
Imports quatero.Projektauftrag.Datenzugriff
Imports quatero.ProjektRegieauftrag.Basis
Imports Quatero.DebugOutput
Public Class clsProgVars
    Implements IDebugOutput

    ''' <summary>
    ''' Empty means LokalerPfad falls back to the application-wide local path.
    ''' </summary>
    Dim m_strLokalerPfad As String = ""
    ''' <summary>
    ''' Empty means DatenPfad falls back to the application-wide data path.
    ''' </summary>
    Dim m_strDatenPfad As String = ""
    Dim m_blnDuplikatsVermerk As Boolean = False
    ''' <summary>
    ''' Set by WerteLaden so the stores are read only once per instance.
    ''' </summary>
    Dim m_blnWerteGeladen As Boolean
    Dim m_blnMailWieAusdruckBehandeln As Boolean
    Dim m_blnPDFWieAusdruckBehandeln As Boolean
    Dim m_blnFaxNrInZwischenablage As Boolean
    Dim m_strFaxAbsendername As String
    Dim m_strFaxAbsenderFirmenbez As String
    Dim m_strFaxAbsenderAbteilung As String
    Dim m_blnBenutzerdefinierteSchachtsteuerungAktiv As Boolean = False
    Dim m_blnDebugOutputInFenster As Boolean = False
    Dim m_strAuftragMaterialText As String
    Dim m_strAuftragLohnText As String
    Dim m_strParagraph13Text As String = ""
    Dim m_strParagraph35aText As String = ""
    Dim m_blnAlteKopfzeilenVerwenden As Boolean
    Dim m_blnAlteFußzeilenVerwenden As Boolean
    Dim m_intAnzeigeZoomFaktor As Integer
    Dim m_blnLLDruckFitToPage As Boolean
    ''' <summary>
    ''' Template with [Art], [AuftragNr] and [StatusText] placeholders, filled in by GetNodeText.
    ''' </summary>
    Dim m_strFormatDENode_ProjektRegie As String
    Public Property Hauswährung As Integer
    '------------------------------------------------------------------------
    Public Property Währungen As clsWährungen
    '------------------------------------------------------------------------
    Property ProgID As String
    '------------------------------------------------------------------------
    Property NeueHierarchiestufen As Boolean


    ''' <summary>
    ''' Needs Währungen, which WerteLaden creates during construction; Hauswährung defaults to 1
    ''' when no Vorgabe is stored.
    ''' </summary>
    Function HauswährungBez() As String
        'Rückgabe: alphanumerische WKZ (EUR, USD ...)
        '------------------------------------------------------------------------'
        Return Währungen.GetWKZString(Hauswährung)

    End Function
    Public Property AnzeigeZoomFaktor() As Integer
        Get
            Return m_intAnzeigeZoomFaktor
        End Get
        Set(ByVal Value As Integer)
            m_intAnzeigeZoomFaktor = Value
            ' WerteLaden reads this key back with a default of 100 percent.
            RegistryInt.SaveSetting(RegistrySection.Druckengine, "AnzeigeDefaultZoomProz", Value)
        End Set
    End Property
    Public Property AlteKopfzeilenVerwenden() As Boolean 'bestimmt, ob die Vorgabe als Kopfzeilen dargestellt werden oder neuerdings als Hauptspalten
        Get
            Return m_blnAlteKopfzeilenVerwenden
        End Get
        Set(ByVal Value As Boolean)
            ' Stored as "1" or "0"; WerteLaden reads it with a default of "1", so an installation
            ' that never saved it uses the old header rows.
            Vorgabe.SaveVorgabewert("DRKE_AlteKopfzeilenVerwenden", IIf(Value, "1", "0"))
            m_blnAlteKopfzeilenVerwenden = Value
        End Set
    End Property
    Public Property AlteFußzeilenVerwenden() As Boolean 'bestimmt, ob die Vorgabe als Fußzeilen dargestellt werden oder neuerdings als Fußnotentexte
        Get
            Return m_blnAlteFußzeilenVerwenden
        End Get
        Set(ByVal Value As Boolean)
            Vorgabe.SaveVorgabewert("DRKE_AlteFußzeilenVerwenden", IIf(Value, "1", "0"))
            m_blnAlteFußzeilenVerwenden = Value
        End Set
    End Property
    'Liefert den Email Programmaufruf für Emailausversand
    Function StartEmailClient() As Quatero.Basis.EvrovanSendMail
        Return New Quatero.Basis.EvrovanSendMail
    End Function
    Public Property MailWieAusdruckBehandeln() As Boolean
        Get
            Return m_blnMailWieAusdruckBehandeln
        End Get
        Set(ByVal Value As Boolean)
            ' WerteLaden reads this with a default of "0", so mail counts as a printout only after
            ' it has been switched on once.
            Vorgabe.SaveVorgabewert("DRKE_MailAlsAusdruck", IIf(Value, "1", "0"))
            m_blnMailWieAusdruckBehandeln = Value
        End Set
    End Property
    Public Property PDFWieAusdruckBehandeln() As Boolean
        Get
            Return m_blnPDFWieAusdruckBehandeln
        End Get
        Set(ByVal Value As Boolean)
            Vorgabe.SaveVorgabewert("DRKE_PDFAlsAusdruck", IIf(Value, "1", "0"))
            m_blnPDFWieAusdruckBehandeln = Value
        End Set
    End Property
    ' Soll in den Texten mit Falzstrichen formatiert werden ?
    Private Property m_blnFalzstriche As Boolean
    Private Property m_blnEinheitInExtraFeld As Boolean
    Private Property m_blnBenutzerdefinierteVariablen As Boolean
    ''' <summary>
    ''' Tri-state cache: 0 and 1 hold the stored answer once it has been read.
    ''' </summary>
    Dim bytSachbearbeiterProStatus As Byte = 2 'Uninitialisiert
    ''' <summary>
    ''' Makes the LokalerPfad getter check and create its directories only once per path value; the
    ''' setter clears it.
    ''' </summary>
    Dim m_blnLokalesVerzGeprüft As Boolean = False
    '----------------------------------------------------------------------'
    '    Gibt zurück, ob Sachbearbeiter je Status konfiguriert werden soll '
    '----------------------------------------------------------------------'
    Public Property SachbearbeiterProStatus() As Boolean
        Get
            ' --- Wenn noch nicht geprüft, Wert ermitteln
            If bytSachbearbeiterProStatus = 2 Then
                ' --- Vorgabe holen
                If Val(Vorgabe.GetVorgabewert("AUFTR_SachbearbeiterProStatus", "0")) <> 0 Then
                    bytSachbearbeiterProStatus = 1
                    ' --- Sonst
                Else
                    bytSachbearbeiterProStatus = 0
                End If
            End If

            ' --- Wert liefern
            Return CBool(bytSachbearbeiterProStatus)
        End Get
        Set(ByVal Value As Boolean)
            Vorgabe.SaveVorgabewert("AUFTR_SachbearbeiterProStatus", IIf(Value, "1", "0"))
            ' CByte(True) is nonzero, so later reads return True from the cache without querying
            ' the store again.
            bytSachbearbeiterProStatus = CByte(Value)
        End Set
    End Property
    ''' <summary>
    ''' The setter changes only the in-memory value; a new instance reads the stored text again,
    ''' defaulting to "Material:".
    ''' </summary>
    Public Property AuftragMaterialText() As String
        Get
            Return m_strAuftragMaterialText
        End Get
        Set(ByVal Value As String)
            m_strAuftragMaterialText = Value
        End Set
    End Property
    Public Property AuftragLohnText() As String
        Get
            Return m_strAuftragLohnText
        End Get
        Set(ByVal Value As String)
            m_strAuftragLohnText = Value
        End Set
    End Property
    ''' <summary>
    ''' Placeholders missing from the template are simply not inserted, and any other bracketed text
    ''' stays literal in the result.
    ''' </summary>
    Public Function GetNodeText(P As clsBaseProjektRegieDatenProvider) As String
        Dim strNode = m_strFormatDENode_ProjektRegie
        ' String.Replace is ordinal and case-sensitive here, unlike the VB Replace used elsewhere.
        ' With the default format "[Art] [AuftragNr] - [StatusText]" and order 1234 the result is
        ' "R 1234 - " plus the status text. It becomes "P ..." when Herkunft is 1 (a project order).
        strNode = strNode.Replace("[Art]", IIf(P.Herkunft = 1, "P", "R"))
        strNode = strNode.Replace("[AuftragNr]", P.AuftragNr)
        strNode = strNode.Replace("[StatusText]", EvrovanProjektauftrag.AB_GetStringFromStatus(P.AuftragStatus))
        Return strNode
    End Function
    '----------------------------------------------------------------------'
    '                    Werte aus der Datenbank lesen                     '
    '----------------------------------------------------------------------'
    Private Sub WerteLaden()
        If Not m_blnWerteGeladen Then
            m_blnAlteKopfzeilenVerwenden = Val(Vorgabe.GetVorgabewert("DRKE_AlteKopfzeilenVerwenden", "1")) <> 0
            m_blnAlteFußzeilenVerwenden = Val(Vorgabe.GetVorgabewert("DRKE_AlteFußzeilenVerwenden", "1")) <> 0
            m_blnMailWieAusdruckBehandeln = Val(Vorgabe.GetVorgabewert("DRKE_MailAlsAusdruck", "0")) <> 0
            m_blnPDFWieAusdruckBehandeln = Val(Vorgabe.GetVorgabewert("DRKE_PDFAlsAusdruck", "0")) <> 0
            m_blnDuplikatsVermerk = Val(Vorgabe.GetVorgabewert("Duplikatsvermerk", "0")) <> 0
            m_blnEinheitInExtraFeld = Val(Vorgabe.GetVorgabewert("AUFTR_EinheitInExtraFeld", "0")) <> 0
            m_blnFaxNrInZwischenablage = RegistryBool.GetSetting(RegistrySection.Druckengine, "DRKE_FaxInClipboard", False)
            m_strFaxAbsendername = VorgabeStr.GetVorgabewert("DRKE_Fax_Sendername", "")
            m_strFaxAbsenderFirmenbez = VorgabeStr.GetVorgabewert("DRKE_Fax_Sendercompany", "")
            m_strFaxAbsenderAbteilung = VorgabeStr.GetVorgabewert("DRKE_Fax_Senderdept", "")
            m_blnBenutzerdefinierteSchachtsteuerungAktiv = RegistryBool.GetSetting(RegistrySection.Druckengine, "DRKE_UserSchachtSteuerung", False)
            m_strAuftragMaterialText = VorgabeStr.GetVorgabewert("AUFTR_Sonstige_Material_Text", "Material:")
            m_strAuftragLohnText = VorgabeStr.GetVorgabewert("AUFTR_Sonstige_Lohn_Text", "Lohn:")
            m_strFormatDENode_ProjektRegie = VorgabeStr.GetVorgabewert("DRKE_NodeFormat", "[Art] [AuftragNr] - [StatusText]")
            m_strParagraph13Text = VorgabeStr.GetVorgabewert("§13Text", "Steuerschuldnerschaft des Leistungsempfängers nach § 13b UStG.")
            m_strParagraph35aText = VorgabeStr.GetVorgabewert("§35aText", " ") 'wird im NER-Ausdruck gebraucht

            ' Under Option Strict Off the stored string is converted to a number for the
            ' comparison: "1" gives True and "0" gives False.
            m_blnLLDruckFitToPage = RegistryStr.GetSetting(RegistrySection.Druckengine, "DRKE_LLDruckFitToPage", CStr(1)) <> 0

            m_blnFalzstriche = Val(Vorgabe.GetVorgabewert("Falzstriche", "1")) <> 0
            m_blnWerteGeladen = True
            m_intAnzeigeZoomFaktor = CInt(RegistryInt.GetSetting(RegistrySection.Druckengine, "AnzeigeDefaultZoomProz", 100))

            ' Hauswährung and Währungen must both be set here, because HauswährungBez uses them
            ' and nothing else in the class fills them.
            Hauswährung = CInt(VorgabeInt.GetVorgabewert("Hauswaehrung", 1))
            ' The currency list gets its own connection from SqlConnect.GetSqlConNeu.
            Währungen = New clsWährungen(Quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu)
            m_blnDebugOutputInFenster = RegistryBool.GetSetting(RegistrySection.Druckengine, "DRKE_DebugInFenster", False)
            If m_blnDebugOutputInFenster Then
                ' Assigning the property rather than the field opens the debug window and makes it
                ' the DebugZiel; it also writes the same value back to the registry.
                DebugOutputInFenster = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Strips one trailing backslash, e.g. "C:\Q\" becomes "C:\Q". Unlike the LokalerPfad setter,
    ''' it skips GetPfad, directory creation and InitDebug, and it does not reset the
    ''' directory-check flag.
    ''' </summary>
    Public Sub SetLokalerPfad(ByVal strWert As String)
        If Right(strWert, 1) = "\" Then
            m_strLokalerPfad = Left(strWert, Len(strWert) - 1)
        Else
            m_strLokalerPfad = strWert
        End If
    End Sub
    Public ReadOnly Property FormularPfad() As String
        Get
            ' Concatenates directly, so it relies on DatenPfad ending in a separator; with "D:\Q\"
            ' the result is "D:\Q\FORMULAR\".
            Return DatenPfad & "FORMULAR\"
        End Get
    End Property
    Public Property DatenPfad() As String
        Get
            If m_strDatenPfad = "" Then
                Return Quatero.Basis.App.ProgPfad.DatenPfad
            Else
                Return m_strDatenPfad
            End If
        End Get
        Set(ByVal Value As String)
            ' GetPfad guarantees the trailing separator that FormularPfad and the $Daten$
            ' conversions expect.
            m_strDatenPfad = GetPfad(Value)
        End Set
    End Property

    Public Property LokalerPfad() As String
        Get
            Dim strLokalerPfad As String
            If m_strLokalerPfad = "" Then
                strLokalerPfad = GetPfad(Quatero.Basis.App.ProgPfad.LokalerPfad)
            Else
                strLokalerPfad = m_strLokalerPfad
            End If

            ' If MkDir throws before the flag is set, the outer Catch swallows the error and the
            ' check is repeated on the next read. The inner Catch around the Formular folder still
            ' lets the flag be set.
            Try
                If Not m_blnLokalesVerzGeprüft Then
                    If Not System.IO.Directory.Exists(strLokalerPfad) Then
                        MkDir(strLokalerPfad)
                    End If
                    If Not System.IO.Directory.Exists(strLokalerPfad & "Formular\") Then
                        Try
                            MkDir(m_strLokalerPfad & "Formular")
                        Catch errMake As Exception
                            'makedir ist schon wieder entfernt worden
                        End Try
                    End If
                    m_blnLokalesVerzGeprüft = True
                End If
            Catch e As Exception
                'nichts tun
            End Try
            Return strLokalerPfad
        End Get
        Set(ByVal Value As String)
            ' Cleared so the getter checks the directories again for the new path.
            m_blnLokalesVerzGeprüft = False
            m_strLokalerPfad = GetPfad(Value)
            If Not System.IO.Directory.Exists(m_strLokalerPfad & "Formular\") Then
                Try
                    MkDir(m_strLokalerPfad & "Formular")
                Catch e As Exception
                    MsgBox(e.Message)
                End Try
            End If
            ' InitDebug builds its file name from LokalerPfad, so it must run after the new path
            ' is stored; it restarts the log as Debug.txt in the new directory and deletes any
            ' existing one there.
            InitDebug("Debug.txt")
        End Set
    End Property
    ''' <summary>
    ''' Examples: "C:\Daten" gives "C:\Daten\", "/srv/daten" gives "/srv/daten/", and "C:\Daten\" is
    ''' returned unchanged. An empty string contains no slash and becomes "\".
    ''' </summary>
    Private Shared Function GetPfad(ByVal S As String) As String
        'Backslash anhängen, wenn nicht eh schon vorhanden
        'Slash anhängen, falls im Namen bereits ein Slash vorhanden ist ( Unix -Pfad )
        If Right(S, 1) = "\" Or Right(S, 1) = "/" Then
            Return S
        Else
            If InStr(S, "/") > 0 Then
                Return S & "/"
            Else
                Return S & "\"
            End If
        End If
    End Function
    Public Function GetDateinameAllgemein(ByVal strDateiName As String) As String
        ' Expands the placeholder. With DatenPfad "D:\Q\", "$Daten$FORMULAR\a.lst" becomes
        ' "D:\Q\FORMULAR\a.lst". VB Replace follows Option Compare Text here, so "$daten$" matches
        ' too.
        Return Replace(strDateiName, "$Daten$", DatenPfad)
    End Function
    Public Function MakeDateinameAllgemein(ByVal strDateiName As String) As String
        ' Reverse of GetDateinameAllgemein: "D:\Q\FORMULAR\a.lst" becomes "$Daten$FORMULAR\a.lst",
        ' matching the data path regardless of case.
        Return Replace(strDateiName, DatenPfad, "$Daten$")
    End Function
    Public Function MakePathnameAllgemein(ByVal strDateiName As String) As String
        ' Drops the last character of DatenPfad, its separator, so a bare directory path also
        ' converts: with DatenPfad "D:\Q\", "D:\Q" becomes "$Daten$".
        Return Replace(strDateiName, Left(DatenPfad, Len(DatenPfad) - 1), "$Daten$")
    End Function

    Dim objF As frmDebugOutput
    ''' <summary>
    ''' Persists the choice in the registry. Switching on shows a debug window and routes log output
    ''' to it; switching off closes the window.
    ''' </summary>
    Public Property DebugOutputInFenster() As Boolean
        Get
            Return m_blnDebugOutputInFenster
        End Get
        Set(ByVal Value As Boolean)
            m_blnDebugOutputInFenster = Value
            RegistryBool.SaveSetting(RegistrySection.Druckengine, "DRKE_DebugInFenster", Value)
            If Value Then
                ' Showing a form that can no longer be shown throws; the reference is then dropped
                ' so a fresh window is created below.
                If Not objF Is Nothing Then
                    Try
                        objF.Show()
                    Catch e As Exception
                        objF = Nothing
                    End Try
                End If
                If objF Is Nothing Then
                    objF = New frmDebugOutput
                    objF.Show()
                End If
                ' From here AddDebug forwards every message that passes the level filter to this
                ' window.
                DebugZiel = objF
            Else
                If Not objF Is Nothing Then
                    Try
                        objF.Close()
                        objF = Nothing
                    Catch e As Exception

                    End Try
                End If
            End If
        End Set
    End Property
    Public Property BenutzerabhängigeSchachtsteuerung() As Boolean
        Get
            Return m_blnBenutzerdefinierteSchachtsteuerungAktiv
        End Get
        Set(ByVal Value As Boolean)
            m_blnBenutzerdefinierteSchachtsteuerungAktiv = Value
            ' Written twice: once to the Druckengine registry section, and once to the VB
            ' SaveSetting store under "quatero".
            RegistryInt.SaveSetting(RegistrySection.Druckengine, "DRKE_UserSchachtSteuerung", IIf(Value, 1, 0))
            SaveSetting("quatero", "Druckengine", "DRKE_UserSchachtSteuerung", IIf(Value, "1", "0"))
        End Set
    End Property
    Public Property BenutzerdefinierteVariablen() As Boolean
        Get
            Return m_blnBenutzerdefinierteVariablen
        End Get
        Set(ByVal value As Boolean)
            Vorgabe.SaveVorgabewert("DRKE_UserDefVars", IIf(value, "1", "0"))
            m_blnBenutzerdefinierteVariablen = value
        End Set
    End Property
    Public Property LLDruckFitToPage() As Boolean
        Get
            Return m_blnLLDruckFitToPage
        End Get
        Set(ByVal Value As Boolean)
            ' Stored as the string "1" or "0", which is the form WerteLaden reads back through
            ' RegistryStr.
            RegistryStr.SaveSetting(RegistrySection.Druckengine, "DRKE_LLDruckFitToPage", CStr(IIf(Value, 1, 0)))
            m_blnLLDruckFitToPage = Value
        End Set
    End Property
    Public Property FaxnummerInZwischenablageÜbertragen() As Boolean
        Get
            Return m_blnFaxNrInZwischenablage
        End Get
        Set(ByVal Value As Boolean)
            m_blnFaxNrInZwischenablage = Value
            RegistryInt.SaveSetting(RegistrySection.Druckengine, "DRKE_FaxInClipboard", IIf(Value, 1, 0))
        End Set
    End Property
    Public Property FaxAbsendername() As String
        Get
            Return m_strFaxAbsendername
        End Get
        Set(ByVal Value As String)
            m_strFaxAbsendername = Value
            VorgabeStr.SaveVorgabewert("DRKE_Fax_Sendername", Value)
        End Set
    End Property
    Public Property FaxAbsenderFirmenbezeichnung() As String
        Get
            Return m_strFaxAbsenderFirmenbez
        End Get
        Set(ByVal Value As String)
            m_strFaxAbsenderFirmenbez = Value
            VorgabeStr.SaveVorgabewert("DRKE_Fax_Sendercompany", Value)
        End Set
    End Property
    Public Property FaxAbsenderAbteilung() As String
        Get
            Return m_strFaxAbsenderAbteilung
        End Get
        Set(ByVal Value As String)
            m_strFaxAbsenderAbteilung = Value
            VorgabeStr.SaveVorgabewert("DRKE_Fax_Senderdept", Value)
        End Set
    End Property
    Public Property MengeneinheitInExtraFeld() As Boolean
        Get
            Return m_blnEinheitInExtraFeld
        End Get
        Set(ByVal Value As Boolean)
            Vorgabe.SaveVorgabewert("AUFTR_EinheitInExtraFeld", IIf(Value, "1", "0"))
            m_blnEinheitInExtraFeld = Value
        End Set
    End Property
    Public Property DuplikatsVermerk() As Boolean
        Get
            Return m_blnDuplikatsVermerk
        End Get
        Set(ByVal Value As Boolean)
            Vorgabe.SaveVorgabewert("Duplikatsvermerk", IIf(Value, "1", "0"))
            m_blnDuplikatsVermerk = Value
        End Set
    End Property
    Public Property Falzstriche() As Boolean
        Get
            Return m_blnFalzstriche
        End Get
        Set(ByVal Value As Boolean)
            Vorgabe.SaveVorgabewert("Falzstriche", IIf(Value, "1", "0"))
            m_blnFalzstriche = Value
        End Set
    End Property

    ''' <summary>
    ''' Serverweite Einstellung
    ''' </summary>
    Public ReadOnly Property AufrufZUGFeRD As String
        Get
            ' Passed straight through to the shared ProgPfad object and not cached, so other users
            ' of ProgPfad see the same value.
            Return Quatero.Basis.App.ProgPfad.ZUGFeRDAufruf
        End Get
    End Property

    Public Property AufrufZUGFeRD_Einstellung As String
        Get
            Return Quatero.Basis.App.ProgPfad.ZUGFeRDAufrufGlobal
        End Get
        Set(value As String)
            ' Writes into the shared ProgPfad object; nothing is saved to the Vorgabe store or
            ' registry in this class.
            Quatero.Basis.App.ProgPfad.ZUGFeRDAufrufGlobal = value
        End Set
    End Property
#Region "LOG-Historie"

#Region "Privat"
    ''' <summary>
    ''' Stays empty until InitDebug runs, and AddDebug writes no file while it is empty.
    ''' </summary>
    Dim m_strFileName As String = ""
    ''' <summary>
    ''' Starts at 0, so before InitDebug only messages whose level is 0 or lower pass AddDebug's
    ''' filter.
    ''' </summary>
    Private m_intAusgabeLevel As Integer = 0
    Private m_blnKeinSchreibrecht As Boolean
    ''' <summary>
    ''' Optional second receiver for every log message; DebugOutputInFenster points it at the debug
    ''' window.
    ''' </summary>
    Private m_objDebugZiel As IDebugOutput

#End Region

#Region "Öffentlich"


    '--- Konstruktor
    Sub New()
        ' --- Logische Interns setzen
        WerteLaden()
    End Sub
    Public Property DebugZiel() As IDebugOutput
        Get
            DebugZiel = m_objDebugZiel
        End Get
        Set(ByVal Value As IDebugOutput)
            m_objDebugZiel = Value
        End Set
    End Property

    Public Sub SetDebugLevel(intLevel As Integer)
        m_intAusgabeLevel = intLevel
        ' Persisted with VB SaveSetting; InitDebug reads it back (default "1") and overwrites the
        ' in-memory level with it.
        SaveSetting("quatero", "Druckengine", "DebugLevel", intLevel)
    End Sub
    Public Function GetDebugLevel() As Integer
        Return m_intAusgabeLevel
    End Function

#End Region '--- Öffentlich

#End Region '--- LOG-Historie

    ''' <summary>
    ''' FileName is an Object compared with "" under Option Strict Off; an empty name gives a .DBG
    ''' file derived from the executable path, and any other name is placed in LokalerPfad.
    ''' </summary>
    Public Sub InitDebug(Optional ByVal FileName As Object = "")

        If FileName = "" Then
            m_strFileName = LokalerPfad & GetFileName(Application.ExecutablePath) & ".DBG"
        Else
            m_strFileName = LokalerPfad & FileName
        End If
        ' --- Bei neuem Start, Datei löschen
        On Error Resume Next
        ' Deletes the previous session's log, and On Error Resume Next makes a missing file
        ' harmless.
        Kill(m_strFileName)
        On Error GoTo 0

        ' Any level set earlier in this session is replaced by the stored one, so SetDebugLevel
        ' must persist its value for it to survive this call.
        m_intAusgabeLevel = Val(GetSetting("quatero", "Druckengine", "DebugLevel", "1"))
        ' --- Neuer Start, erster Eintrag
        On Error Resume Next
        Dim fi As Integer
        fi = FreeFile()
        ' OpenMode.Output truncates, so the start line is always the first line of the fresh log;
        ' write errors are suppressed.
        FileOpen(fi, m_strFileName, OpenMode.Output)
        Print(fi, "Startzeit: " & Now & "  Programmversion: " & Application.ProductVersion)
        FileClose(fi)
        On Error GoTo 0

    End Sub

    Public Sub PrintDebug(strInfo As String, ex As Exception)
        ' Logged as ErrorMsg through AddDebug, so it is still subject to the level check. A
        ' Nothing exception throws here before anything is logged.
        AddDebug(TypDebugMeldungsArt.ErrorMsg, "FEHLER:" & strInfo & vbCrLf & ex.Message & vbCrLf & "Stacktrace: " & ex.StackTrace)
    End Sub

    '--- Fügt einen Text einer Textdatei hinzu
    Public Sub AddDebug(Level As TypDebugMeldungsArt, strInfo As String) Implements IDebugOutput.AddDebug
        Dim FileNummer As Integer

        ' Messages above the configured level are dropped entirely, so neither the debug target
        ' nor the file receives them.
        If Level > m_intAusgabeLevel Then Exit Sub

        ' Errors from the forwarding target are swallowed so logging never interrupts the caller,
        ' and the file is still written afterwards.
        Try
            If Not IsNothing(m_objDebugZiel) Then
                m_objDebugZiel.AddDebug(Level, strInfo)
            End If
        Catch e As Exception

        End Try
        Try
            ' With level 0, only a message that passed the check above and is an ErrorMsg is
            ' written. With level 1, a level-1 message is written and a level-2 message was
            ' already dropped.
            If m_intAusgabeLevel > 0 OrElse Level = TypDebugMeldungsArt.ErrorMsg Then
                If Not m_blnKeinSchreibrecht Then
                    If m_strFileName <> "" Then
                        If Level <= m_intAusgabeLevel Then
                            ' The file is opened and closed for each line, so every entry is on
                            ' disk as soon as AddDebug returns.
                            FileNummer = FreeFile()
                            FileOpen(FileNummer, m_strFileName, OpenMode.Append)
                            PrintLine(FileNummer, Now.ToString("dd.MM.yyyy HH:mm:ss:fff") & " " & strInfo)
                            FileClose(FileNummer)
                        End If
                    End If
                End If

            End If
        Catch e As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The IDebugOutput entry point starts the default .DBG log, unlike the LokalerPfad setter,
    ''' which uses Debug.txt.
    ''' </summary>
    Public Sub Init() Implements IDebugOutput.Init
        InitDebug()
    End Sub

End Class
