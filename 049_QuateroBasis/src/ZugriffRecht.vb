' Answers permission questions for the current program user and supplies the current user and
' Mandant. In test or NetOnly mode, user and Mandant come from shared fields set through the
' write-only properties at the end; otherwise they are fetched from the hosting Access
' application. Berechtigt loads the user's ZugriffsRechte rows once into a shared Collection and
' answers each right from it. The maintenance routines give program users one granted row for
' every RechtID from 1 to MAXZUGRIFFSRECHTE. One Softwarehaus value skips every check and
' maintenance step.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Basis.Datenbank

Public Class ZugriffRecht
  Implements IZugriffRecht
#Region "Enum"
  ''' <summary>
  ''' Each value is the RechtID stored in ZugriffsRechte, so changing a number changes which
  ''' database row a right reads.
  ''' </summary>
  Public Enum ZurgriffsRechtTyp
    EKPreise_ansehen = 1
    EKPreise_bearbeiten = 2
    VKbearbeiten = 3
    Artikel_öffnen = 4
    Kasse = 5
    ''' <summary>
    ''' Kreditoren shares 37 with Rechnungseingang_Kreditoren and Debitoren shares 38 with
    ''' Offene_Posten, so each pair reads the same permission row.
    ''' </summary>
    Kreditoren = 37
    Debitoren = 38
    Administration = 8
    Zugriffrechte_bearbeiten = 9
    Benutzer_bearbeiten = 10
    Kasse_Storno = 11
    Wärmebedarfsberechnung = 12
    Heizkörper_Auslegung = 13
    Einrohr_Auslegung = 14
    Flächenauszug_Fußbodenheizung = 15
    Rohrnetzberechnung_Zweirohr = 16
    Brauchwasser_Berechnung = 17
    Abwasser_Berechnung = 18
    Adreß_Kundendatei = 19                      'Anzeige
    Adreß_Kundendatei_bearbeiten = 61           'neu Call History #90
    Artikel_Leistungstexte = 20
    DataNorm = 21
    Zusatzmodul_Kundendienst = 22
    MESS_Schnittstelle = 23
    Rapport_Regieaufträge = 24
    Energieberatung = 25
    Objektverwaltung_Auftragsbearbeitung = 26
    Planung_Projektierung = 27
    GAEB_Verarbeitung = 28
    Preisspiegel = 29
    Kalkulation_Überschußrechnung = 30
    Kalkulation_Deckungsbeitrag = 31
    Bestellung_Bestellüberwachung = 32
    Warenlogistik_Lagerführung = 33
    Aufmaßerfassung = 34
    Objektüberwachung_Baustellenfortschreibung = 35
    Statistik_Objektüberwachung = 36
    Rechnungseingang_Kreditoren = 37
    Offene_Posten = 38
    Kassenbuch_Zahlungsverkehr = 39
    Terminplaner = 40
    Personal_ansehen = 41
    Barcode_Verarbeitung = 42
    ProgrammeinstellungenÄndern = 43
    TabellenBearbeiten = 44
    Menü_Vorgabewerte = 45
    Auftragsbearbeitung_Löschen = 46
    Regieaufträge_Löschen = 47
    Kalkulation_Prüfen = 48
    KontrollAufmaßErstellen = 49
    ArbeitszeitenPrüfen = 50
    ArbeitszeitenAusdrucke = 51
    ArbeitszeitenErfassen = 52
    ArbeitszeitenAbschluss = 53
    Mareon_Webserver_Schnittstelle = 54
    EVROVANPocket = 55
    Notebook = 56
    FormularGestaltung = 57
    Profit_Info_Zentrum = 58
    ELO_Archivierung = 59
    Zeiterfassung_Neu = 60
    AdressenBearbeitenLöschen = 61              'neu Call History #90
    RechnungBearbeitungssperreAufheben = 62     'neu 4.2.1
    Mahnwesen = 63                              'neu 4.3
    FIBU = 64                                   'neu 4.3
    ABAonline = 65                              'neu 4.3
    Schnittstellen = 66
    TomTom = 67
    TomTomFahrzeuge = 68
    AdressenStapelButton = 69
    Dashboard = 70
    KIS = 71
    TerminplanerTermineVerändern = 72
    AdressenOutlookExport = 73
    AbfrageWizard = 74
    Docbox = 75
    ZUGFeRD = 76

    Kreditoren_ZahlungGesperrt_Setzen = 80      'neu 4.5.6
    Kreditoren_ZahlungGesperrt_Entfernen = 81   'neu 4.5.6

    Werkzeugverwaltung = 82
    ChefKnopf = 83
    MobZEGeraete = 84
    MobZEAdmintool = 85

    Artikel_Bearbeiten = 95
    Kundendienst_Bearbeiten = 96

    RechnungLöschen = 97
  End Enum
