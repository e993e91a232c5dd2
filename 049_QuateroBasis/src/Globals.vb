' Serves as the central source of program-wide settings: the program version, a per-user run ID,
' VAT rates, the Klarpris dealer check, flags for the MemoMeister, Craftnote and Memoio
' integrations, the dunning address option and default RTF font attributes. Most properties read
' the stored defaults through the Vorgabe helpers on every access, so changed settings take effect
' immediately. ProgID and the RTF font attributes are instead cached in fields after their first
' read and stay fixed for the life of the instance. The VAT properties share one rule: a deviating
' rate replaces the normal rate only while it is enabled, today lies inside its window and the
' rate is not empty.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank

Public Class Globals
    Implements IGlobals
    Implements IRTFFontInfo

    Private Const m_PROGRAMM_VERSION As Double = 2021.015                 ' Basis hochzählen

    Public ReadOnly Property VersionDatum As Date
        Get
            Return m_VERSION_DATUM
        End Get
    End Property
    Private Const m_VERSION_DATUM As Date = #10/13/2021#

    Public ReadOnly Property ProgrammVersion() As Double
        Get
            Return m_PROGRAMM_VERSION
        End Get
    End Property

    ' Diese Eigenschaft kann dazu verwendet werden, eine Nummer für jede Ausführung des Programms einzutragen. Dies ist z. B. notwendig für
    ' Arbeitsplatzbezogene Vorgaben
    Private m_ProgID As String
    ''' <summary>
    ''' Reads the ID from the registry section chosen by UtilForm.Softwarehaus (0 selects the
    ''' Quatero section, any other value the other section). If none is stored yet, it builds a
    ''' 14-character ID from the current time and date and writes it back, so later runs under the
    ''' same user profile get the same ID.
    ''' </summary>
    Public ReadOnly Property ProgID() As String Implements IGlobals.ProgID
        Get
            If UtilString.IsStringLeer(m_ProgID) Then
                If UtilForm.Softwarehaus = 0 Then
                    m_ProgID = RegistryStr.GetSetting(RegistrySection.HKEY_CURRENT_USER_Software_Quatero, "ProgID")
                Else
                    m_ProgID = RegistryStr.GetSetting(RegistrySection.HKEY_CURRENT_USER_Software_MITAVAN, "ProgID")
                End If
            End If
            If UtilString.IsStringLeer(m_ProgID) Then
                m_ProgID = Format(Now, "hhmmssddMMyyyy")
                If UtilForm.Softwarehaus = 0 Then
                    RegistryStr.SaveSetting(RegistrySection.HKEY_CURRENT_USER_Software_Quatero, "ProgID", m_ProgID)
                Else
                    RegistryStr.SaveSetting(RegistrySection.HKEY_CURRENT_USER_Software_MITAVAN, "ProgID", m_ProgID)
                End If
            End If
            Return m_ProgID
        End Get
    End Property

    ''' <summary>
    ''' Both bounds are inclusive. If neither bound is configured, both default to the same early
    ''' date, so any current date lies outside the window.
    ''' </summary>
    Public Function InMwStAbweichendZeitraum(ByVal D As Date) As Boolean
        Return MwstAbweichend_Ab <= D AndAlso D <= MwstAbweichend_Bis
    End Function

    Public ReadOnly Property MwstAbweichend_Aktiv() As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("MwstAbweichend_Aktiv", False)
        End Get
    End Property

    Public ReadOnly Property MwstAbweichend_Ab() As Date
        Get
            Return VorgabeStr.GetVorgabewert("MwstAbweichend_Ab", New Date(1900, 1, 1))
        End Get
    End Property

    Public ReadOnly Property MwstAbweichend_Bis() As Date
        Get
            Return VorgabeStr.GetVorgabewert("MwstAbweichend_Bis", New Date(1900, 1, 1))
        End Get
    End Property

    Public ReadOnly Property MwstAbweichend_VollSatz() As Double
        Get
            ' Val only accepts a dot as the decimal separator, so the comma is replaced first; for
            ' example "5,5" becomes "5.5" and gives 5.5, while Val("5,5") would stop at the comma
            ' and give 5.
            Return Val(Replace(VorgabeStr.GetVorgabewert("MwstAbweichend_Voll", "16"), ",", "."))
        End Get
    End Property

    Public ReadOnly Property MwstAbweichend_HalbSatz() As Double
        Get
            Return Val(Replace(VorgabeStr.GetVorgabewert("MwstAbweichend_Halb", "5"), ",", "."))
        End Get
    End Property

    ''' <summary>
    ''' Returns the reduced rate as a fraction, for example 7 becomes 0.07. The deviating reduced
    ''' rate is used only if it is enabled, today lies in the deviating window and that rate is not
    ''' empty; otherwise the normal "MwSt_halb" value is used, with 7 as its default.
    ''' </summary>
    Public ReadOnly Property MwstHalbFaktor() As Double
        Get
            ' Beginnend ab dem 01.07.2020 bis 31.12.2020 wird der Mehrwertsteuersatz kurzfristig um 3 Prozentpunkte gesenkt. Grundlage für die Ermittlung der Senkung sind, wie im Umsatzsteuergesetz vorgesehen, tatsächlich die Bruttoentgelte der betreffenden Lieferung oder Leistung.
            ' Jeweils in der 2019er MwSt, ab 2021 ändern. Erst wieder wg. Corona, den ALTEN 7% Hauptsatz setzen.

            If MwstAbweichend_Aktiv AndAlso InMwStAbweichendZeitraum(Today) AndAlso Not UtilDouble.NumLeer(MwstAbweichend_HalbSatz) Then
                Return MwstAbweichend_HalbSatz / 100
            Else
                Return Val(Replace(VorgabeStr.GetVorgabewert("MwSt_halb", "7"), ",", ".")) / 100
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same decision as MwstHalbFaktor, but it returns the percentage itself (for example 7), not
    ''' divided by 100.
    ''' </summary>
    Public ReadOnly Property MwstHalbSatz() As Double
        Get
            If MwstAbweichend_Aktiv And InMwStAbweichendZeitraum(Today) AndAlso Not UtilDouble.NumLeer(MwstAbweichend_HalbSatz) Then
                Return MwstAbweichend_HalbSatz
            Else
                Return Val(Replace(VorgabeStr.GetVorgabewert("MwSt_halb", "7"), ",", "."))
            End If
        End Get
    End Property
    ''' <summary>
    ''' Always the normal reduced rate in percent, ignoring any active deviating period; useful when
    ''' the regular rate is needed even during a deviating window.
    ''' </summary>
    Public ReadOnly Property MwstHalbSatz_Normal() As Double
        Get
            Return Val(Replace(VorgabeStr.GetVorgabewert("MwSt_halb", "7"), ",", "."))
        End Get
    End Property
    ''' <summary>
    ''' Full rate as a fraction, for example 19 becomes 0.19, using the same override rule as the
    ''' reduced rate.
    ''' </summary>
    Public ReadOnly Property MwstVollFaktor() As Double
        Get
            If MwstAbweichend_Aktiv And InMwStAbweichendZeitraum(Today) AndAlso Not UtilDouble.NumLeer(MwstAbweichend_VollSatz) Then
                Return MwstAbweichend_VollSatz / 100
            Else
                Return Val(Replace(VorgabeStr.GetVorgabewert("MwSt_voll", "19"), ",", ".")) / 100
            End If
        End Get
    End Property
    Public ReadOnly Property MwstVollSatz() As Double
        Get
            If MwstAbweichend_Aktiv And InMwStAbweichendZeitraum(Today) AndAlso Not UtilDouble.NumLeer(MwstAbweichend_VollSatz) Then
                Return MwstAbweichend_VollSatz
            Else
                Return Val(Replace(VorgabeStr.GetVorgabewert("MwSt_voll", "19"), ",", ".")) ' Vorsicht! DON"T  /100 !!!  Kein Faktor!
            End If
        End Get
    End Property
    ''' <summary>
    ''' Always the normal full rate in percent, regardless of any deviating period.
    ''' </summary>
    Public ReadOnly Property MwstVollSatz_Normal() As Double
        Get
            Return Val(Replace(VorgabeStr.GetVorgabewert("MwSt_voll", "19"), ",", "."))
        End Get
    End Property

#Region "Klarpris"
    Private Const cKey_FirmenNrKlarpris As String = "FirmenNr_Klarpris"

    ''' <summary>
    ''' The setter writes straight to the stored defaults, so the next read by IsKlarprisHKZ uses
    ''' the new number.
    ''' </summary>
    Public Property FirmenNr_Klarpris() As String
        Get
            Return VorgabeStr.GetVorgabewert(cKey_FirmenNrKlarpris, "900104")
        End Get
        Set(ByVal fNrKlarpris As String)
            VorgabeStr.SaveVorgabewert(cKey_FirmenNrKlarpris, fNrKlarpris)
        End Set
    End Property

    ''' <summary>
    ''' Returns True only for a non-empty code of at most 4 characters that has a row in
    ''' Händler_DatanormOnline with the configured Klarpris company number. Longer or empty codes
    ''' return False without running a query, and single quotes are doubled before they go into the
    ''' SQL text. Any exception is written to the trace output and leads to False.
    ''' </summary>
    Public Function IsKlarprisHKZ(ByVal AHKZ As String) As Boolean
        Dim ds As DataSet
        Try
            If AHKZ <> "" AndAlso AHKZ.Length <= 4 Then
                ds = SqlConnect.OpenDataset("SELECT Firmennummer FROM Händler_DatanormOnline WHERE HKZ='" & Replace(AHKZ, "'", "''") & "' AND Firmennummer='" & Replace(FirmenNr_Klarpris, "'", "''") & "'")
                Return (ds.Tables(0).Rows.Count > 0)
            End If

        Catch ex As Exception
            Trace.WriteLine("IsKlarprisHKZ: " & ex.Message)
        End Try
        Return False
    End Function
#End Region

    Public ReadOnly Property LabelMemoMeister() As String
        Get
            Return "MemoMeister"
        End Get
    End Property

    Public ReadOnly Property LabelCraftnote() As String
        Get
            Return "Craftnote"
        End Get
    End Property

    Public ReadOnly Property MemoMeisterAktiv As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("MemoMeisterAktiv", False)
        End Get
    End Property
    Public ReadOnly Property MemoMeisterLoggedIn As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("MemoMeisterLoggedIn", False)
        End Get
    End Property

    ''' <summary>
    ''' The stored numeric default is converted to Boolean, so any non-zero value means the
    ''' Craftnote settings are global.
    ''' </summary>
    Public ReadOnly Property CraftnoteEinstellungenGlobal As Boolean
        Get
            Return Vorgabe.GetVorgabewert("CraftnoteGlobal", 0)
        End Get
    End Property

    Private Const cCraftnoteAktiv As String = "CraftnoteAktiv"
    ''' <summary>
    ''' With global settings, the stored default decides. Otherwise a per-user registry value takes
    ''' precedence; the "nix" fallback only detects whether such a value exists at all, and if it
    ''' does not, the stored default is used.
    ''' </summary>
    Public ReadOnly Property CraftnoteAktiv As Boolean
        Get
            If CraftnoteEinstellungenGlobal Then
                Return VorgabeBool.GetVorgabewert(cCraftnoteAktiv, False)
            Else
                If RegistryStr.GetSetting(RegistrySection.HKEY_CURRENT_USER_Software_Quatero, cCraftnoteAktiv, "nix") = "nix" Then
                    Return VorgabeBool.GetVorgabewert(cCraftnoteAktiv, False)
                Else
                    Return RegistryBool.GetSetting(RegistrySection.HKEY_CURRENT_USER_Software_Quatero, cCraftnoteAktiv, False)
                End If
            End If
        End Get
    End Property


    ''' <summary>
    ''' True as soon as either product is registered; the registration checks are called with
    ''' Nothing as their argument.
    ''' </summary>
    Public ReadOnly Property DigitaleProjektmappeAktiv() As Boolean
        Get
            Return Registrierung.MemoMeisterRegistriert(Nothing) OrElse Registrierung.CraftnoteRegistriert(Nothing)
        End Get

    End Property

    Public ReadOnly Property MemoioAktiv As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("MemoioAktiv", False)
        End Get
    End Property


    Private Const cDebiMahn_VorgangAnschrift As String = "DebiMahn_VorgangAnschrift"
    ''' <summary>
    ''' Shared, so callers can read it without a Globals instance.
    ''' </summary>
    Public Shared ReadOnly Property Mahnung_PostanschriftAusQuellvorgang As Boolean
        Get
            Return VorgabeBool.GetVorgabewert(cDebiMahn_VorgangAnschrift, False)
        End Get
    End Property


#Region "IRTFFontInfo Member"

    ' RTFtextBox Font-Attribute
    Private m_strDefaultFont As String = ""
    ''' <summary>
    ''' The fields below cache the font defaults; their start values mark each one as not yet
    ''' loaded, so each stored value is read only once per instance.
    ''' </summary>
    Private m_intDefaultFontSize As Integer = -1 ' -1 = nicht initialisiert
    ''' <summary>
    ''' Tri-state in a Byte: 2 forces a load on first access. After the load the stored 0 or 1
    ''' remains, and the getter converts it to Boolean, where any non-zero value becomes True.
    ''' </summary>
    Private m_bytDefaultFontBold As Byte = 2 ' trinary: 0 = false, 1 = true, 2 = nicht initialisiert
    Private m_bytDefaultFontUnderline As Byte = 2 ' trinary: 0 = false, 1 = true, 2 = nicht initialisiert
    Private m_bytDefaultFontItalic As Byte = 2 ' trinary: 0 = false, 1 = true, 2 = nicht initialisiert

    ''' <summary>
    ''' Falls back to "Arial" when nothing is stored. The value is cached, so a later change to the
    ''' stored setting is not picked up by this instance.
    ''' </summary>
    Public ReadOnly Property RTF_Font() As String Implements IRTFFontInfo.RTF_Font
        Get
            If m_strDefaultFont = "" Then
                m_strDefaultFont = VorgabeStr.GetVorgabewert("DefaultFont", "Arial")
            End If
            Return m_strDefaultFont
        End Get
    End Property

    Public ReadOnly Property RTF_FontSize() As Integer Implements IRTFFontInfo.RTF_FontSize
        Get
            If m_intDefaultFontSize = -1 Then
                m_intDefaultFontSize = VorgabeInt.GetVorgabewert("DefaultFontSize", 10)
            End If
            Return m_intDefaultFontSize
        End Get
    End Property

    ''' <summary>
    ''' Like RTF_FontUnderline and RTF_FontItalic below, this loads the stored integer only while
    ''' the field still holds the sentinel 2, then returns the cached value.
    ''' </summary>
    Public ReadOnly Property RTF_FontBold() As Boolean Implements IRTFFontInfo.RTF_FontBold
        Get
            If m_bytDefaultFontBold = 2 Then
                m_bytDefaultFontBold = VorgabeInt.GetVorgabewert("DefaultFontBold", 0)
            End If
            Return m_bytDefaultFontBold
        End Get
    End Property

    Public ReadOnly Property RTF_FontUnderline() As Boolean Implements IRTFFontInfo.RTF_FontUnderline
        Get
            If m_bytDefaultFontUnderline = 2 Then
                m_bytDefaultFontUnderline = VorgabeInt.GetVorgabewert("DefaultFontUnderline", 0)
            End If
            Return m_bytDefaultFontUnderline
        End Get
    End Property

    Public ReadOnly Property RTF_FontItalic() As Boolean Implements IRTFFontInfo.RTF_FontItalic
        Get
            If m_bytDefaultFontItalic = 2 Then
                m_bytDefaultFontItalic = VorgabeInt.GetVorgabewert("DefaultFontItalic", 0)
            End If
            Return m_bytDefaultFontItalic
        End Get
    End Property

#End Region

End Class
