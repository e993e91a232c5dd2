' Books time-recording entries as cost rows in Projekt_Kostenstellen and links each time-recording
' record to its cost row. Buchen is the entry point: it asks ProjektSchonInKSÜW whether the record
' in BuchungLinkTabelle is already linked to a cost row, and only when it is not, calls AddSatz to
' insert the cost row. AddSatz gets the next running number from GetNewLfdNr and returns it, and
' Buchen then writes Art, ProjektNr and that number into the link table. All queries share the
' connection from ZeitErfConnect.SqlConnector, and the public properties must be set before Buchen
' is called.
Imports Quatero.Basis.Forms

''' <summary>
''' Daten dieser Klasse werden vom Lohnprogramm erfaßt und
''' im Projekt-Controlling (KÜ) gebucht (Projekt_Kostenstellen).
''' </summary>
Public Class ZeitErfKostenüberwachung

#Region "Klasseneigenschaften"
  Public Property ZF_SatzID As Long
  Public Property ProjektArt As String
  Public Property ProjektNr As String
  Public Property Kostenstelle As String

  Public Property NettoPreis As Double
  Public Property BruttoPreis As Double
  Public Property Menge As Double

  Public Property Bemerkung As String

  Public Property PersonalID As Integer

  Public Property BuchungsDatum As Date
  Public Property BuchungLinkTabelle As String
  Public Property AusstattungAdrNummer As Integer

  Public Const Kostenart_Lohn = 0
  Public Const Kostenart_Sonderleistung = 5