#End Region

#Region "Konstanten"
  Public Const ADMINISTRATOR = "Administrator"  'Name des Administrators
  ''' <summary>
  ''' Upper RechtID that the maintenance routines create rows for; enum values must stay at or below
  ''' it to be seeded.
  ''' </summary>
  Public Const MAXZUGRIFFSRECHTE = 200
  Public Const MANDANT_DEFAULT = 1
#End Region

#Region "Member"
  ''' <summary>
  ''' Used only in test or NetOnly mode; starts at the default Mandant 1 until CurrentMandant is
  ''' set.
  ''' </summary>
  Private Shared m_CurrentMandant As Integer = MANDANT_DEFAULT
  ''' <summary>
  ''' Used only in test or NetOnly mode; stays 0 until CurrentUserId is set.
  ''' </summary>
  Private Shared m_CurrentUserId As Integer
  ''' <summary>
  ''' Shared cache holding the key "UserID" plus one Boolean per right under the key "K" followed by
  ''' the RechtID, for example "K5" for Kasse.
  ''' </summary>
  Private Shared objRechteCol As Collection
#End Region

#Region "Methoden"
  Public Shared Function GetEvrovanKundenNummer() As Integer
    Return DbConnect.SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='EvrovanKundenNr'")
  End Function

#Region "GetCurrentUser"

  ''' <summary>
  ''' The user id set through CurrentUserId is returned only in test or NetOnly mode; in any other
  ''' mode it is ignored.
  ''' </summary>
  Public Shared Function GetCurrentUserID() As Integer
    If App.IsTest OrElse App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnly Then
      Return m_CurrentUserId
    End If
    Return App.AccessApplication.Run("GetCurrentUserID")
  End Function

  ''' <summary>
  ''' Builds a ProgBenutzer for the current id and fills it with Nachlesen before returning it.
  ''' </summary>
  Public Shared Function GetCurrentUser() As ProgBenutzer
    Dim ProgBen As New ProgBenutzer(GetCurrentUserID())
    ProgBen.Nachlesen()
    Return ProgBen
  End Function

  Public Function GetCurrentUserID_Interface() As Integer Implements IZugriffRecht.GetCurrentUserID
    Return GetCurrentUserID()
  End Function
