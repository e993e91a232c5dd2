' Represents one row of the Adressen table, identified by the pair Gruppe and Nummer. The row is
' loaded with Nachlesen, created as a minimal record by AnlegenLeerSatz (which may first draw a
' free number through SetNeueNummer), and updated by Speichern. Speichern only issues an UPDATE,
' so a new address must be inserted before it is saved. Around this core sit search dialogs,
' stepping to the neighbouring address, turnover statistics, Google Maps links and geocoding,
' invoice document lookups and e-mail. Geocoded coordinates are kept as scaled integers together
' with a checksum of the address text, so they can be reused until the address changes.
Imports System.Net
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports System.Web

''' <summary>
''' Most queries in this class filter on both m_Gruppe and m_Nummer, so both must be set (normally
''' through the constructor) before Nachlesen, Exists, Speichern or the statistics run. A few
''' lookups use only Nummer.
''' </summary>
Public Class Adresse
  Inherits AdrConnect

  ''' <summary>
  ''' Scale between decimal degrees and the Integer coordinate properties.
  ''' LängengradBreitengradErmitteln multiplies by it and GeocodeResult divides by it, so 48.137154
  ''' degrees is stored as 48137154. A value of 180 degrees becomes 180000000, which still fits in
  ''' an Integer.
  ''' </summary>
  Private Const UmrechnungsFaktorGoogleZuTomTom = 1000000

#Region "Class"

  ''' <summary>
  ''' Most of these auto-properties are filled by Nachlesen. Among them, only Name3, IBAN, BIC,
  ''' Mahnen, Breitengrad, Langengrad, BreitengradLangengradCheckSumme, UStIdNr and Steuernummer are
  ''' written back by Speichern. Changes to the others are not persisted by this class.
  ''' </summary>
  Public Property Rabatt As Double
  Public Property MwSt As Integer

  ''' <summary>
  ''' True when the MwSt column was not NULL at the last Nachlesen. It lets callers tell an unset
  ''' value apart from the 0 that MwSt then holds.
  ''' </summary>
  Public Property MwSt_IsDefiniert As Boolean

  ''' <summary>
  ''' The raw MwSt column value, which may be DBNull.Value, for callers that need to pass NULL on
  ''' unchanged.
  ''' </summary>
  Public Property MwSt_MitLeerNULL As Object

  Public Property MwStSatz As Double

  Public Property Mahnen As Boolean

  Public Property Regie_Zahlungsfrist As Integer

  Public Property Regie_Zahlungsfrist_IsDefiniert As Boolean


  Public Property Regie_Skontofrist As Integer

  Public Property Regie_Skontofrist_IsDefiniert As Boolean

  Public Property Regie_Skonto As Double

  Public Property Regie_Skonto_IsDefiniert As Boolean

  Public Property InterneBemerkung As String

  Public Property ExterneBemerkung As String

  Public Property Name3 As String

  Public Property Website As String

  Public Property Markiert As Boolean

  Public Property IBAN As String

  Public Property BIC As String

  Public Property Anlagedatum As Date

  ''' <summary>
  ''' Shown to users with the Verwaltung role by GetMeldungString. Outside support mode it is shown
  ''' to everyone.
  ''' </summary>
  Public Property Meldung As String

  ''' <summary>
  ''' Shown to users with the Support role. GetMeldungString treats an empty value as a sign that
  ''' the record still needs loading and calls Nachlesen.
  ''' </summary>
  Public Property Meldung2 As String

  Public Property VertretenDurch As String

  Public Property Rechnungskopien As Integer

  Public Property PreisGruppe As String

  Public Property SchlussTextNummer As String

  Public Property ZahlTextNummer As String

  Public Property UStIdNr As String

  Public Property Mandatsnummer As String

  Public Property MandatsDatum As Date

  Public Property Lastschriftsequenz As String

  Public Property ZahlzielZuMonatsende As Boolean

  Public Property SkontozielZuMonatsende As Boolean

  Public Property Regie_ZahlzielZuMonatsende As Boolean

  Public Property Regie_SkontozielZuMonatsende As Boolean

  ''' <summary>
  ''' Latitude in degrees times UmrechnungsFaktorGoogleZuTomTom. A value of 0 counts as missing in
  ''' HatGültigeGeokoordinaten, and Speichern writes NULL for it.
  ''' </summary>
  Public Property Breitengrad As Integer

  Public Property Langengrad As Integer

  ''' <summary>
  ''' Character-code sum of the address text at the time it was geocoded. When it differs from the
  ''' current sum, the stored coordinates are treated as stale.
  ''' </summary>
  Public Property BreitengradLangengradCheckSumme As Integer

  Public Property Steuernummer As String

  Public Property Terminart As Integer

  Public Property ArbeitszeitArt As AdrArbeitszeitArt

  ''' <summary>
  ''' These three flags and the Regie_ variants record whether the column was NULL. The numeric
  ''' values themselves read 0 in that case.
  ''' </summary>
  Public Property Zahlungsfrist_IsDefiniert As Boolean

  Public Property Skontofrist_IsDefiniert As Boolean

  Public Property Skonto_IsDefiniert As Boolean

  Public Property UnsereAdressNr As String

  Public Property ElektronRechArt As AdrElektronRechArt

  Public Property ElektronRechLeitwegID As String

#End Region


#Region "New"

  ''' <summary>
  ''' Leaves Nummer at 0, so Exists returns False and navigation methods can fill the key
  ''' afterwards.
  ''' </summary>
  Public Sub New()

  End Sub

  ''' <summary>
  ''' Sets only the key and does not touch the database. Nachlesen must be called to load the
  ''' fields.
  ''' </summary>
  Public Sub New(Nummer As Integer, Gruppe As AdrGruppe)
    m_Nummer = Nummer
    m_Gruppe = Gruppe
  End Sub

#End Region

#Region "Neu Schema"

  ''' <summary>
  ''' Falls back to "D" both when the setting is missing and when it is stored empty.
  ''' AnlegenLeerSatz reads the same setting without the empty check.
  ''' </summary>
  Public Function GetDefaultLand() As String
    Dim Land As String = VorgabeStr.GetVorgabewert("KundeDefaultLand", "D")
    If UtilString.IsStringLeer(Land) Then Return "D"
    Return Land
  End Function

  Public Function GetDefaultPLZ() As String
    Return VorgabeStr.GetVorgabewert("KundeDefaultPLZ")
  End Function

  Public Function GetDefaultOrt() As String
    Return VorgabeStr.GetVorgabewert("KundeDefaultOrt")
  End Function

  ''' <summary>
  ''' Reads the clerk from the registry section. AnlegenLeerSatz may instead use the logged-in user,
  ''' depending on Adr_ProgBenutzerAlsSachbearb.
  ''' </summary>
  Public Function GetDefaultBearbeiter() As String
    Return RegistryStr.GetSetting(RegistrySection.WERTE_ALLGEMEIN, "Bearbeiter")
  End Function

  ''' <summary>
  ''' Looks up the Gruppe column of the AdrGruppe row whose Nummer equals this address's
  ''' UnterGruppe, and returns that label.
  ''' </summary>
  Public Function GetUnterGruppeBezeichnung() As String
    Return SqlConnector.DLookUp("Gruppe", "AdrGruppe", "Nummer=" & UnterGruppe)
  End Function

  ''' <summary>
  ''' The overloads fill in an empty search word and -1 as UnterGruppe, then delegate to the
  ''' three-argument Suchen.
  ''' </summary>
  Public Shared Function Suchen(Gruppe As AdrGruppe) As Adresse
    Return Suchen(Gruppe, "")
  End Function

  Public Shared Function Suchen(Gruppe As AdrGruppe, SuchWort As String) As Adresse
    Return Suchen(Gruppe, SuchWort, -1)
  End Function

  ''' <summary>
  ''' With a non-empty search word, a query runs first. Exactly one hit loads that address, shows
  ''' its message and returns it without opening a dialog. Zero or several hits, or an empty word,
  ''' open the AdrSuche dialog with the same criteria. The result can be Nothing when the user
  ''' selects no address.
  ''' </summary>
  Public Shared Function Suchen(Gruppe As AdrGruppe, SuchWort As String, UnterGruppe As Integer) As Adresse
    If Not UtilString.IsStringLeer(SuchWort) Then
      Dim dtResult As DataTable = AdrConnect.DatenSuche(SuchWort, UnterGruppe, Gruppe, False)
      'Prüfen Ob, nur ein Resultat kam
      If dtResult.Rows.Count = 1 Then
        'Yes: Die entsprechende adresse laden und anzeigen
        Dim nAdresse As Adresse = New Adresse(dtResult.Rows(0).Item("Nummer"), dtResult.Rows(0).Item("Gruppe"))
        ' Nachlesen must come first because MeldungAusgeben reads Meldung and Meldung2 from the
        ' loaded row.
        nAdresse.Nachlesen()
        nAdresse.MeldungAusgeben()
        Return nAdresse
      End If
    End If

    ' The dialog is single-selection here (third argument False). SuchenMehrfachAuswahl passes
    ' True.
    Dim nFormSuche As New AdrSuche(Gruppe, SuchWort, False, UnterGruppe)
    nFormSuche.ShowDialog()

    ' The dialog may close without a selection, so the message is only shown for a real result.
    If Not nFormSuche.AuswahlAdresse Is Nothing Then
      nFormSuche.AuswahlAdresse.MeldungAusgeben()
    End If

    Return nFormSuche.AuswahlAdresse
  End Function

  Public Shared Function SuchenMehrfachAuswahl(Gruppe As AdrGruppe) As AdresseCollection
    Return SuchenMehrfachAuswahl(Gruppe, True)
  End Function

  Public Shared Function SuchenMehrfachAuswahl(Gruppe As AdrGruppe, AnlegenErlauben As Boolean) As AdresseCollection
    Return SuchenMehrfachAuswahl(Gruppe, "", AnlegenErlauben)
  End Function

  ''' <summary>
  ''' Opens the search dialog in multi-selection mode. All non-empty messages of the chosen
  ''' addresses are collected into one information box instead of one box per address. Each block is
  ''' headed "Nummer Name1, Ort:", and blocks are separated by an underscore line.
  ''' </summary>
  Public Shared Function SuchenMehrfachAuswahl(Gruppe As AdrGruppe, SuchWort As String, AnlegenErlauben As Boolean) As AdresseCollection
    Dim FormSuche As AdrSuche = New AdrSuche(Gruppe, SuchWort, True)
    FormSuche.AnlegenErlauben = AnlegenErlauben
    FormSuche.ShowDialog()

    If Not FormSuche.AuswahlAdressen Is Nothing Then
      Dim MeldungText As String = ""
      Dim First As Boolean = True
      For Each OneAdresse As Adresse In FormSuche.AuswahlAdressen
        If Not OneAdresse Is Nothing Then
          ' GetMeldungString may call Nachlesen on the address in support mode, so each selected
          ' address can be reloaded here and again on the next line.
          If Not UtilString.IsStringLeer(GetMeldungString(OneAdresse)) Then
            ' The First flag puts the separator only between blocks. For two addresses with
            ' messages the text is header1, message1, separator, header2, message2.
            If Not First Then MeldungText &= vbCrLf & "_________________________________________" & vbCrLf & vbCrLf
            MeldungText &= UtilString.NZ(OneAdresse.Nummer) & " " & UtilString.NZ(OneAdresse.Name1) & ", " & UtilString.NZ(OneAdresse.Ort) & ": " & vbCrLf & vbCrLf
            MeldungText &= GetMeldungString(OneAdresse)
            First = False
          End If
        End If
      Next
      If Not UtilString.IsStringLeer(MeldungText) Then
        MsgBox(MeldungText, MsgBoxStyle.Information, "Information")
      End If
    End If

    ' Returns the dialog's collection as it is, even when no message was shown.
    Return FormSuche.AuswahlAdressen
  End Function

  ''' <summary>
  ''' The box title carries the number, name and city, so the user can tell which address the
  ''' message belongs to.
  ''' </summary>
  Public Sub MeldungAusgeben()
    Dim Meldung As String = GetMeldungString(Me)
    If Not UtilString.IsStringLeer(Meldung) Then
      MsgBox(Meldung, MsgBoxStyle.Information, "Information  -  " & UtilString.NZ(Nummer) & " " & UtilString.NZ(Name1) & ", " & UtilString.NZ(Ort) & "  ")
    End If
  End Sub

  ''' <summary>
  ''' Outside support mode this returns Meldung without reloading. In support mode the text depends
  ''' on the current user's roles. Users with both roles get "Verwaltung: " plus Meldung and
  ''' "Support: " plus Meldung2, joined by a blank line; for example Meldung "A" and Meldung2 "B"
  ''' give "Verwaltung: A", two line breaks, then "Support: B". Support-only users get Meldung2,
  ''' Verwaltung-only users get Meldung after a reload, and users with neither role get "".
  ''' </summary>
  Public Shared Function GetMeldungString(ByVal _Adresse As Adresse) As String
    GetMeldungString = ""
    If VORGABE.GetVorgabewert("SupportModus", False) Then
      If ZugriffRecht.GetCurrentUser.IstVerwaltung AndAlso ZugriffRecht.GetCurrentUser.IstSupport Then
        ' Nachlesen overwrites every field it loads with database values, so unsaved edits on the
        ' passed address are replaced.
        If UtilString.IsStringLeer(_Adresse.Meldung2) Then _Adresse.Nachlesen()
        If Not UtilString.IsStringLeer(_Adresse.Meldung) OrElse Not UtilString.IsStringLeer(_Adresse.Meldung2) Then
          If Not UtilString.IsStringLeer(_Adresse.Meldung) Then GetMeldungString = "Verwaltung: " & _Adresse.Meldung
          If Not UtilString.IsStringLeer(_Adresse.Meldung2) Then
            If Not UtilString.IsStringLeer(GetMeldungString) Then GetMeldungString &= vbCrLf & vbCrLf
            GetMeldungString = GetMeldungString & "Support: " & _Adresse.Meldung2
          End If
        End If
      ElseIf ZugriffRecht.GetCurrentUser.IstSupport Then
        If UtilString.IsStringLeer(_Adresse.Meldung2) Then _Adresse.Nachlesen()
        GetMeldungString = _Adresse.Meldung2
      ElseIf ZugriffRecht.GetCurrentUser.IstVerwaltung Then
        ' This branch reloads every time, unlike the support branches, which reload only when
        ' Meldung2 is empty.
        _Adresse.Nachlesen()
        GetMeldungString = _Adresse.Meldung
      End If
    Else
      'spetially zbs for Schweitz:
      GetMeldungString = _Adresse.Meldung
    End If
  End Function

  ''' <summary>
  ''' Builds a temporary instance only to run the instance check. Nothing is loaded.
  ''' </summary>
  Public Shared Function Exists(nNummer As Integer, nGruppe As AdrGruppe) As Boolean
    Dim nAdresse As Adresse = New Adresse(nNummer, nGruppe)
    Return nAdresse.Exists()
  End Function

  ''' <summary>
  ''' Returns False for a zero number or group without any query. Otherwise it returns True only
  ''' when a row with both key values exists.
  ''' </summary>
  Public Function Exists() As Boolean

    If UtilInt.NZ(m_Nummer) = 0 Then Return False
    If UtilInt.NZ(m_Gruppe) = 0 Then Return False
    If UtilString.IsStringLeer(SqlConnector.GetOneValue("SELECT Nummer FROM Adressen WHERE Nummer=" & m_Nummer & " AND Gruppe=" & CInt(m_Gruppe))) Then Return False

    Return True

  End Function

  ''' <summary>
  ''' Counts KD_Baum rows with Typ=1 whose ObjektID equals Nummer. The SQL already folds the count
  ''' into a bit, so the result is a plain Boolean. Gruppe is not part of the filter.
  ''' </summary>
  Public Function ExistsKundendienst() As Boolean
    If Nummer > 0 Then
      Dim sqlCmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
      sqlCmd.CommandText = "SELECT Convert(bit, Case WHEN (SELECT count(*) FROM KD_Baum WHERE Typ=1 AND ObjektID=@AdrNummer) > 0 THEN 1 ELSE 0 END) As KD"
      sqlCmd.Parameters.AddWithValue("@AdrNummer", Nummer)
      Return UtilBool.NZ(SqlConnector.GetOneValue(sqlCmd))
    Else
      'ID=0 = nicht gesetzt -> dann nicht in den KD aufnehmen.
      Return False
    End If
  End Function

  ''' <summary>
  ''' Copies the row with the current key into the fields and properties. When no row matches,
  ''' nothing is changed, so previous values remain. Several column names differ from the members:
  ''' Straße, Bankeinzung, Bemerkung and SonderBemerkung feed m_Strasse, m_Bankeinzug,
  ''' InterneBemerkung and ExterneBemerkung.
  ''' </summary>
  Public Overridable Sub Nachlesen()

    Dim dt As DataTable = SqlConnector.GetData("SELECT * FROM Adressen WHERE Nummer=" & m_Nummer & " AND Gruppe=" & CInt(m_Gruppe))
    If dt.Rows.Count > 0 Then
      m_SuchName = UtilString.NZ(dt.Rows(0).Item("SuchName"))
      m_UnterGruppe = UtilInt.NZ(dt.Rows(0).Item("UnterGruppe"))
      m_Anrede = UtilString.NZ(dt.Rows(0).Item("Anrede"))
      m_Name1 = UtilString.NZ(dt.Rows(0).Item("Name1"))
      m_Name2 = UtilString.NZ(dt.Rows(0).Item("Name2"))
      m_Strasse = UtilString.NZ(dt.Rows(0).Item("Straße"))
      m_PLZ = UtilString.NZ(dt.Rows(0).Item("PLZ"))
      m_Ort = UtilString.NZ(dt.Rows(0).Item("Ort"))
      m_Telefon = UtilString.NZ(dt.Rows(0).Item("Telefon"))
      m_Fax = UtilString.NZ(dt.Rows(0).Item("Fax"))
      m_eMail = UtilString.NZ(dt.Rows(0).Item("eMail"))
      m_Handy = UtilString.NZ(dt.Rows(0).Item("Handy"))
      m_Bankname = UtilString.NZ(dt.Rows(0).Item("Bankname"))
      m_BLZ = UtilInt.NZ(dt.Rows(0).Item("BLZ"))
      m_BankKontoNummer = UtilString.NZ(dt.Rows(0).Item("BankkontoNummer"))
      m_KontoInhaber = UtilString.NZ(dt.Rows(0).Item("KontoInhaber"))
      ' The integer column is assigned to a Boolean field, so any non-zero value becomes True.
      ' Speichern converts it back through UtilBool.NZ.
      m_Bankeinzug = UtilInt.NZ(dt.Rows(0).Item("Bankeinzung"))
      m_Zahlungsfrist = UtilInt.NZ(dt.Rows(0).Item("Zahlungsfrist"))
      m_Skontofrist = UtilInt.NZ(dt.Rows(0).Item("Skontofrist"))
      m_Skonto = UtilDouble.NZ(dt.Rows(0).Item("Skonto"))
      m_FiBuKontonummer = UtilString.NZ(dt.Rows(0).Item("FiBuKontonummer"))
      m_GegenKonto = UtilString.NZ(dt.Rows(0).Item("GegenKonto"))
      m_Bearbeiter = UtilString.NZ(dt.Rows(0).Item("Bearbeiter"))
      m_Briefanrede = UtilString.NZ(dt.Rows(0).Item("Briefanrede"))
      m_zuHänden = UtilString.NZ(dt.Rows(0).Item("zuHänden"))
      m_Land = UtilString.NZ(dt.Rows(0).Item("Land"))
      ' Read through the string helper and converted to Integer on assignment. Speichern writes it
      ' through UtilInt.NZ.
      m_Bonität = UtilString.NZ(dt.Rows(0).Item("Bonität"), 0)
      m_Stundenlohn = UtilDouble.NZ(dt.Rows(0).Item("Stundenlohn"))
      m_LohnkostenProStunde = UtilDouble.NZ(dt.Rows(0).Item("LohnkostenProStunde"))
      m_VerrechnungssatzProStunde = UtilDouble.NZ(dt.Rows(0).Item("VerrechnungssatzProStunde"))
      Rabatt = UtilDouble.NZ(dt.Rows(0).Item("Rabatt"))
      MwSt = UtilInt.NZ(dt.Rows(0).Item("MwSt"))
      ' The IsDefiniert flags must be taken from the raw column, because the NZ helpers above have
      ' already turned NULL into 0.
      MwSt_IsDefiniert = Not IsDBNull(dt.Rows(0).Item("MwSt"))
      MwSt_MitLeerNULL = dt.Rows(0).Item("MwSt")
      MwStSatz = UtilDouble.NZ(dt.Rows(0).Item("MwStSatz"))
      Regie_Zahlungsfrist = UtilInt.NZ(dt.Rows(0).Item("Regie_Zahlungsfrist"))
      Regie_Skontofrist = UtilInt.NZ(dt.Rows(0).Item("Regie_Skontofrist"))
      Regie_Skonto = UtilDouble.NZ(dt.Rows(0).Item("Regie_Skonto"))
      InterneBemerkung = UtilString.NZ(dt.Rows(0).Item("Bemerkung"))
      ExterneBemerkung = UtilString.NZ(dt.Rows(0).Item("SonderBemerkung"))
      Name3 = UtilString.NZ(dt.Rows(0).Item("Name3"))
      Markiert = UtilBool.NZ(dt.Rows(0).Item("Markiert"))
      IBAN = UtilString.NZ(dt.Rows(0).Item("IBAN"))
      BIC = UtilString.NZ(dt.Rows(0).Item("BIC"))
      Anlagedatum = UtilDate.NZ(dt.Rows(0).Item("Anlagedatum"))
      Meldung = UtilString.NZ(dt.Rows(0).Item("Meldung"))
      Meldung2 = UtilString.Convert(dt.Rows(0).Item("Meldung2"))
      VertretenDurch = UtilString.NZ(dt.Rows(0).Item("VertretenDurch"))
      Rechnungskopien = UtilInt.NZ(dt.Rows(0).Item("Rechnungskopien"))
      PreisGruppe = UtilString.NZ(dt.Rows(0).Item("PreisGruppe"))
      SchlussTextNummer = UtilString.NZ(dt.Rows(0).Item("SchlussTextNummer"))
      ZahlTextNummer = UtilString.NZ(dt.Rows(0).Item("ZahlTextNummer"))
      UStIdNr = UtilString.NZ(dt.Rows(0).Item("UStIdNr"))
      Mandatsnummer = UtilString.NZ(dt.Rows(0).Item("Mandatsnummer"))
      MandatsDatum = UtilDate.NZ(dt.Rows(0).Item("MandatsDatum"))
      Lastschriftsequenz = UtilString.NZ(dt.Rows(0).Item("Lastschriftsequenz"))
      ZahlzielZuMonatsende = UtilBool.NZ(dt.Rows(0).Item("ZahlzielZuMonatsende"))
      SkontozielZuMonatsende = UtilBool.NZ(dt.Rows(0).Item("SkontozielZuMonatsende"))
      Regie_ZahlzielZuMonatsende = UtilBool.NZ(dt.Rows(0).Item("Regie_ZahlzielZuMonatsende"))
      Regie_SkontozielZuMonatsende = UtilBool.NZ(dt.Rows(0).Item("Regie_SkontozielZuMonatsende"))
      Breitengrad = UtilInt.NZ(dt.Rows(0).Item("Breitengrad"))
      Langengrad = UtilInt.NZ(dt.Rows(0).Item("Langengrad"))
      BreitengradLangengradCheckSumme = UtilInt.NZ(dt.Rows(0).Item("BreitengradLangengradCheckSumme"))
      Steuernummer = UtilString.NZ(dt.Rows(0).Item("Steuernummer"))
      Terminart = UtilInt.NZ(dt.Rows(0).Item("Terminart"))
      ' The integer column becomes the AdrArbeitszeitArt enum by implicit conversion.
      ArbeitszeitArt = UtilInt.NZ(dt.Rows(0).Item("ArbeitszeitArt"))
      Zahlungsfrist_IsDefiniert = Not IsDBNull(dt.Rows(0).Item("Zahlungsfrist"))
      Skontofrist_IsDefiniert = Not IsDBNull(dt.Rows(0).Item("Skontofrist"))
      Skonto_IsDefiniert = Not IsDBNull(dt.Rows(0).Item("Skonto"))
      Regie_Zahlungsfrist_IsDefiniert = Not IsDBNull(dt.Rows(0).Item("Regie_Zahlungsfrist"))
      Regie_Skontofrist_IsDefiniert = Not IsDBNull(dt.Rows(0).Item("Regie_Skontofrist"))
      Regie_Skonto_IsDefiniert = Not IsDBNull(dt.Rows(0).Item("Regie_Skonto"))
      UnsereAdressNr = UtilString.NZ(dt.Rows(0).Item("UnsereAdressNr"))
      ElektronRechArt = UtilInt.NZ(dt.Rows(0).Item("ElektronRechArt"), 0)
      ElektronRechLeitwegID = UtilString.NZ(dt.Rows(0).Item("ElektronRechLeitwegID"))
    End If

  End Sub

  ''' <summary>
  ''' Returns NummerBeiLieferant from the lowest-numbered Händler row whose KundenNummer equals this
  ''' address's Nummer, or "" when there is none.
  ''' </summary>
  Public Function GetKundennummerByLieferant() As String
    Dim sqlCmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
    sqlCmd.CommandText = "SELECT TOP 1 NummerBeiLieferant FROM Händler WHERE KundenNummer=@Nummer ORDER BY Nummer"
    sqlCmd.Parameters.AddWithValue("@Nummer", Nummer)
    Return UtilString.Convert(SqlConnector.GetOneValue(sqlCmd), "")
  End Function

  ''' <summary>
  ''' Returns the lowest Nummer in the same group with an equal UStIdNr, or 0 when the field is
  ''' empty or nothing matches. Once this address is saved it can find itself, so callers should
  ''' compare the result with Nummer.
  ''' </summary>
  Public Function GetNummerByUStIdNr() As Integer
    If UtilString.IsStringLeer(UStIdNr) Then Return 0
    Dim sqlCmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
    sqlCmd.CommandText = "SELECT TOP 1 Nummer FROM Adressen WHERE Gruppe=@Gruppe AND UStIdNr=@UStIdNr ORDER BY Nummer"
    sqlCmd.Parameters.AddWithValue("@Gruppe", Gruppe)
    sqlCmd.Parameters.AddWithValue("@UStIdNr", UStIdNr)
    Return UtilInt.Convert(SqlConnector.GetOneValue(sqlCmd), 0)
  End Function

  ''' <summary>
  ''' Same lookup as GetNummerByUStIdNr, keyed on Steuernummer.
  ''' </summary>
  Public Function GetNummerBySteuernummer() As Integer
    If UtilString.IsStringLeer(Steuernummer) Then Return 0
    Dim sqlCmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
    sqlCmd.CommandText = "SELECT TOP 1 Nummer FROM Adressen WHERE Gruppe=@Gruppe AND Steuernummer=@Steuernummer ORDER BY Nummer"
    sqlCmd.Parameters.AddWithValue("@Gruppe", Gruppe)
    sqlCmd.Parameters.AddWithValue("@Steuernummer", Steuernummer)
    Return UtilInt.Convert(SqlConnector.GetOneValue(sqlCmd), 0)
  End Function

  ''' <summary>
  ''' Assigns m_Nummer in one of four ways. If UnterGruppeSchonGesetzt is set, the number comes
  ''' either from the counter of the current m_UnterGruppe (when Adr_NeueNummerUntergruppenSpez is
  ''' on) or from the global counter, and the result is always True. Otherwise, with the setting on,
  ''' a dialog chooses the subgroup, and cancelling returns False with m_Nummer unchanged. With the
  ''' setting off, the global counter is used and UnterGruppe is reset to 0.
  ''' </summary>
  Public Function SetNeueNummer(Optional UnterGruppeSchonGesetzt As Boolean = False) As Boolean
    If UnterGruppeSchonGesetzt Then
      If VorgabeBool.GetVorgabewert("Adr_NeueNummerUntergruppenSpez", False) Then
        'Die Unternummer ist schon ausgewählt also eine passende dazu suchen
        Dim numdaten As AdresseUnterGruppe = GetFreiNummerByUnterGruppe()
        ' NeueAdrNummer already holds the allocated address number, because
        ' GetFreiNummerByUnterGruppe stored it there.
        m_Nummer = numdaten.NeueAdrNummer
        m_UnterGruppe = numdaten.Nummer
        m_UnterGruppeBezeichnung = numdaten.Gruppe
      Else
        'Neue Nummer suchen
        m_Nummer = GetFreieNummerSuchen()
      End If

      Return True

    End If


    ' Cleared so that AnlegenLeerSatz leaves out the UnterGruppe column unless the dialog supplies
    ' a subgroup.
    m_UnterGruppeBezeichnung = ""
    If VorgabeBool.GetVorgabewert("Adr_NeueNummerUntergruppenSpez", False) Then
      'Wünschen der Anwender wenn verschiedene Untergruppen guckt dich das jede untergruppe mit seinem
      'eigenne nummern (also jeder untergruppe bezieht sich den nummerkreise. 10000-99999, 30000-39999 etc
      'das alle unterschiedliche sind-
      Dim numdaten As AdresseUnterGruppe = GetFreieNummerSuchenByUntergruppe()
      ' A cancelled or empty subgroup dialog stops creation; AnlegenLeerSatz then returns False
      ' without inserting.
      If numdaten Is Nothing Then Return False
      m_Nummer = numdaten.NeueAdrNummer
      m_UnterGruppe = numdaten.Nummer
      m_UnterGruppeBezeichnung = numdaten.Gruppe
    Else
      'Kompletter Blick aller Nummernkreise alle Untergruppen.
      'zuerst mal schaun ober verfügbar
      m_Nummer = GetFreieNummerSuchen()
      ' The global path never belongs to a subgroup, so a subgroup left from earlier is cleared.
      m_UnterGruppe = 0
    End If
    Return True
  End Function

  ''' <summary>
  ''' Fills default country, postcode, city, clerk and FiBu account in memory. It then optionally
  ''' allocates a number and inserts a minimal Adressen row. Speichern must follow to persist the
  ''' remaining fields. With NeueNummerVergeben False, the caller must already have set m_Nummer.
  ''' </summary>
  Public Overridable Function AnlegenLeerSatz(Optional NeueNummerVergeben As Boolean = True) As Boolean

    m_Land = VorgabeStr.GetVorgabewert("KundeDefaultLand", "D")
    m_PLZ = VorgabeStr.GetVorgabewert("KundeDefaultPLZ")
    m_Ort = VorgabeStr.GetVorgabewert("KundeDefaultOrt")
    ' With the setting on, the logged-in program user becomes the clerk. Otherwise the registry
    ' value is used, as in GetDefaultBearbeiter.
    If VorgabeBool.GetVorgabewert("Adr_ProgBenutzerAlsSachbearb", False) Then
      m_Bearbeiter = ZugriffRecht.GetCurrentUserName
    Else
      m_Bearbeiter = RegistryStr.GetSetting(RegistrySection.WERTE_ALLGEMEIN, "Bearbeiter")
    End If
    m_FiBuKontonummer = GetFiBuKontoNrMitOffSet()

    If NeueNummerVergeben Then
      If Not SetNeueNummer() Then Return False
    End If

    Mahnen = True

    Dim sqlIns As SqlShortInsert = New SqlShortInsert("Adressen")
    sqlIns.AddFeldWithValue("Nummer", m_Nummer)
    sqlIns.AddFeldWithValue("Gruppe", m_Gruppe)

    ' The column is written only when a subgroup number or label was set, for example by
    ' SetNeueNummer. Otherwise it is left out of the insert.
    If m_UnterGruppe <> 0 OrElse Not UtilString.IsStringLeer(m_UnterGruppeBezeichnung) Then
      sqlIns.AddFeldWithValue("UnterGruppe", m_UnterGruppe)
    End If

    ' The length arguments match those Speichern uses for the same columns, so a later update
    ' keeps the same cut.
    sqlIns.AddFeldWithValue("Bearbeiter", UtilString.NZLeft(m_Bearbeiter, 30))
    sqlIns.AddFeldWithValue("Land", UtilString.NZLeft(m_Land, 3))
    sqlIns.AddFeldWithValue("PLZ", UtilString.NZLeft(m_PLZ, 6))
    sqlIns.AddFeldWithValue("Ort", UtilString.NZLeft(m_Ort, 40))
    sqlIns.AddFeldWithValue("FibuKontonummer", UtilString.NZLeft(m_FiBuKontonummer, 12))

    ' New rows start with Mahnen on and all four month-end term flags explicitly off.
    sqlIns.AddFeldWithValue("Mahnen", Mahnen)
    sqlIns.AddFeldWithValue("ZahlzielZuMonatsende", False)
    sqlIns.AddFeldWithValue("Regie_ZahlzielZuMonatsende", False)
    sqlIns.AddFeldWithValue("SkontozielZuMonatsende", False)
    sqlIns.AddFeldWithValue("Regie_SkontozielZuMonatsende", False)

    sqlIns.Execute()

    Return True

  End Function

  ''' <summary>
  ''' Inserts the companion AdressenUserdef row keyed by AdrNummer and AdrGruppe. m_Nummer must
  ''' already be set, normally by AnlegenLeerSatz.
  ''' </summary>
  Public Overridable Function AnlegenSelektionLeerSatz() As Boolean

    Dim sqlIns As SqlShortInsert = New SqlShortInsert("AdressenUserdef")
    sqlIns.AddFeldWithValue("AdrNummer", m_Nummer)
    sqlIns.AddFeldWithValue("AdrGruppe", m_Gruppe)
    sqlIns.Execute()

    Return True

  End Function

  ''' <summary>
  ''' Issues only an UPDATE on the row with the current key, so nothing is written when the row does
  ''' not exist yet. It covers a subset of the columns that Nachlesen reads, and it returns True
  ''' after execution.
  ''' </summary>
  Public Overridable Function Speichern() As Boolean

    Dim sqlUp As SqlShortUpdate = New SqlShortUpdate("Adressen", "Gruppe=" & m_Gruppe & " AND Nummer=" & m_Nummer)

    sqlUp.AddFeldWithValue("SuchName", UtilString.NZLeft(m_SuchName, 30))
    sqlUp.AddFeldWithValue("UnterGruppe", UtilInt.NZ(m_UnterGruppe))
    sqlUp.AddFeldWithValue("Anrede", UtilString.NZLeft(m_Anrede, 30))
    sqlUp.AddFeldWithValue("Name1", UtilString.NZLeft(m_Name1, 40))
    sqlUp.AddFeldWithValue("Name2", UtilString.NZLeft(m_Name2, 40))
    sqlUp.AddFeldWithValue("Name3", UtilString.NZ(Name3))
    sqlUp.AddFeldWithValue("Straße", UtilString.NZLeft(m_Strasse, 40))
    sqlUp.AddFeldWithValue("Land", UtilString.NZLeft(m_Land, 3))
    sqlUp.AddFeldWithValue("PLZ", UtilString.NZLeft(m_PLZ, 6))
    sqlUp.AddFeldWithValue("Ort", UtilString.NZLeft(m_Ort, 40))
    sqlUp.AddFeldWithValue("Telefon", UtilString.NZLeft(m_Telefon, 80))
    sqlUp.AddFeldWithValue("Fax", UtilString.NZLeft(m_Fax, 80))
    sqlUp.AddFeldWithValue("eMail", UtilString.NZLeft(eMail, 80))
    sqlUp.AddFeldWithValue("Handy", UtilString.NZLeft(m_Handy, 80))
    sqlUp.AddFeldWithValue("Bankname", UtilString.NZLeft(m_Bankname, 30))
    ' A BLZ of 0 is written as NULL. The coordinates below follow the same rule, so 0 consistently
    ' means "not set".
    sqlUp.AddFeldWithValue("BLZ", IIf(UtilInt.NZ(m_BLZ) = 0, DBNull.Value, UtilInt.NZ(m_BLZ)))
    sqlUp.AddFeldWithValue("BankKontoNummer", UtilString.NZLeft(m_BankKontoNummer, 10))
    sqlUp.AddFeldWithValue("KontoInhaber", UtilString.NZLeft(m_KontoInhaber, 30))
    sqlUp.AddFeldWithValue("IBAN", UtilString.NZLeft(IBAN, 34))
    sqlUp.AddFeldWithValue("BIC", UtilString.NZLeft(BIC, 11))
    ' The column name is Bankeinzung, matching the read in Nachlesen.
    sqlUp.AddFeldWithValue("Bankeinzung", UtilBool.NZ(m_Bankeinzug))
    sqlUp.AddFeldWithValue("FiBuKontonummer", UtilString.NZLeft(m_FiBuKontonummer, 12))
    sqlUp.AddFeldWithValue("GegenKonto", UtilString.NZLeft(m_GegenKonto, 10))
    sqlUp.AddFeldWithValue("Bearbeiter", UtilString.NZLeft(m_Bearbeiter, 30))
    sqlUp.AddFeldWithValue("Briefanrede", UtilString.NZLeft(m_Briefanrede, 80))
    sqlUp.AddFeldWithValue("zuHänden", UtilString.NZLeft(m_zuHänden, 30))
    sqlUp.AddFeldWithValue("Bonität", UtilInt.NZ(m_Bonität))
    sqlUp.AddFeldWithValue("Stundenlohn", UtilDouble.NZ(m_Stundenlohn))
    sqlUp.AddFeldWithValue("LohnkostenProStunde", UtilDouble.NZ(m_LohnkostenProStunde))
    sqlUp.AddFeldWithValue("VerrechnungssatzProStunde", UtilDouble.NZ(m_VerrechnungssatzProStunde))
    sqlUp.AddFeldWithValue("Mahnen", UtilBool.NZ(Mahnen))
    sqlUp.AddFeldWithValue("Breitengrad", IIf(UtilInt.NZ(Breitengrad) = 0, DBNull.Value, UtilInt.NZ(Breitengrad)))
    sqlUp.AddFeldWithValue("Langengrad", IIf(UtilInt.NZ(Langengrad) = 0, DBNull.Value, UtilInt.NZ(Langengrad)))
    sqlUp.AddFeldWithValue("BreitengradLangengradCheckSumme", IIf(UtilInt.NZ(BreitengradLangengradCheckSumme) = 0, DBNull.Value, UtilInt.NZ(BreitengradLangengradCheckSumme)))
    sqlUp.AddFeldWithValue("UStIdNr", UtilString.NZLeft(UStIdNr, 30))
    sqlUp.AddFeldWithValue("Steuernummer", UtilString.NZLeft(Steuernummer, 30))

    sqlUp.Execute()

    Return True

  End Function

  ''' <summary>
  ''' Deletes through AdrLöschen with messages enabled and reduces the result to its Gelöscht flag.
  ''' The overload below returns the full result and lets the caller decide about messages.
  ''' </summary>
  Public Function Löschen() As Boolean
    Return AdrLöschen(m_Gruppe, m_Nummer, True, False).Gelöscht
  End Function

  Public Function Löschen(MeldungAusgeben As Boolean) As AdrLöschenResult
    Return AdrLöschen(m_Gruppe, m_Nummer, MeldungAusgeben, False)
  End Function

  ''' <summary>
  ''' Only customers get a value. A numeric KundeFibuOffset is added to m_Nummer: Nummer 1234 with
  ''' offset 10000 gives "11234". The result is "" for other groups, for a missing or non-numeric
  ''' setting, and for sums of 0 or less; for example offset -5000 with Nummer 1234 gives -3766, so
  ''' "".
  ''' </summary>
  Public Function GetFiBuKontoNrMitOffSet() As String

    If m_Gruppe = AdrGruppe.Kunde Then
      Dim FibuNr As String = ""

      Dim FibuOffs As String = VorgabeStr.GetVorgabewert("KundeFibuOffset")
      If Not UtilString.IsStringLeer(FibuOffs) Then
        If IsNumeric(FibuOffs) Then
          'Eigene Nummer ergänzen
          Dim Offs As Integer = UtilInt.NZ(FibuOffs)
          Dim NeueFibuNr As Integer = m_Nummer + Offs
          If NeueFibuNr > 0 Then FibuNr = UtilString.NZ(NeueFibuNr)
        End If
      End If

      Return FibuNr
    End If

    Return ""

  End Function

  Public Function GetFreieNummerSuchen()
    Return GetFreieNummerSuchen(0)
  End Function

  ''' <summary>
  ''' Starts from the per-group registry counter "Nummer" plus the group value, defaulting to 1,
  ''' unless a start number is given. It asks AdrFreieNummerSuchen for the next free number and
  ''' stores that number back, so the next search starts from it. For example, a stored 500 that
  ''' yields 502 leaves 502 in the registry. The parameter Nummer shadows the property of the same
  ''' name.
  ''' </summary>
  Public Function GetFreieNummerSuchen(Nummer As Integer)

    If Nummer = 0 Then Nummer = RegistryInt.GetSetting(RegistrySection.WERTE_ALLGEMEIN, "Nummer" & m_Gruppe, 1)

    Dim NextFreeAdrNum As Integer = AdrFreieNummerSuchen(m_Gruppe, Nummer)
    RegistryInt.SaveSetting(RegistrySection.WERTE_ALLGEMEIN, "Nummer" & m_Gruppe, NextFreeAdrNum)
    Return NextFreeAdrNum
  End Function

  ''' <summary>
  ''' Lets the user pick a subgroup, then searches for a free number after that subgroup's counter.
  ''' The counter is saved to the subgroup at once, before any address row exists. Returns the
  ''' subgroup with NeueAdrNummer holding the new address number, or Nothing when the dialog is
  ''' cancelled or nothing is selected.
  ''' </summary>
  Public Function GetFreieNummerSuchenByUntergruppe() As AdresseUnterGruppe

    Dim fsUnterGruppe As AdrUnterGruppeAuswahl = New AdrUnterGruppeAuswahl(True)
    fsUnterGruppe.ShowDialog()

    If fsUnterGruppe.DialogResult = System.Windows.Forms.DialogResult.Cancel OrElse _
    fsUnterGruppe.AdrUnterGruppe Is Nothing Then
      Return Nothing
    End If

    ' The +1 starts the search after the last number issued for the subgroup. A counter of 30017
    ' therefore searches from 30018.
    fsUnterGruppe.AdrUnterGruppe.NeueAdrNummer = AdrFreieNummerSuchen(m_Gruppe, fsUnterGruppe.AdrUnterGruppe.NeueAdrNummer + 1)
    fsUnterGruppe.AdrUnterGruppe.Speichern()

    Return fsUnterGruppe.AdrUnterGruppe

  End Function

  ''' <summary>
  ''' Same allocation as GetFreieNummerSuchenByUntergruppe, but for the current m_UnterGruppe and
  ''' without a dialog.
  ''' </summary>
  Public Function GetFreiNummerByUnterGruppe() As AdresseUnterGruppe
    Dim nAdressUnterGruppe As AdresseUnterGruppe = New AdresseUnterGruppe(m_UnterGruppe)
    nAdressUnterGruppe.Nachlesen()
    nAdressUnterGruppe.NeueAdrNummer = AdrFreieNummerSuchen(m_Gruppe, nAdressUnterGruppe.NeueAdrNummer + 1)
    nAdressUnterGruppe.Speichern()
    Return nAdressUnterGruppe
  End Function

  ''' <summary>
  ''' Maps the VAT mode to the matching counter-account setting. Values outside the four listed
  ''' members use the MitMwSt setting.
  ''' </summary>
  Public Function GetMwstGegenKonto() As String

    Select Case MwSt
      Case AdrMwSt.MitMwSt
        Return VorgabeStr.GetVorgabewert("REGIE_GegenKontoMitMwst")
      Case AdrMwSt.InclMwSt
        Return VorgabeStr.GetVorgabewert("REGIE_GegenKontoInclMWSt")
      Case AdrMwSt.OhneMwSt
        Return VorgabeStr.GetVorgabewert("REGIE_GegenKontoOhneMWSt")
      Case AdrMwSt.Para13b
        Return VorgabeStr.GetVorgabewert("REGIE_GegenKontoPara13b")
      Case Else
        Return VorgabeStr.GetVorgabewert("REGIE_GegenKontoMitMwst")
    End Select

  End Function

  ''' <summary>
  ''' Normalises the stored integer to one of four AdrMwSt members. Any other value is returned as
  ''' MitMwSt, the same fallback GetMwstGegenKonto uses.
  ''' </summary>
  Public Function GetMwstOption() As AdrMwSt

    Select Case MwSt
      Case AdrMwSt.MitMwSt
        Return AdrMwSt.MitMwSt
      Case AdrMwSt.InclMwSt
        Return AdrMwSt.InclMwSt
      Case AdrMwSt.OhneMwSt
        Return AdrMwSt.OhneMwSt
      Case AdrMwSt.Para13b
        Return AdrMwSt.Para13b
      Case Else
        Return AdrMwSt.MitMwSt
    End Select

  End Function

  ''' <summary>
  ''' Returns the calendar companion record with the same key, already loaded.
  ''' </summary>
  Public Function GetAdressenOutlookKalender() As AdressenOutlookKalender
    Dim aoKal As AdressenOutlookKalender = New AdressenOutlookKalender(Nummer, Gruppe)
    aoKal.Nachlesen()
    Return aoKal
  End Function

  ''' <summary>
  ''' Finds the next address of the same group in the order chosen by AdrSucheBaumSort: 0 by Nummer,
  ''' 1 by SuchName, 2 by Name1. The returned Adresse carries only Nummer and Gruppe and is not
  ''' loaded. It is Nothing when there is no next address or when the setting has any other value,
  ''' since Nummer then stays 0.
  ''' </summary>
  Public Function GetNextBaseAdresse() As Adresse
    Dim NextAdr As Adresse = New Adresse

    Select Case VorgabeInt.GetVorgabewert("AdrSucheBaumSort", 0)
      Case 0
        'Nach Nummer
        NextAdr.Nummer = UtilInt.NZ(SqlConnector.GetOneValue("SELECT Min(Nummer) As Nummer FROM Adressen WHERE Gruppe=" & CInt(Gruppe) & " AND Nummer > " & Nummer))
      Case 1
        'Nach SuchName
        If UtilString.IsStringLeer(SuchName) Then Nachlesen()
        Dim sqlCmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        ' Appending the number gives addresses with equal names distinct keys, so stepping never
        ' stalls. The comparison is textual: two "Meier" rows numbered 17 and 100 yield "Meier100"
        ' before "Meier17".
        sqlCmd.CommandText = "SELECT TOP 1 Nummer FROM Adressen WHERE Gruppe=" & CInt(Gruppe) & " AND (isnull(SuchName, '')+CONVERT(varchar(20), Nummer)) > @Vergleich ORDER BY (isnull(SuchName, '')+CONVERT(varchar(20), Nummer)) ASC "
        sqlCmd.Parameters.AddWithValue("@Vergleich", SuchName & Nummer)
        NextAdr.Nummer = UtilInt.NZ(SqlConnector.GetOneValue(sqlCmd))
      Case 2
        'Nach Name1 Namen
        If UtilString.IsStringLeer(Name1) Then Nachlesen()
        Dim sqlCmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        sqlCmd.CommandText = "SELECT TOP 1 Nummer FROM Adressen WHERE Gruppe=" & CInt(Gruppe) & " AND (isnull(Name1, '')+CONVERT(varchar(20), Nummer)) > @Vergleich ORDER BY (isnull(Name1, '')+CONVERT(varchar(20), Nummer)) ASC "
        sqlCmd.Parameters.AddWithValue("@Vergleich", Name1 & Nummer)
        NextAdr.Nummer = UtilInt.NZ(SqlConnector.GetOneValue(sqlCmd))
    End Select

    NextAdr.Gruppe = Gruppe

    ' Both MIN over an empty set and a missing TOP 1 row end as 0 here, which signals that there
    ' is no neighbour.
    If NextAdr.Nummer <= 0 Then Return Nothing
    Return NextAdr

  End Function

  ''' <summary>
  ''' Mirror of GetNextBaseAdresse. It uses Max and "&lt;" with descending order to find the
  ''' preceding address.
  ''' </summary>
  Public Function GetPreviousBaseAdresse() As Adresse
    Dim NextAdr As Adresse = New Adresse

    Select Case VorgabeInt.GetVorgabewert("AdrSucheBaumSort", 0)
      Case 0
        'Nach Nummer
        NextAdr.Nummer = UtilInt.NZ(SqlConnector.GetOneValue("SELECT Max(Nummer) As Nummer FROM Adressen WHERE Gruppe=" & CInt(Gruppe) & " AND Nummer < " & Nummer))
      Case 1
        'Nach SuchName
        If UtilString.IsStringLeer(SuchName) Then Nachlesen()
        Dim sqlCmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        sqlCmd.CommandText = "SELECT TOP 1 Nummer FROM Adressen WHERE Gruppe=" & CInt(Gruppe) & " AND (isnull(SuchName, '')+CONVERT(varchar(20), Nummer)) < @Vergleich ORDER BY (isnull(SuchName, '')+CONVERT(varchar(20), Nummer)) DESC "
        sqlCmd.Parameters.AddWithValue("@Vergleich", SuchName & Nummer)
        NextAdr.Nummer = UtilInt.NZ(SqlConnector.GetOneValue(sqlCmd))
      Case 2
        'Nach Name1 Namen
        If UtilString.IsStringLeer(Name1) Then Nachlesen()
        Dim sqlCmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        sqlCmd.CommandText = "SELECT TOP 1 Nummer FROM Adressen WHERE Gruppe=" & CInt(Gruppe) & " AND (isnull(Name1, '')+CONVERT(varchar(20), Nummer)) < @Vergleich ORDER BY (isnull(Name1, '')+CONVERT(varchar(20), Nummer)) DESC "
        sqlCmd.Parameters.AddWithValue("@Vergleich", Name1 & Nummer)
        NextAdr.Nummer = UtilInt.NZ(SqlConnector.GetOneValue(sqlCmd))
    End Select

    NextAdr.Gruppe = Gruppe

    If NextAdr.Nummer <= 0 Then Return Nothing
    Return NextAdr

  End Function

#End Region

#Region "Statistik-Header"

  ''' <summary>
  ''' The default range runs from Date.FromOADate(0) to a far-future date, so in effect only the
  ''' AdressenStatistikAbDatum setting limits the dates.
  ''' </summary>
  Public Function GetAdrStatistikSummen() As AdrStatistikSummen
    Return GetAdrStatistikSummen(New DateRange(Date.FromOADate(0), #12/31/2999#))
  End Function

  ''' <summary>
  ''' Runs two queries against AdressenStatistikView. The first sums net, gross, open and due
  ''' amounts and counts rows within the date range, grouped by IstEigen into the Eigen and Fremd
  ''' totals. The second looks at all Eigen rows regardless of dates and derives the years of
  ''' turnover, the average yearly net turnover and the mean dunning level.
  ''' </summary>
  Public Function GetAdrStatistikSummen(nDatumEingrenzung As DateRange) As AdrStatistikSummen

    Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
    ' Read through the string setting and converted to a date. The setting's default applies when
    ' the setting is missing.
    Dim StatistikAbDatum As Date = UtilDate.NZ(VorgabeStr.GetVorgabewert("AdressenStatistikAbDatum ", "01.01.1900"))

    cmd.CommandTimeout = 180
    cmd.CommandText = "SELECT IstEigen, Sum(Netto) AS NettoSumme, Sum(Brutto) AS BruttoSumme, Sum(Offen) AS OffenSumme, " & _
                      " Sum(FälligBetrag) AS FälligSumme, Count(Netto) AS Anzahl " & _
                      " FROM AdressenStatistikView " & _
                      " WHERE AdrGruppe=@Gruppe " & _
                      " AND AdrNummer=@Nummer " & _
                      " AND (Datum >= @VonDatum AND Datum <= @BisDatum) "
    cmd.Parameters.Clear()
    cmd.Parameters.AddWithValue("@Gruppe", Gruppe)
    cmd.Parameters.AddWithValue("@Nummer", Nummer)
    cmd.Parameters.AddWithValue("@VonDatum", nDatumEingrenzung.Von)
    cmd.Parameters.AddWithValue("@BisDatum", nDatumEingrenzung.Bis)
    ' The extra lower bound is added only when the converted setting differs from
    ' Date.FromOADate(0).
    If StatistikAbDatum <> #12/30/1899# Then
      cmd.CommandText &= " AND Datum >= @Datum "
      cmd.Parameters.AddWithValue("@Datum", StatistikAbDatum)
    End If
    ' Grouping gives at most two rows, one per IstEigen value. A missing row leaves that side's
    ' totals at the AdrStatistikSummen defaults.
    cmd.CommandText &= " GROUP BY IstEigen"
    Dim ret = New AdrStatistikSummen
    Dim dt = SqlConnector.GetData(cmd)

    For Each dr As DataRow In dt.Rows
      If UtilBool.NZ(dr.Item("IstEigen")) Then
        ret.SummeNettoEigen = UtilDouble.NZ(dr.Item("NettoSumme"))
        ret.SummeBruttoEigen = UtilDouble.NZ(dr.Item("BruttoSumme"))
        ret.SummeOffenEigen = UtilDouble.NZ(dr.Item("OffenSumme"))
        ret.SummeFälligEigen = UtilDouble.NZ(dr.Item("FälligSumme"))
        ret.AnzahlEigen = UtilInt.NZ(dr.Item("Anzahl"))
      Else
        ret.SummeNettoFremd = UtilDouble.NZ(dr.Item("NettoSumme"))
        ret.SummeBruttoFremd = UtilDouble.NZ(dr.Item("BruttoSumme"))
        ret.SummeOffenFremd = UtilDouble.NZ(dr.Item("OffenSumme"))
        ret.SummeFälligFremd = UtilDouble.NZ(dr.Item("FälligSumme"))
        ret.AnzahlFremd = UtilInt.NZ(dr.Item("Anzahl"))
      End If
    Next

    ' This query ignores nDatumEingrenzung and StatistikAbDatum, so the yearly average always
    ' spans the full history.
    cmd.CommandText = "SELECT Sum(Netto) AS NettoSumme, Min(Datum) AS MinvonDatum, Avg(Convert(float,Mahnstufe)) AS MittelwertvonMahnstufe " & _
                      "FROM AdressenStatistikView " & _
                      " WHERE AdrGruppe=@Gruppe " & _
                      "AND AdrNummer=@Nummer AND istEigen=1"
    cmd.Parameters.Clear()
    cmd.Parameters.AddWithValue("@Gruppe", Gruppe)
    cmd.Parameters.AddWithValue("@Nummer", Nummer)
    dt = SqlConnector.GetData(cmd)

    If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0).Item("MinvonDatum")) Then
      ' The +1 counts the current calendar year. If the earliest document is five calendar years
      ' back, vgl is 6, and a net sum of 60000 gives 10000 per year.
      Dim vgl As Double = DateDiff("yyyy", UtilDate.NZ(dt.Rows(0).Item("MinvonDatum")), Now) + 1
      ' The IIf guards against division by zero. Assigning to Long rounds the quotient to a whole
      ' amount.
      Dim JahresSumme As Long = UtilDouble.NZ(dt.Rows(0).Item("NettoSumme")) / IIf(vgl = 0, 1, vgl)
      ret.UmsatzJahre = vgl
      ret.DGV_JahresUmsatz = JahresSumme
      ret.DGV_Mahnstufe = UtilDouble.NZ(dt.Rows(0).Item("MittelwertvonMahnstufe"))
    End If

    Return ret

  End Function

#End Region

#Region "Google-TomTom"

  ''' <summary>
  ''' Builds "Strasse, PLZ Ort", URL-encodes it and opens a Google Maps search in the default
  ''' browser. A failure to start the browser is shown as a message, not thrown.
  ''' </summary>
  Public Sub KarteAnzeigen()
    Dim adr As String = UtilString.NZ(Strasse) & ", " & UtilString.NZ(PLZ) & " " & UtilString.NZ(Ort)
    adr = CheckUrlElement(adr)
    Try
      Process.Start("http://maps.google.com/maps?hl=de&q=" & adr)
    Catch ex As Exception
      MsgBox("Ungültige URL", MsgBoxStyle.Exclamation, "Hinweis")
    End Try
  End Sub

  ''' <summary>
  ''' The start address is the customer number in AdrStartRoutAdressNummer. When that number is
  ''' missing or does not exist, the user can open the settings, after which the number is read
  ''' again. If it is still invalid, or the user answers Abbrechen, no route is opened.
  ''' </summary>
  Public Sub RouteAnzeigen()
    Dim nQuallAdr As Adresse = New Adresse(VorgabeInt.GetVorgabewert("AdrStartRoutAdressNummer"), AdrGruppe.Kunde)
    If nQuallAdr.Nummer <= 0 OrElse Not nQuallAdr.Exists() Then
      ' Only the Cancel result ends here; any other answer opens the settings dialog.
      If EvrovanMsgBox.Show("Sie haben keine gültige Startadresse zum routen eingetragen.", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureExclamation + EvrovanMsgBoxStyle.DefaultButtonYes, "Eintragen", "Abbrechen", "Route anzeigen") = EvrovanMsgBoxResult.EvrovanCancel Then Exit Sub
      If (App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.OutlookAddIn) Then
        ' The three special program modes open the settings with the standard tree configuration.
        ' Every other mode uses the dialog's default configuration.
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Adressen, "Vorgaben", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
      ElseIf (App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.InstallerFirmenContact) Then
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Adressen, "Vorgaben", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
      ElseIf (App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.FW_Evaluation) Then
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Adressen, "Vorgaben", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
      Else
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Adressen, "Vorgaben", True, Nothing)
      End If
      nQuallAdr.Nummer = VorgabeInt.GetVorgabewert("AdrStartRoutAdressNummer")
      If nQuallAdr.Nummer <= 0 OrElse Not nQuallAdr.Exists() Then
        MsgBox("Sie haben keine gültige Adresse zum Routen eingetragen." & vbCrLf & "Bitte unter Einstellungen 'Routenplanung Startadresse' festlegen.", MsgBoxStyle.Exclamation, "Route anzeigen")
        Exit Sub
      End If
    End If
    ' Loaded only now, because the settings dialog may have changed which address is the start.
    nQuallAdr.Nachlesen()

    ' Each part is encoded separately and joined with "+", the same order of postcode, city and
    ' street that LoadGeocoding uses.
    Dim zielAdr As String = CheckUrlElement(UtilString.NZ(PLZ)) & "+" & CheckUrlElement(UtilString.NZ(Ort)) & "+" & CheckUrlElement(UtilString.NZ(Strasse))
    Dim quellAdr As String = CheckUrlElement(UtilString.NZ(nQuallAdr.PLZ)) & "+" & CheckUrlElement(UtilString.NZ(nQuallAdr.Ort)) & "+" & CheckUrlElement(UtilString.NZ(nQuallAdr.Strasse))

    Try
      Process.Start("http://maps.google.com/maps?hl=de&saddr=" & quellAdr & "&daddr=" & zielAdr)
    Catch ex As Exception
      MsgBox("Ungültige URL", MsgBoxStyle.Exclamation, "Hinweis")
    End Try
  End Sub

#End Region

#Region "Dokumente"

  ''' <summary>
  ''' Builds the per-address document folder below App.ProgPfad.DatenPfad: customer 42 gives
  ''' "Adressen\42\". Groups other than Kunde and Personal get no subfolder, so the number follows
  ''' the data path directly.
  ''' </summary>
  Public Function GetDokumentenPfad() As String
    Dim res As String = ""
    If Gruppe = AdrGruppe.Kunde Then
      res = "Adressen"
    ElseIf m_Gruppe = AdrGruppe.Personal Then
      res = "Personal"
    End If

    Dim Pfad As String = App.ProgPfad.DatenPfad & res & "\" & Nummer & "\"
    Return Pfad
  End Function

#End Region

#Region "Geodaten"

  ''' <summary>
  ''' HttpUtility.UrlEncode turns spaces into "+" and escapes "&amp;" and "=", so a value cannot
  ''' break the surrounding query string.
  ''' </summary>
  Private Function CheckUrlElement(element As String) As String
    element = HttpUtility.UrlEncode(element)
    Return element
  End Function

  ''' <summary>
  ''' Carries the outcome of a geocoding attempt. LoadGeocoding fills the coordinates in plain
  ''' degrees, while LängengradBreitengradErmitteln returns them in the scaled integer form. The
  ''' GetGoogleFormat methods and IsImUmkreis divide by UmrechnungsFaktorGoogleZuTomTom, so they
  ''' expect the scaled form.
  ''' </summary>
  Public Class GeocodeResult
    Private m_IsOk As Boolean
    Private m_ErrorText As String
    Private m_Längengrad As Double
    Private m_Breitengrad As Double

    Public Property OK As Boolean
      Get
        Return m_IsOk
      End Get
      Set(value As Boolean)
        m_IsOk = value
      End Set
    End Property

    Public Property ErrorText As String
      Get
        Return m_ErrorText
      End Get
      Set(value As String)
        m_ErrorText = value
      End Set
    End Property

    Public Property Längengrad As Double
      Get
        Return m_Längengrad
      End Get
      Set(value As Double)
        m_Längengrad = value
      End Set
    End Property

    Public Property Breitengrad As Double
      Get
        Return m_Breitengrad
      End Get
      Set(value As Double)
        m_Breitengrad = value
      End Set
    End Property

    ''' <summary>
    ''' The division result is turned into text with the current culture; replacing "," with "."
    ''' yields a dot decimal such as "48.137154" from 48137154.
    ''' </summary>
    Public Function GetGoogleFormat_Längengrad() As String
      Dim ValStr As String = Längengrad / UmrechnungsFaktorGoogleZuTomTom
      Return ValStr.Replace(",", ".")
    End Function

    Public Function GetGoogleFormat_Breitengrad() As String
      Dim ValStr As String = Breitengrad / UmrechnungsFaktorGoogleZuTomTom
      Return ValStr.Replace(",", ".")
    End Function

    Public Function GetGoogleFormat_LängengradWert() As Double
      Dim tmpDouble As Double = (Längengrad / UmrechnungsFaktorGoogleZuTomTom)
      Return tmpDouble
    End Function

    Public Function GetGoogleFormat_BreitengradWert() As Double
      Dim tmpDouble As Double = (Breitengrad / UmrechnungsFaktorGoogleZuTomTom)
      Return tmpDouble
    End Function

    ''' <summary>
    ''' Computes the great-circle distance with the spherical law of cosines, converts the central
    ''' angle in degrees to miles via ×60×1.1515 and then to km via ×1.609344. The second point is
    ''' passed in plain degrees. Two points one degree of latitude apart on the same meridian give
    ''' 60×1.1515×1.609344 ≈ 111.19 km. With a radius of 100 the result is therefore False.
    ''' </summary>
    Public Function IsImUmkreis(Latitute2 As Double, Longitute2 As Double, UmreisRadiusKm As Double) As Boolean
      Dim Latitute1 As Double = GetGoogleFormat_BreitengradWert()
      Dim Longitute1 As Double = GetGoogleFormat_LängengradWert()
      Dim tmpLong As Double = Longitute1 - Longitute2
      Dim resDistance As Double = Math.Sin(ConvertDecimalDegreesToRadians(Latitute1)) * Math.Sin(ConvertDecimalDegreesToRadians(Latitute2)) + Math.Cos(ConvertDecimalDegreesToRadians(Latitute1)) * _
                                  Math.Cos(ConvertDecimalDegreesToRadians(Latitute2)) * Math.Cos(ConvertDecimalDegreesToRadians(tmpLong))
      resDistance = Math.Acos(resDistance)
      resDistance = ConvertRadiansToDecimalDegrees(resDistance)
      resDistance = resDistance * 60 * 1.1515
      resDistance = resDistance * 1.609344
      If resDistance > UmreisRadiusKm OrElse resDistance < (UmreisRadiusKm * -1) Then
        Return False
      Else
        Return True
      End If
    End Function

    Private Shared Function ConvertDecimalDegreesToRadians(ByVal degree As Double) As Double
      Return (degree * Math.PI) / 180
    End Function

    Private Shared Function ConvertRadiansToDecimalDegrees(ByVal radian As Double) As Double
      Return ((radian / Math.PI) * 180)
    End Function
  End Class

  ''' <summary>
  ''' Sends the postcode, city and street to the Google geocoding XML service and extracts the first
  ''' location's latitude and longitude by plain text search. A non-OK status returns OK False with
  ''' the status text. A response without a geometry or location element, such as a ZERO_RESULTS
  ''' answer, returns OK False with no error text. Exceptions thrown by GetResponse are not caught
  ''' here.
  ''' </summary>
  Private Function LoadGeocoding() As GeocodeResult
    Dim GeocodeRes As GeocodeResult = New GeocodeResult
    Dim Addresse As String = CheckUrlElement(UtilString.NZ(PLZ)) + "+" + CheckUrlElement(UtilString.NZ(Ort)) + "+" + CheckUrlElement(UtilString.NZ(Strasse))

    'Erstelle eine Web Anfrage
    ' 3072 = TLS 1.2, 768 = TLS 1.1
    System.Net.ServicePointManager.SecurityProtocol = (System.Net.ServicePointManager.SecurityProtocol And Not System.Net.SecurityProtocolType.Ssl3) Or _
                                                      CType(3072, System.Net.SecurityProtocolType) Or CType(768, System.Net.SecurityProtocolType)

    ' The address was already URL-encoded part by part, so it is appended without further
    ' escaping.
    Dim Req As WebRequest = WebRequest.Create("https://maps.googleapis.com/maps/api/geocode/xml?address=" + Addresse + "&key=YOUR_GOOGLE_API_KEY")
    ' If required by the server, set the credentials.
    Req.Credentials = CredentialCache.DefaultCredentials
    ' Get the response.
    Dim Resp As WebResponse = Req.GetResponse()
    ' Display the status.
    Dim HttpWResp As HttpWebResponse = CType(Resp, HttpWebResponse)
    ' Non-OK statuses are reported through the result instead of an exception.
    If HttpWResp.StatusCode <> HttpStatusCode.OK Then
      GeocodeRes.OK = False
      GeocodeRes.ErrorText = HttpWResp.StatusCode & " " & HttpWResp.StatusDescription
      Return GeocodeRes
    End If

    ' Get the stream containing content returned by the server.
    Dim dataStream As IO.Stream = Resp.GetResponseStream()
    ' Open the stream using a StreamReader for easy access.
    Dim reader As New IO.StreamReader(dataStream)
    ' Read the content.
    Dim responseFromServer As String = reader.ReadToEnd()
    ' Close the streams.
    reader.Close()
    ' The body is fully read before closing, and the parsing below works only on the string.
    Resp.Close()

    ' Prüfen ob, URL ein Geometry-Element enthält.
    Dim GeometryIndexStart As Integer = responseFromServer.IndexOf("<geometry>")
    Dim GeometryIndexEnd As Integer = responseFromServer.IndexOf("</geometry>")
    ' Narrowing first to geometry and then to location makes the lat and lng searches read the
    ' location pair rather than the other coordinate pairs the response can contain.
    If GeometryIndexStart > 0 AndAlso GeometryIndexEnd > 0 Then
      responseFromServer = responseFromServer.Substring(GeometryIndexStart, GeometryIndexEnd - GeometryIndexStart)
      ' Prüfen ob, URL ein Location-Element im geometry enthält (Wenn, Adresse nicht geocordiert werden konnte dann: ZERO_RESULTS).
      Dim IndexStart As Integer = responseFromServer.IndexOf("<location>")
      Dim IndexEnd As Integer = responseFromServer.IndexOf("</location>")
      If IndexStart > 0 AndAlso IndexEnd > 0 Then
        ' The substring keeps the opening tag and stops before the closing one, so the lat and lng
        ' tags inside remain searchable.
        responseFromServer = responseFromServer.Substring(IndexStart, IndexEnd - IndexStart)
        IndexStart = responseFromServer.IndexOf("<lat>") + "<lat>".Length
        IndexEnd = responseFromServer.IndexOf("</lat>")
        Dim latitude As String = UtilString.NZ(responseFromServer.Substring(IndexStart, IndexEnd - IndexStart))
        IndexStart = responseFromServer.IndexOf("<lng>") + "<lng>".Length
        IndexEnd = responseFromServer.IndexOf("</lng>")
        Dim langitute As String = UtilString.NZ(responseFromServer.Substring(IndexStart, IndexEnd - IndexStart))
        'Update the values
        GeocodeRes.Längengrad = UtilDouble.NZ(langitute.Replace(".", ","))
        GeocodeRes.Breitengrad = UtilDouble.NZ(latitude.Replace(".", ","))
        GeocodeRes.OK = True
      End If
    End If

    Return GeocodeRes

  End Function

  ''' <summary>
  ''' Sums the character codes of "Land-PLZ Ort, Strasse". For Land "D", PLZ "1", Ort "X" and
  ''' Strasse "Y", the text "D-1 X, Y" gives 68+45+49+32+88+44+32+89 = 447. Any edit that changes
  ''' this sum marks the stored coordinates as stale.
  ''' </summary>
  Private Function BerechneBreitengradLängengradCheckSumme() As Integer
    Dim Ret As Integer
    Dim AdresseStr As String = $"{Land}-{PLZ} {Ort}, {Strasse}"
    Dim AsciiCharArr As Char() = AdresseStr.ToCharArray
    For Each c As Char In AsciiCharArr
      Ret += Asc(c)
    Next
    Return Ret
  End Function

  ''' <summary>
  ''' Returns the coordinates in scaled integer form, geocoding only when the stored ones are
  ''' missing or stale. For a saved address the row is reread first, and new coordinates are saved
  ''' straight away. On a failed lookup the failing result is returned and the stored values stay as
  ''' they were. Fix truncates toward zero, so 48.1371549 becomes 48137154.
  ''' </summary>
  Public Function LängengradBreitengradErmitteln() As GeocodeResult
    ' Reloading replaces unsaved edits with the stored address, so the checksum compares against
    ' what is in the database.
    If Nummer > 0 Then Nachlesen()
    If Not HatGültigeGeokoordinaten() Then
      Dim GeocodeRes As GeocodeResult = LoadGeocoding()
      If Not GeocodeRes.OK Then Return GeocodeRes
      Breitengrad = CInt(Fix(GeocodeRes.Breitengrad * UmrechnungsFaktorGoogleZuTomTom))
      Langengrad = CInt(Fix(GeocodeRes.Längengrad * UmrechnungsFaktorGoogleZuTomTom))
      BreitengradLangengradCheckSumme = BerechneBreitengradLängengradCheckSumme()
      ' Speichern writes every column it covers, not only the coordinates.
      If Nummer > 0 Then Speichern()
    End If
    Dim TempRes As New GeocodeResult
    TempRes.OK = True
    TempRes.Breitengrad = Breitengrad
    TempRes.Längengrad = Langengrad
    Return TempRes
  End Function


  ''' <summary>
  ''' Valid only when both coordinates are non-zero and the stored checksum equals the checksum of
  ''' the current address text. Changing country, postcode, city or street therefore invalidates
  ''' them.
  ''' </summary>
  Public Function HatGültigeGeokoordinaten() As Boolean
    If (Breitengrad = 0 OrElse Langengrad = 0) OrElse (BreitengradLangengradCheckSumme <> BerechneBreitengradLängengradCheckSumme()) Then
      Return False
    End If
    Return True
  End Function
#End Region

#Region "BE-Art Rechnung"

  ''' <summary>
  ''' Counts documents linked with AdressGrp=1 to this address number and carrying the given
  ''' VorgangsNr in Programmteil 2 or 3. The Art must be Gutschrift, or one of the five invoice
  ''' kinds when nIsGutschrift is False. Non-customers, non-positive numbers and an empty document
  ''' number return False without a query.
  ''' </summary>
  Public Function ExistsRechnungsDokument(nRechNr As String, nIsGutschrift As Boolean) As Boolean

    If (Nummer <= 0 OrElse Gruppe <> AdrGruppe.Kunde) OrElse UtilString.IsStringLeer(nRechNr) Then Return False

    Dim sqlCmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
    sqlCmd.CommandText = " SELECT Count(*) As Anzahl FROM Dokumente As d " & _
                         "  INNER JOIN Dokumente_Adressen As da ON da.DokumentID=d.ID " & _
                         " WHERE da.AdressGrp=1 AND da.AdressNr=@AdrNummer AND d.VorgangsNr=@RechNr " & _
                         " AND (d.Programmteil=2 OR d.Programmteil=3) "
    If nIsGutschrift Then
      sqlCmd.CommandText &= " AND (isnull(d.Art,'')='Gutschrift') "
    Else
      sqlCmd.CommandText &= " AND (isnull(d.Art,'')='Schlussrechnung' OR isnull(d.Art,'')='Abschlags-Rechnung' " & _
                            " OR isnull(d.Art,'')='Rechnung' OR isnull(d.Art,'')='Sammelrechnung' OR isnull(d.Art,'')='Wartungsrechnung') "
    End If
    sqlCmd.Parameters.AddWithValue("@AdrNummer", Nummer)
    sqlCmd.Parameters.AddWithValue("@RechNr", nRechNr)
    Return (UtilInt.NZ(SqlConnector.GetOneValue(sqlCmd)) > 0)

  End Function

  ''' <summary>
  ''' Matches documents in Programmteil 1 whose Beschreibung starts with "Kreditor", with the same
  ''' address link and number filters as ExistsRechnungsDokument.
  ''' </summary>
  Public Function ExistsKreditorRechnungsDokument(nRechNr As String) As Boolean

    If (Nummer <= 0 OrElse Gruppe <> AdrGruppe.Kunde) OrElse UtilString.IsStringLeer(nRechNr) Then Return False

    Dim sqlCmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
    sqlCmd.CommandText = " SELECT Count(*) As Anzahl FROM Dokumente As d " & _
                         "  INNER JOIN Dokumente_Adressen As da ON da.DokumentID=d.ID " & _
                         " WHERE da.AdressGrp=1 AND da.AdressNr=@AdrNummer AND d.VorgangsNr=@RechNr " & _
                         " AND d.Programmteil=1 AND d.Beschreibung LIKE 'Kreditor%' "

    sqlCmd.Parameters.AddWithValue("@AdrNummer", Nummer)
    sqlCmd.Parameters.AddWithValue("@RechNr", nRechNr)
    Return (UtilInt.NZ(SqlConnector.GetOneValue(sqlCmd)) > 0)

  End Function

  ''' <summary>
  ''' Returns PfadMitDatei of the newest matching document, using the same filters as
  ''' ExistsRechnungsDokument. Invalid input returns Nothing, while a query without a match passes
  ''' its empty result through UtilString.NZ, so callers should handle both.
  ''' </summary>
  Public Function GetRechnungsDokument(nRechNr As String, nIsGutschrift As Boolean) As String

    If (Nummer <= 0 OrElse Gruppe <> AdrGruppe.Kunde) OrElse UtilString.IsStringLeer(nRechNr) Then Return Nothing

    Dim sqlCmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
    sqlCmd.CommandText = " SELECT TOP 1 d.PfadMitDatei FROM Dokumente As d " & _
                         "  INNER JOIN Dokumente_Adressen As da ON da.DokumentID=d.ID " & _
                         " WHERE da.AdressGrp=1 AND da.AdressNr=@AdrNummer AND d.VorgangsNr=@RechNr " & _
                         " AND (d.Programmteil=2 OR d.Programmteil=3) "
    If nIsGutschrift Then
      sqlCmd.CommandText &= " AND (isnull(d.Art,'')='Gutschrift') "
    Else
      sqlCmd.CommandText &= " AND (isnull(d.Art,'')='Schlussrechnung' OR isnull(d.Art,'')='Abschlags-Rechnung' " & _
                            " OR isnull(d.Art,'')='Rechnung' OR isnull(d.Art,'')='Sammelrechnung' OR isnull(d.Art,'')='Wartungsrechnung') "
    End If
    ' Newest first, so TOP 1 picks the most recently added document when a number was filed more
    ' than once.
    sqlCmd.CommandText &= " ORDER BY d.Hinzugefügt DESC "
    sqlCmd.Parameters.AddWithValue("@AdrNummer", Nummer)
    sqlCmd.Parameters.AddWithValue("@RechNr", nRechNr)
    Return UtilString.NZ(SqlConnector.GetOneValue(sqlCmd))

  End Function

  ''' <summary>
  ''' Kreditor counterpart of GetRechnungsDokument. It has the same Nothing return on invalid input
  ''' and returns the newest match.
  ''' </summary>
  Public Function GetKreditorRechnungsDokument(nRechNr As String) As String

    If (Nummer <= 0 OrElse Gruppe <> AdrGruppe.Kunde) OrElse UtilString.IsStringLeer(nRechNr) Then Return Nothing

    Dim sqlCmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
    sqlCmd.CommandText = " SELECT TOP 1 d.PfadMitDatei FROM Dokumente As d " & _
                         "  INNER JOIN Dokumente_Adressen As da ON da.DokumentID=d.ID " & _
                         " WHERE da.AdressGrp=1 AND da.AdressNr=@AdrNummer AND d.VorgangsNr=@RechNr " & _
                         " AND d.Programmteil=1 AND Beschreibung LIKE 'Kreditor%' " & _
                         " ORDER BY d.Hinzugefügt DESC "
    sqlCmd.Parameters.AddWithValue("@AdrNummer", Nummer)
    sqlCmd.Parameters.AddWithValue("@RechNr", nRechNr)
    Return UtilString.NZ(SqlConnector.GetOneValue(sqlCmd))

  End Function

#End Region

#Region "EMail"

  ''' <summary>
  ''' Swaps name order around the first comma: "Nachname, Vorname" becomes "Vorname Nachname", and
  ''' one space after the comma is skipped. Without a comma the text is unchanged, unless Dual is
  ''' set; then the first space splits it and "Vorname Nachname" becomes "Nachname, Vorname". Empty
  ''' input returns "".
  ''' </summary>
  Public Shared Function NameDrehen(nameSt As String, Optional Dual As Boolean = False) As String
    If UtilString.IsStringLeer(nameSt) Then Return ""

    Dim Pos As Integer = InStr(1, nameSt, ",")
    If Pos > 0 Then
      Dim StartPos As Integer
      If Mid(nameSt, Pos + 1, 1) = " " Then
        StartPos = Pos + 2
      Else
        StartPos = Pos + 1
      End If
      nameSt = Trim(Mid(nameSt, StartPos)) & " " & Trim(UtilString.Left(nameSt, Pos - 1))
    Else
      If Dual Then
        Pos = InStr(1, nameSt, " ")
        If Pos > 0 Then nameSt = Trim(Mid(nameSt, Pos)) & ", " & Trim(UtilString.Left(nameSt, Pos - 1))
      End If
    End If

    Return nameSt
  End Function

  ''' <summary>
  ''' Joins the non-empty parts as "Name1, Strasse, PLZ Ort". A leading separator left by empty
  ''' earlier parts is stripped once. With only Strasse "S", PLZ "P" and Ort "O", the text ", S, P
  ''' O" becomes "S, P O". Ort alone gives " O", which becomes "O".
  ''' </summary>
  Public Function GenerateAdressStr() As String
    Dim res As String = ""
    If Not UtilString.IsStringLeer(Name1) Then res &= Name1
    If Not UtilString.IsStringLeer(Strasse) Then res &= ", " & Strasse
    If Not UtilString.IsStringLeer(PLZ) Then res &= ", " & PLZ
    If Not UtilString.IsStringLeer(Ort) Then res &= " " & Ort

    If Not UtilString.IsStringLeer(res) Then
      If UtilString.Left(res, 2) = ", " Then res = UtilString.Right(res, res.Length - 2)
      If UtilString.Left(res, 1) = " " Then res = UtilString.Right(res, res.Length - 1)
    End If

    Return res
  End Function

  ''' <summary>
  ''' Returns False after a warning when no address is stored. With AdressenEMailÜberEMailClient on,
  ''' the program's own mail editor opens with the address as recipient and Briefanrede as one of
  ''' the EditMail arguments; its errors are shown with details and return False. Otherwise a mailto
  ''' link opens the default mail program. That call is not inside a Try, so its exceptions reach
  ''' the caller.
  ''' </summary>
  Public Function EmailSenden() As Boolean
    If UtilString.IsStringLeer(eMail) Then
      MsgBox("Es ist Keine E-Mail für deise Adresse hinerlegt. E-Mail wurde nicht gesendet.", MsgBoxStyle.Exclamation, "Hinweis E-Mail senden")
      Return False
    End If

    If VorgabeBool.GetVorgabewert("AdressenEMailÜberEMailClient", False) Then
      'E-Mail
      Dim briefanredeEmail As String = ""
      If Not UtilString.IsStringLeer(Briefanrede) Then briefanredeEmail = Briefanrede
      Try
        Dim oSendMail As New EvrovanSendMail
        oSendMail.EditMail("", {eMail}, {""}, {""}, briefanredeEmail, {""})
      Catch ex As Exception
        Dim ErrMessage As String = ex.Message
        If Not ex.InnerException Is Nothing Then ErrMessage &= " InnerException: " & ex.InnerException.Message
        MsgBox("Beim Aufruf des E-Mail Clients gab es ein Problem. " & vbCrLf & vbCrLf & _
               "Bitte überprüfen Sie die E-Mail Client Konfiguration in den Programmeinstellungen." & vbCrLf & vbCrLf & _
               "Problemdetails: " & ErrMessage & vbCrLf & _
               "StackTrace: " & ex.StackTrace, MsgBoxStyle.Critical, "Problem E-Mail Client Konfiguration")
        Return False
      End Try
    Else
      Process.Start("mailto:" & eMail)
    End If

    Return True
  End Function

#End Region

  ''' <summary>
  ''' Part of the record key. Changing it does not reload anything, but every later query, Speichern
  ''' included, targets the new key.
  ''' </summary>
  Public Property Gruppe() As AdrGruppe
    Get
      Return m_Gruppe
    End Get
    Set(ByVal Value As AdrGruppe)
      m_Gruppe = Value
    End Set
  End Property

  ''' <summary>
  ''' The other half of the key, with the same effect as Gruppe. Navigation results carry only this
  ''' and Gruppe until Nachlesen runs.
  ''' </summary>
  Public Property Nummer() As Integer
    Get
      Return m_Nummer
    End Get
    Set(ByVal Value As Integer)
      m_Nummer = Value
    End Set
  End Property

  Public Property SuchName() As String
    Get
      Return m_SuchName
    End Get
    Set(ByVal Value As String)
      m_SuchName = Value
    End Set
  End Property

  ''' <summary>
  ''' Stored as the subgroup number. GetUnterGruppeBezeichnung resolves its label, and SetNeueNummer
  ''' may overwrite it while drawing a number.
  ''' </summary>
  Public Property UnterGruppe() As Integer
    Get
      Return m_UnterGruppe
    End Get
    Set(ByVal Value As Integer)
      m_UnterGruppe = Value
    End Set
  End Property

  Public Property Anrede() As String
    Get
      Return m_Anrede
    End Get
    Set(ByVal Value As String)
      m_Anrede = Value
    End Set
  End Property

  Public Property Name1() As String
    Get
      Return m_Name1
    End Get
    Set(ByVal Value As String)
      m_Name1 = Value
    End Set
  End Property

  Public Property Name2() As String
    Get
      Return m_Name2
    End Get
    Set(ByVal Value As String)
      m_Name2 = Value
    End Set
  End Property

  Public Property Strasse() As String
    Get
      Return m_Strasse
    End Get
    Set(ByVal Value As String)
      m_Strasse = Value
    End Set
  End Property

  Public Property Land() As String
    Get
      Return m_Land
    End Get
    Set(ByVal Value As String)
      m_Land = Value
    End Set
  End Property

  Public Property PLZ() As String
    Get
      Return m_PLZ
    End Get
    Set(ByVal Value As String)
      m_PLZ = Value
    End Set
  End Property

  Public Property Ort() As String
    Get
      Return m_Ort
    End Get
    Set(ByVal Value As String)
      m_Ort = Value
    End Set
  End Property

  Public Property Telefon() As String
    Get
      Return m_Telefon
    End Get
    Set(ByVal Value As String)
      m_Telefon = Value
    End Set
  End Property

  Public Property Fax() As String
    Get
      Return m_Fax
    End Get
    Set(ByVal Value As String)
      m_Fax = Value
    End Set
  End Property

  Public Property eMail() As String
    Get
      Return m_eMail
    End Get
    Set(ByVal Value As String)
      m_eMail = Value
    End Set
  End Property

  Public Property Handy() As String
    Get
      Return m_Handy
    End Get
    Set(ByVal Value As String)
      m_Handy = Value
    End Set
  End Property

  Public Property Bankname() As String
    Get
      Return m_Bankname
    End Get
    Set(ByVal Value As String)
      m_Bankname = Value
    End Set
  End Property

  ''' <summary>
  ''' Speichern writes 0 as NULL, and Nachlesen turns NULL back into 0.
  ''' </summary>
  Public Property BLZ() As Integer
    Get
      Return m_BLZ
    End Get
    Set(ByVal Value As Integer)
      m_BLZ = Value
    End Set
  End Property

  Public Property BankKontoNummer() As String
    Get
      Return m_BankKontoNummer
    End Get
    Set(ByVal Value As String)
      m_BankKontoNummer = Value
    End Set
  End Property

  Public Property KontoInhaber() As String
    Get
      Return m_KontoInhaber
    End Get
    Set(ByVal Value As String)
      m_KontoInhaber = Value
    End Set
  End Property

  Public Property Bankeinzug() As Boolean
    Get
      Return m_Bankeinzug
    End Get
    Set(ByVal Value As Boolean)
      m_Bankeinzug = Value
    End Set
  End Property

  Public Property Zahlungsfrist() As Integer
    Get
      Return m_Zahlungsfrist
    End Get
    Set(ByVal Value As Integer)
      m_Zahlungsfrist = Value
    End Set
  End Property

  Public Property Skontofrist() As Integer
    Get
      Return m_Skontofrist
    End Get
    Set(ByVal Value As Integer)
      m_Skontofrist = Value
    End Set
  End Property

  Public Property Skonto() As Double
    Get
      Return m_Skonto
    End Get
    Set(ByVal Value As Double)
      m_Skonto = Value
    End Set
  End Property

  Public Property FiBuKontonummer() As String
    Get
      Return m_FiBuKontonummer
    End Get
    Set(ByVal Value As String)
      m_FiBuKontonummer = Value
    End Set
  End Property

  Public Property GegenKonto() As String
    Get
      Return m_GegenKonto
    End Get
    Set(ByVal Value As String)
      m_GegenKonto = Value
    End Set
  End Property

  Public Property Bearbeiter() As String
    Get
      Return m_Bearbeiter
    End Get
    Set(ByVal Value As String)
      m_Bearbeiter = Value
    End Set
  End Property

  Public Property Briefanrede() As String
    Get
      Return m_Briefanrede
    End Get
    Set(ByVal Value As String)
      m_Briefanrede = Value
    End Set
  End Property

  Public Property zuHänden() As String
    Get
      Return m_zuHänden
    End Get
    Set(ByVal Value As String)
      m_zuHänden = Value
    End Set
  End Property

  ''' <summary>
  ''' Held as Integer although Nachlesen reads it through the string helper.
  ''' </summary>
  Public Property Bonität() As Integer
    Get
      Return m_Bonität
    End Get
    Set(ByVal Value As Integer)
      m_Bonität = Value
    End Set
  End Property

  Public Property Stundenlohn() As Double
    Get
      Return m_Stundenlohn
    End Get
    Set(ByVal Value As Double)
      m_Stundenlohn = Value
    End Set
  End Property

  Public Property LohnkostenProStunde() As Double
    Get
      Return m_LohnkostenProStunde
    End Get
    Set(ByVal Value As Double)
      m_LohnkostenProStunde = Value
    End Set
  End Property

  Public Property VerrechnungssatzProStunde() As Double
    Get
      Return m_VerrechnungssatzProStunde
    End Get
    Set(ByVal Value As Double)
      m_VerrechnungssatzProStunde = Value
    End Set
  End Property

#Region "Class internals"

  ''' <summary>
  ''' Protected so that derived classes overriding Nachlesen, AnlegenLeerSatz or Speichern can read
  ''' and write the same state. m_Gruppe and m_Nummer form the record key.
  ''' </summary>
  Protected m_Gruppe As AdrGruppe
  Protected m_Nummer As Integer
  Protected m_SuchName As String
  ''' <summary>
  ''' 0 means no subgroup. AnlegenLeerSatz then omits the column unless a subgroup label is also
  ''' set.
  ''' </summary>
  Protected m_UnterGruppe As Integer
  'Zusätzliche Daten
  Protected m_UnterGruppeBezeichnung As String
  'Daten der Adresse
  Protected m_Anrede As String
  Protected m_Name1 As String
  Protected m_Name2 As String
  Protected m_Strasse As String
  Protected m_Land As String
  Protected m_PLZ As String
  Protected m_Ort As String
  Protected m_Telefon As String
  Protected m_Fax As String
  Protected m_eMail As String
  Protected m_Handy As String
  'Bankdaten
  Protected m_Bankname As String
  Protected m_BLZ As Integer
  Protected m_BankKontoNummer As String
  Protected m_KontoInhaber As String
  Protected m_Bankeinzug As Boolean
  Protected m_Zahlungsfrist As Integer
  Protected m_Skontofrist As Integer
  Protected m_Skonto As Double
  Protected m_FiBuKontonummer As String
  Protected m_GegenKonto As String
  'Korrespondenz
  Protected m_Bearbeiter As String
  Protected m_Briefanrede As String
  Protected m_zuHänden As String
  'Bonität
  Protected m_Bonität As Integer
  'Verrechnung
  Protected m_Stundenlohn As Double
  Protected m_LohnkostenProStunde As Double
  Protected m_VerrechnungssatzProStunde As Double

#End Region

End Class