#End Region

  ''' <summary>
  ''' Returns True only after a new cost row was added and the link row was written. When a linked
  ''' cost row already exists, nothing is inserted or updated.
  ''' </summary>
  Public Function Buchen() As Boolean

    Dim ProjektDaten As New DataTable

    ' The True flag makes the lookup return the linked Projekt_Kostenstellen rows in ProjektDaten,
    ' so row 0 can be compared with the current ProjektArt and ProjektNr.
    If ProjektSchonInKSÜW(BuchungLinkTabelle, ZF_SatzID, ProjektDaten, True) Then
      'Projekt bereits als Kosten erfaßt
      If ProjektDaten.Rows(0)("Art") <> ProjektArt Or ProjektDaten.Rows(0)("ProjektNr") <> ProjektNr Then
        Buchen = True
      End If
    Else

      'Daten in Projekt_Kostenstellen übertragen
      Dim LfdNummerKosten = AddSatz(ProjektArt, ProjektNr, Kostenstelle, 0, NettoPreis, BruttoPreis, Menge, "ZE: " & ZeitErfAllgemein.GetSuchname(PersonalID, 4) & " " & Bemerkung, PersonalID, IIf(BuchungLinkTabelle = "ZF_OÜ_Link" Or BuchungLinkTabelle = "Projekt_KST_AusstattungVerknüpfung", Kostenart_Lohn, Kostenart_Sonderleistung), BuchungsDatum)

      ' AddSatz returns 0 when its checks reject the entry, or when an exception occurs before the
      ' new number is assigned, so no link is written in those cases.
      If LfdNummerKosten > 0 Then
        'Zeiterfassung mit Datensatz der Projekt_Kostenstellen verbinden
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon

        Dim strSqlUpdate As String
        'ist Satz bereits verknüpft ?

        If ZeitErfAllgemein.GetDataAvailable(BuchungLinkTabelle, "SatzID=" & ZF_SatzID) Then
          strSqlUpdate = "UPDATE " & BuchungLinkTabelle & " SET Art = @Art," & _
                        "ProjektNr = @ProjektNr," & _
                        "LfdNr = @intLfdNr " & _
                        "Where SatzID = " & ZF_SatzID

        Else

          strSqlUpdate = "INSERT INTO " & BuchungLinkTabelle & " (Art,ProjektNr,LfdNr,AdrGruppe,AdrNummer,Ausstattung) VALUES (@Art,@ProjektNr,@LfdNr,@AdrGruppe,@AdrNummer,@Ausstattung)"
        End If

        cmd.CommandText = strSqlUpdate

        ' The UPDATE text uses @intLfdNr and the INSERT text uses @LfdNr. Both are bound to the
        ' same number, so whichever statement was chosen finds its placeholder.
        cmd.Parameters.AddWithValue("@Art", ProjektArt)
        cmd.Parameters.AddWithValue("@ProjektNr", ProjektNr)
        cmd.Parameters.AddWithValue("@intLfdNr", LfdNummerKosten)
        cmd.Parameters.AddWithValue("@LfdNr", LfdNummerKosten)

        ' The address and equipment columns are bound only for the equipment link table. For this
        ' table ProjektNr is also stored as Ausstattung.
        If BuchungLinkTabelle = "Projekt_KST_AusstattungVerknüpfung" Then
          cmd.Parameters.AddWithValue("@AdrGruppe", 1)
          cmd.Parameters.AddWithValue("@AdrNummer", AusstattungAdrNummer)
          cmd.Parameters.AddWithValue("@Ausstattung", ProjektNr)
        End If

        cmd.ExecuteNonQuery()
        Return True
      End If
    End If

    Return False

  End Function

  ''' <summary>
  ''' gibt True zurück, wenn Projekt schon in KÜ-Buchungen vorhanden (aufgrund
  ''' Verbindung zu ZF_OÜ_Link)
  ''' ZF_SatzID = ID aus Zeiterfassungstabelle der RessID
  ''' </summary>
  ''' <param name="LinkTabelle">Tabelle aus der die ZF_SatzID kommt (ZF_OÜ_Link bzw. Projekt_KST_AusstattungsVerknüpfung)</param>
  ''' <param name="ZF_SatzID">ID aus Zeiterfassungstabelle der RessID</param>
  ''' <param name="dt">Liefert die Daten der Projektkosten zurück</param>
  ''' <param name="ObjektüberwachungsdatenLiefern">Wenn TRUE werden die Daten der Projekt-Objektüberwachung geliefert.</param>
  Private Function ProjektSchonInKSÜW(ByVal LinkTabelle As String, ByVal ZF_SatzID As Integer, Optional ByRef dt As DataTable = Nothing, Optional ByVal ObjektüberwachungsdatenLiefern As Boolean = False) As Boolean

    ' Builds one of two queries from the link table name. With ObjektüberwachungsdatenLiefern the
    ' link table is joined to Projekt_Kostenstellen on Art, ProjektNr and LfdNr, so only link rows
    ' with an existing cost row count. Without it, only the link table is searched for the SatzID.
    Dim strSqlCommand As String
    Dim cmd As New SqlClient.SqlCommand
    cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon

    Dim dtÜ As New DataTable

    If ObjektüberwachungsdatenLiefern Then
      strSqlCommand = "SELECT PK.* FROM Projekt_Kostenstellen as PK," & LinkTabelle & " as LT WHERE(SatzID = " & ZF_SatzID & " And LT.Art = PK.Art And LT.ProjektNr = PK.ProjektNr And (LT.LfdNr = PK.LfdNr))"
      cmd.CommandText = strSqlCommand

      dtÜ = ZeitErfConnect.SqlConnector.GetData(cmd)
      ' dt is filled only in the joined case; in the other case the caller's table is left as it
      ' was.
      dt = dtÜ
    Else
      strSqlCommand = "SELECT " & LinkTabelle & ".* FROM " & LinkTabelle & " WHERE SatzID=" & ZF_SatzID
      cmd.CommandText = strSqlCommand

      dtÜ = ZeitErfConnect.SqlConnector.GetData(cmd)
    End If

    Return IIf(dtÜ.Rows.Count > 0, True, False)

  End Function

  ''' <summary>
  ''' Satz in Projekt_Kostenstellen hinzufügen
  ''' </summary>
  Private Function AddSatz(ByVal ProjArt As String, ByVal ProjNr As String, ByVal Kostenstelle As String,
                           ByVal ArtikelIdent As Long, ByVal NettoEinzelpreis As Double, ByVal BruttoEinzelpreis As Double,
                           ByVal Menge As Double, ByVal Bemerkung As String, ByVal RessID As Long, ByVal Kostenart As Byte,
                         Optional ByVal DatumBuchung As Date = Nothing, Optional ByVal Bestellwesen_KopfNr As String = "",
                         Optional ByVal Bestellwesen_LfdNr As Integer = 0, Optional ByVal KD_AdrGruppe As Integer = 0,
                         Optional ByVal KD_AdrNummer As Integer = 0, Optional ByVal KD_Ausstattung As Integer = 0,
                         Optional ByVal Regie_KopfNummer As String = "") As Integer

    ' Stays 0 until the cost row is inserted, so the Catch returns 0 for failures before the
    ' insert and the new number for failures after it.
    Dim intKstTabLfdNr As Integer
    Try
      ' This check uses the instance's ProjektNr, while the Kostenstelle check below uses the
      ' parameter, because the parameter shadows the property.
      If ProjektNr = "" Then
        EvrovanMsgBox.Show("Buchen eines Satzes ohne Projektnummer nicht möglich!", EvrovanMsgBoxStyle.ButtonOKOnly)
        Return 0
      End If

      If Kostenstelle = "" Then
        EvrovanMsgBox.Show("Buchen ohne Kostenstelle nicht möglich!", EvrovanMsgBoxStyle.ButtonOKOnly)
        Return 0
      End If

      'Kostensatz anfügen
      Dim cmd As New SqlClient.SqlCommand
      cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon

      Dim SqlCommand As String = "INSERT INTO Projekt_Kostenstellen ([Art],[ProjektNr],[LfdNr]," &
                                 "[BuchungsDatum],[DatumString],[KST],[Kostenart],[Einzelpreis]," &
                                 "[BruttoEinzelpreis],[Bemerkung],[RessID],[Menge],[ArtikelIdent]) " &
                                 "VALUES (@Art,@ProjektNr,@LfdNr,@BuchungsDatum,@DatumString,@KST,@Kostenart," &
                                 "@Einzelpreis,@BruttoEinzelpreis,@Bemerkung,@RessID,@Menge,@ArtikelIdent)"

      cmd.CommandText = SqlCommand

      ' An omitted date arrives as the default Date value and is replaced by today.
      If DatumBuchung = Nothing Then
        DatumBuchung = Date.Today
      End If
      ' Truncates the project number to 10 characters before numbering, e.g. "ABCDEFGHIJKL"
      ' becomes "ABCDEFGHIJ". The running number is therefore computed for the same key that is
      ' stored.
      If ProjNr.Length > 10 Then ProjNr = ProjNr.Remove(10)

      Dim intNeueLfdNr As Integer = GetNewLfdNr(ProjArt, ProjNr)

      cmd.Parameters.AddWithValue("@Art", ProjArt)
      cmd.Parameters.AddWithValue("@ProjektNr", ProjNr)
      cmd.Parameters.AddWithValue("@LfdNr", intNeueLfdNr)
      cmd.Parameters.AddWithValue("@BuchungsDatum", DatumBuchung)
      ' Stores the date a second time as text in day.month.year form, e.g. the 5th of March
      ' becomes "05.03." followed by the four-digit year.
      cmd.Parameters.AddWithValue("DatumString", DatumBuchung.ToString("dd.MM.yyyy"))
      cmd.Parameters.AddWithValue("@KST", Kostenstelle)
      cmd.Parameters.AddWithValue("@Kostenart", Kostenart)
      cmd.Parameters.AddWithValue("@Einzelpreis", NettoEinzelpreis)
      cmd.Parameters.AddWithValue("@BruttoEinzelpreis", BruttoEinzelpreis)
      cmd.Parameters.AddWithValue("@Bemerkung", Bemerkung)
      cmd.Parameters.AddWithValue("@RessID", RessID)
      cmd.Parameters.AddWithValue("@Menge", Menge)
      cmd.Parameters.AddWithValue("@ArtikelIdent", ArtikelIdent)

      cmd.ExecuteNonQuery()

      'KSTLfdNr übertragen
      intKstTabLfdNr = intNeueLfdNr
      ' cmd2 is shared by the order-system link and the time-recording link, so both can be
      ' written in one call.
      Dim cmd2 As New SqlClient.SqlCommand
      cmd2.Connection = ZeitErfConnect.SqlConnector.GetSqlCon

      'Wenn Kostensatz aus Bestellwesen stammt: Verknüpfung BW-KSTW
      If Bestellwesen_KopfNr <> "" Then
        'Link anfügen
        cmd2.CommandText = "INSERT INTO Bestellwesen_OÜ_Link(KopfNummer,LaufendeNummer,Art,ProjektNr,LfdNr) " &
          "VALUES(@KopfNummer," & Bestellwesen_LfdNr & ",@Art,@ProjektNr," & intKstTabLfdNr & ")"
        cmd2.Parameters.AddWithValue("@KopfNummer", Bestellwesen_KopfNr)
        cmd2.Parameters.AddWithValue("@Art", ProjArt)
        cmd2.Parameters.AddWithValue("@ProjektNr", ProjNr)
        cmd2.ExecuteNonQuery()
      End If

      'Wenn Kostensatz aus Zeiterfassung stammt: Verknüpfung RESSID-KSTW
      If Regie_KopfNummer <> "" Then
        'Link anfügen
        cmd2.Parameters.Clear()
        cmd2.CommandText = "INSERT INTO Kleinteil_OÜ_Link(RegieNummer,Art,ProjektNr,LfdNr) " &
          "VALUES(@RegieNummer,@Art,@ProjektNr," & intKstTabLfdNr & ")"
        cmd2.Parameters.AddWithValue("@RegieNummer", Regie_KopfNummer)
        cmd2.Parameters.AddWithValue("@Art", ProjArt)
        cmd2.Parameters.AddWithValue("@ProjektNr", ProjNr)

        cmd2.ExecuteNonQuery()
      End If

      'Wenn Kostensatz aus Kundendienst stammt.
      If KD_AdrGruppe > 0 And KD_AdrNummer > 0 And KD_Ausstattung > 0 Then
        'Verknüpfung KD-KSTW
        If WatungsvertragZuProjekt(ProjArt, KD_Ausstattung, intKstTabLfdNr, KD_AdrGruppe, KD_AdrNummer, KD_Ausstattung) = False Then
          'Wartungsvertrag noch nicht zu Projekt verknüpft.
          'Verknüpfung KD-KSTW anfügen
          Dim cmd4 As New SqlClient.SqlCommand
          cmd4.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
          cmd4.CommandText = "INSERT INTO Projekt_KST_AusstattungVerknüpfung " &
                             "(Art,ProjektNr,LfdNr,AdrGruppe,AdrNummer,Ausstattung) " &
                             "VALUES (@Art,@ProjektNr,@LfdNr,@AdrGruppe,@AdrNummer,@Ausstattung"
          cmd4.Parameters.AddWithValue("@Art", ProjArt)
          cmd4.Parameters.AddWithValue("@ProjektNr", KD_Ausstattung)
          cmd4.Parameters.AddWithValue("@LfdNr", intKstTabLfdNr)
          cmd4.Parameters.AddWithValue("@AdrGruppe", KD_AdrGruppe)
          cmd4.Parameters.AddWithValue("@AdrNummer", KD_AdrNummer)
          cmd4.Parameters.AddWithValue("@Ausstattung", KD_Ausstattung)
        End If
      End If

      Return intKstTabLfdNr

    Catch ex As Exception
      Return intKstTabLfdNr
    End Try

  End Function

  ''' <summary>
  ''' Sucht einen Wartungsvertrag mit dem Projekt / der Kostenstelle
  ''' verknüpft ist
  ''' </summary>
  Private Function WatungsvertragZuProjekt(ByVal ProjArt As String, ByVal strProjektNr As String, ByVal LfdNr As Integer, Optional ByRef AdrGruppe As Integer = Nothing, Optional ByRef AdrNummer As Integer = Nothing, Optional ByRef Ausstattung As Integer = Nothing) As Boolean

    ' Looks up the equipment link row by Art, ProjektNr and LfdNr. When a row is found, its first
    ' row's AdrGruppe, AdrNummer and Ausstattung are written back through the ByRef parameters and
    ' True is returned.
    Dim dt As New DataTable
    Dim cmd As New SqlClient.SqlCommand
    cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
    cmd.CommandText = "SELECT * FROM Projekt_KST_AusstattungVerknüpfung WHERE " &
                      "Art=@Art AND ProjektNr=@ProjektNr AND " &
                      "LfdNr=" & LfdNr
    cmd.Parameters.AddWithValue("@Art", ProjArt)
    cmd.Parameters.AddWithValue("@ProjektNr", strProjektNr)

    dt = ZeitErfConnect.SqlConnector.GetData(cmd)
    If dt.Rows.Count > 0 Then
      'Wartungsvertrag ist bereits Projekten zugeordnet, darum davon ausgehen,
      'dass zu dieser Kostenposition auch bereits ein Projekt hinzugefügt wurde.
      AdrGruppe = dt.Rows(0)("AdrGruppe")
      AdrNummer = dt.Rows(0)("AdrNummer")
      Ausstattung = dt.Rows(0)("Ausstattung")
      Return True
    End If

    Return False

  End Function

  Private Function GetNewLfdNr(ByVal ProjArt As String, ByVal ProjektNr As String) As Integer
    'Aktuell größte Laufende Nummer bereits eingetragener Kosten zurückgeben
    Dim intLfdNrMax As Integer

    ' Takes the highest LfdNr stored for this Art and ProjektNr and adds 1; for existing numbers
    ' 1, 2 and 7 the result is 8. Apostrophes are doubled so the values can sit inside the quoted
    ' SQL literals.
    intLfdNrMax = ZeitErfConnect.SqlConnector.DMax("LfdNr", "Projekt_Kostenstellen", "(Art='" & Replace(ProjArt, "'", "''") & "') AND (ProjektNr='" & Replace(ProjektNr, "'", "''") & "')") + 1

    Return intLfdNrMax
  End Function
End Class