#End Region

  Public Shared Function GetCurrentMandant() As Integer
    If App.IsTest OrElse App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnly Then
      Return m_CurrentMandant
    End If
    Return App.AccessApplication.Run("GetCurrentMandant")
  End Function

  ''' <summary>
  ''' Reads the display name from pm_Ressourcen, where the user id is the RessourceId.
  ''' </summary>
  Public Shared Function GetCurrentUserName() As String
    GetCurrentUserName = DbConnect.SqlConnector.DLookUp("Bezeichnung", "pm_Ressourcen", "RessourceId=" & GetCurrentUserID())
  End Function

  Public Shared Function GetCurrentMandantName() As String
    GetCurrentMandantName = DbConnect.SqlConnector.DLookUp("Bezeichnung", "Nummernkreise", "Mandant=" & GetCurrentMandant())
  End Function

  Public Shared Function IsDefaultMandant() As Boolean
    Return GetCurrentMandant() = MANDANT_DEFAULT
  End Function

  ''' <summary>
  ''' Returns a caption suffix such as " - Nord" for a Mandant named Nord, or an empty string when
  ''' only one Nummernkreis is active.
  ''' </summary>
  Public Shared Function GetMandantTitel() As String
    If Nummernkreise.MehrereNummernkreiseAktiviert = True Then
      Return " - " & GetCurrentMandantName()
    Else
      Return ""
    End If
  End Function


  ' Call History #43 Function die Administrator Rechte eines Users ermittelt
  Public Shared Function AdminRecht() As Boolean
    ' EVROVAN installations count as administrator without any lookup.
    If App.Softwarehaus = Quatero.ECompany.EVROVAN Then Return True
    ' In these modes the Administration right (8) from ZugriffsRechte decides instead of the
    ' Access application.
    If App.IsTest OrElse App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnly Then
      Return Berechtigt(ZurgriffsRechtTyp.Administration)
    End If
    ' Any error from the Access call is printed to the debug output and treated as no admin
    ' rights.
    Try
      Return App.AccessApplication.Run("Admin")  'Call History #152
    Catch ex As System.Exception
      Debug.Print("#ZugriffRecht.AdminRecht# " & ex.Message)
      Return False
    End Try
  End Function

  ' Call History #31
  Public Shared Function Berechtigt(ByVal nZugriffsRechtTyp As ZurgriffsRechtTyp) As Boolean
    ' Checks silently, without showing a message box on refusal.
    Return Berechtigt(nZugriffsRechtTyp, False)
  End Function

  ' Call History #31
  Public Shared Function Berechtigt(ByVal nZugriffsRechtTyp As ZurgriffsRechtTyp, ByVal NichtBerechtigtMeldung As Boolean) As Boolean
    If App.Softwarehaus = Quatero.ECompany.EVROVAN Then Return True

    Dim bLesen As Boolean = False
    Dim bZugriffErlaubt As Boolean

    ' The first call creates the cache; later calls reload it only when the current user id has
    ' changed, so edits to the same user's rights stay invisible until then.
    If objRechteCol Is Nothing Then
      bLesen = True
      objRechteCol = New Collection
    ElseIf objRechteCol("UserID") <> GetCurrentUserID() Then
      bLesen = True
    End If


    If bLesen = True Then

      ' All rows of the current user are fetched at once, so later checks need no further database
      ' access.
      Dim Data As DataTable = SqlConnect.GetData("SELECT Berechtigt,RechtID FROM ZugriffsRechte " &
                                                 "WHERE Nummer=" & GetCurrentUserID())
      ' The cache is emptied before "UserID" is re-added, because Collection.Add raises an error
      ' on an existing key; for the same reason, two rows with the same RechtID for one user make
      ' the load fail.
      objRechteCol.Clear()
      objRechteCol.Add(GetCurrentUserID(), "UserID")
      For Each row As DataRow In Data.Rows
        objRechteCol.Add(CBool(row("Berechtigt")), "K" & CInt(row("RechtID")))
      Next row

    End If

    bZugriffErlaubt = False

    ' A right with no row for the user counts as refused, as does a row with Berechtigt false.
    If objRechteCol.Contains("K" & CInt(nZugriffsRechtTyp)) Then
      bZugriffErlaubt = objRechteCol("K" & CInt(nZugriffsRechtTyp))
    End If

    ' The message names the right through its enum name, so renaming an enum member changes the
    ' text users see.
    If (NichtBerechtigtMeldung = True AndAlso bZugriffErlaubt = False) Then
      MsgBox("Sie haben keine Zugriffsberechtigung für " & System.Enum.GetName(GetType(ZurgriffsRechtTyp), nZugriffsRechtTyp) & vbNewLine & "Zugriffsrechte kann der Administrator vergeben.", MsgBoxStyle.Exclamation, "Zugriff verweigert")
    End If

    Berechtigt = bZugriffErlaubt
  End Function


  ''' <summary>
  ''' Lets callers through IZugriffRecht pass a plain Integer that is cast to the enum; any number
  ''' works, and one without a row is refused.
  ''' </summary>
  Public Function Berechtigt_Interface(ByVal nZugriffsRechtTyp As Integer) As Boolean Implements IZugriffRecht.Berechtigt
    Return Berechtigt(CType(nZugriffsRechtTyp, ZurgriffsRechtTyp))
  End Function

  Public Function Berechtigt_Interface(ByVal nZugriffsRechtTyp As Integer, ByVal NichtBerechtigtMeldung As Boolean) As Boolean Implements IZugriffRecht.Berechtigt
    Return Berechtigt(CType(nZugriffsRechtTyp, ZurgriffsRechtTyp), NichtBerechtigtMeldung)
  End Function

  ' Call History #31
  Public Shared Sub ReorgZugriffsRechteAuf200()
    ' Any failure is shown in full in a message box and the rest of the routine is skipped.
    Try
      ' First removes rows whose Nummer has no pm_Ressourcen entry or belongs to a resource that
      ' is not a program user.
      DbConnect.SqlConnector.RunSql("Delete From ZugriffsRechte Where Not Exists(Select RessourceID FROM  pm_Ressourcen WHERE [ZugriffsRechte].Nummer=pm_Ressourcen.RessourceID) Or Exists(Select RessourceID FROM  pm_Ressourcen WHERE [ZugriffsRechte].Nummer=pm_Ressourcen.RessourceID And pm_Ressourcen.IstProgBenutzer=0)")
      ' Finds program users with fewer than MAXZUGRIFFSRECHTE rows; if none exist, nothing more is
      ' done.
      Dim rstResult As DataTable = DbConnect.SqlConnector.GetData("SELECT [Nummer], count(*) as Anzahl FROM ZugriffsRechte Inner Join pm_Ressourcen on ([ZugriffsRechte].Nummer=pm_Ressourcen.RessourceID ) WHERe pm_Ressourcen.IstProgBenutzer<>0   Group by Nummer HAVING count(*) < " & MAXZUGRIFFSRECHTE)
      If rstResult.Rows.Count = 0 Then Exit Sub
      Dim dt As DataTable = DbConnect.SqlConnector.GetData("SELECT * FROM pm_Ressourcen WHERE IstProgBenutzer<>0")
      If dt.Rows.Count > 0 Then
        For Each row As DataRow In dt.Rows
          ' When any user is short of rows, every program user is checked id by id, and only
          ' missing RechtIDs are inserted as granted, so existing refusals stay as they are.
          For i As Integer = 1 To MAXZUGRIFFSRECHTE
            If NumLeer(DbConnect.SqlConnector.DLookUp("Nummer", "ZugriffsRechte", "Nummer=" & NZ(row("RessourceID")) & " AND RechtID=" & i)) Then
              DbConnect.SqlConnector.RunSql("INSERT INTO ZugriffsRechte (Nummer, RechtID, Berechtigt) VALUES(" & NZ(row("RessourceID")) & ", " & i & ", 1)")
            End If
          Next
        Next
      End If
    Catch ex As Exception
      MsgBox(ex.ToString)
    End Try
  End Sub

  ' Call History #31
  Public Shared Sub AddZugriffsRechteFürBenutzer(ByVal RessId As Integer)
    If App.Softwarehaus = Quatero.ECompany.EVROVAN Then Exit Sub
    If RessId <= 0 Then Exit Sub
    ' Existing rows are deleted first, so the user ends with exactly MAXZUGRIFFSRECHTE rows, all
    ' granted, and earlier refusals are lost.
    DeleteZugriffsRechteFürBenutzer(RessId)
    For i As Integer = 1 To MAXZUGRIFFSRECHTE
      DbConnect.SqlConnector.RunSql("INSERT INTO ZugriffsRechte (Nummer, RechtID, Berechtigt) VALUES(" & RessId & ", " & i & ", 1)")
    Next
  End Sub

  ' Call History #31
  Public Shared Sub DeleteZugriffsRechteFürBenutzer(ByVal RessId As Integer)
    DbConnect.SqlConnector.RunSql("DELETE FROM ZugriffsRechte WHERE Nummer= " & RessId)
  End Sub

  ' Call History #31
  Public Shared Sub CheckAdminRechte()
    If App.Softwarehaus = Quatero.ECompany.EVROVAN Then Exit Sub
    ' Ids of 0 or below mean no administrator was found, and the routine stops.
    Dim lngRessIdAdmin As Integer = ProgBenutzer.GetAdministratorRessID()
    If lngRessIdAdmin <= 0 Then Exit Sub
    Dim adm As New ProgBenutzer(lngRessIdAdmin)
    ' Counts only granted rows, so a single refused right is enough to trigger the refill below.
    Dim nZugriffsRechte As Integer = DbConnect.SqlConnector.DCount("Nummer", "ZugriffsRechte", "Berechtigt=1 And Nummer=" & adm.RessourceID)
    If nZugriffsRechte < MAXZUGRIFFSRECHTE Then
      adm.AddZugriffsRechteFürBenutzer()
    End If
  End Sub

  ' Call History #43 Function zur Verwaltung der Berechtigung
  Public Shared Function BenutzerAnmelden() As Boolean
    ' Reports True only when the login dialog closes with OK; any other result counts as a failed
    ' login.
    Dim frm As New frmAnmeldung()
    If frm.ShowDialog() = DialogResult.OK Then Return True
    Return False
  End Function
#End Region
  ''' <summary>
  ''' Used in place of the Access application's user id only in test or NetOnly mode.
  ''' </summary>
  Public Shared WriteOnly Property CurrentUserId() As Integer
    Set(ByVal value As Integer)
      m_CurrentUserId = value
    End Set
  End Property

  ''' <summary>
  ''' Used in place of the Access application's Mandant only in test or NetOnly mode.
  ''' </summary>
  Public Shared WriteOnly Property CurrentMandant() As Integer
    Set(ByVal value As Integer)
      m_CurrentMandant = value
    End Set
  End Property
End Class
