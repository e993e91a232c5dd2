' Decides whether the current project or Regie transaction may be booked into the debtor ledger,
' and builds the question the form shows. Setting AktVorgang drives everything: it stores the
' transaction, copies its external remark into the form, and runs CheckDebitoren against the
' debtor tables. It then shows the resulting question and debtor remark, and locks the debtor
' booking option if the invoice is already posted to Fibu. InfoTextProjektverwaltungBuchen reads
' the stored transaction, so it needs AktVorgang set first. InfoTextKundenstatistikBuchen builds
' its overwrite question from the row Adr_Statistik_Vorhanden finds in the address statistics.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.ProjektRegieauftrag.Basis
Public Class frmProjektRegieBuchenFrage


  ''' <summary>
  ''' Backing field for AktVorgang; only the property setter writes it, and
  ''' InfoTextProjektverwaltungBuchen reads it back through the property.
  ''' </summary>
  Dim objAktVorgang As IVorgangBuchungsdaten
  Public Property AktVorgang() As IVorgangBuchungsdaten
    Get
      Return objAktVorgang
    End Get
    Set(ByVal value As IVorgangBuchungsdaten)
      Dim strFrageString As String = ""
      Dim strBemerkungDebi As String = ""
      Dim blnInFibuGebucht As Boolean
      Dim ExterneBemerkung As String = ""

      objAktVorgang = value

      ' Buchungsdaten in Form übertragen
      Me.ExterneBemerkung.Text = value.ExterneBemerkung

      ' The transaction's SonstKey is passed as the invoice number and AuftragNr as the order
      ' number; the question text, debtor remark and posted flag come back through the ByRef
      ' arguments.
      CheckDebitoren(value.SonstKey, value.AuftragNr, strFrageString, strBemerkungDebi, blnInFibuGebucht, ExterneBemerkung)
      ' Wenn bereits in die Fibu gebucht
      If blnInFibuGebucht = True Then
        EvrovanMsgBox.Show("Rechnung wurde bereits von den Debitoren in die Finanzbuchhaltung übernommen und kann deshalb in den Debitoren nicht mehr verändert werden!", EvrovanMsgBoxStyle.ButtonOKOnly)
        Me.blnBucheDebitoren.Checked = False
        Me.blnBucheDebitoren.Enabled = False
      End If

      Me.strTextDebitorenBuchen.Text = strFrageString
      Me.DebiBemerkung.Text = strBemerkungDebi

    End Set
  End Property

  Private Sub cmdBuchen_Click(sender As Object, e As EventArgs) Handles cmdBuchen.Click
  End Sub

  ''' <summary>
  ''' Looks up the first Adressenstatistik row for a transaction type and invoice number; on a hit
  ''' it copies date, net amount and description into the ByRef arguments and returns True.
  ''' </summary>
  Function Adr_Statistik_Vorhanden(ByVal VorgangsTyp As Integer, ByVal RechnungsNr As String, _
          ByRef Datum As Date, _
          ByRef Netto As Double, _
          ByVal Brutto As Double, _
          ByRef Bezeichnung As String) As Boolean

    ' Prüfen ob die Rechnungsnr. in der Adressenstatistik vorhanden ist
    Dim objRe As DataRow
    Dim ds As DataSet
    ' Single quotes in the invoice number are doubled so the SQL literal stays intact, e.g. O'Neil
    ' becomes O''Neil; VorgangsTyp is an Integer and is concatenated as is.
    ds = Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.OpenDataset(Quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu, "SELECT * FROM Adressenstatistik WHERE VorgangsTyp=" & _
                                                        VorgangsTyp & " AND RechnungsNr='" & Replace(RechnungsNr, "'", "''") & "'")
    ' With no matching row the function returns False and leaves the caller's Datum, Netto and
    ' Bezeichnung untouched.
    If ds.Tables(0).Rows.Count = 0 Then
      Adr_Statistik_Vorhanden = False
    Else
      ' Projektdatensatz in Variable schreiben
      objRe = ds.Tables(0).Rows(0)

      ' Wenn valides Datum
      If Not IsDBNull(objRe.Item("Datum")) Then
        Datum = CDate(objRe.Item("Datum"))
      Else
        ' A missing date is replaced by a fixed fallback date rather than left unset.
        Datum = DateSerial(1899, 12, 30)
      End If
      ' Wenn valider Nettobetrag
      If IsDBNull(objRe.Item("Netto")) Then
        ' Null amounts become 0 so later formatting always gets a number.
        Netto = 0
      Else
        Netto = CDbl(objRe.Item("Netto"))

      End If
      ' Wenn valider Bruttobetrag
      If IsDBNull(objRe.Item("Brutto")) Then
        Brutto = 0
      Else
        Brutto = CDbl(objRe.Item("Brutto"))

      End If
     
      ' Bezeichnung des Projekts
      Bezeichnung = objRe.Item("Bezeichnung").ToString

      objRe = Nothing
      Adr_Statistik_Vorhanden = True
    End If


  End Function

  ''' <summary>
  ''' Builds the question whether the current amount goes into project management, choosing the
  ''' amount label from the transaction's order status.
  ''' </summary>
  Private Function InfoTextProjektverwaltungBuchen() As String
    Dim strBetrag As String
    Const cText As String = "Soll der aktuelle {0} von {1} in die Projektverwaltung übernommen werden?"

    ' Any runtime error, e.g. when AktVorgang is Nothing, jumps to the handler, which continues at
    ' the statement after the failing one.
    On Error GoTo LProjektverwaltung

    ' Formatted with thousands grouping and two decimals in the current culture, e.g. 1234.5
    ' becomes 1,234.50 under an English culture and 1.234,50 under a German one.
    strBetrag = Format(AktVorgang.Endbetrag, "#,##0.00")

    ' A declined offer matches here, does nothing and leaves the If block, so the function returns
    ' the empty string further down.
    If AktVorgang.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.Angebotsabsage Then

    ElseIf AktVorgang.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
      Return String.Format(cText, "Abschlagsrechnungsbetrag", strBetrag)

    ElseIf AktVorgang.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Then
      Return String.Format(cText, "Gutschriftsbetrag", strBetrag)

    ElseIf AktVorgang.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
      Return String.Format(cText, "Schlussrechnungsbetrag", strBetrag)

    ElseIf AktVorgang.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Or AktVorgang.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Then
      Return String.Format(cText, "Angebotsbetrag", strBetrag)

    ElseIf AktVorgang.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
      Return String.Format(cText, "Auftragsbetrag", strBetrag)

    ElseIf AktVorgang.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Or _
           AktVorgang.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.RegieAuftrag Then
      Return String.Format(cText, "Rechnungsbetrag", strBetrag)

    Else
      Return String.Format(cText, "Rechnungsbetrag", strBetrag)
    End If

    ' Reached only after the Angebotsabsage branch, or after an error has been resumed past a
    ' Return.
    Return ""

LProjektverwaltung:
    Resume Next
  End Function

  ''' <summary>
  ''' Returns an overwrite question when the address statistics already hold an entry for this
  ''' transaction type and invoice number, otherwise an empty string.
  ''' </summary>
  Private Function InfoTextKundenstatistikBuchen(Status As Integer, Brutto As Double, Optional VorgangsTyp As Integer = 0, Optional RechnungsNr As String = "", Optional Bezeichnung As String = "") As String
    Dim strInfo As String
    Dim DatestatistikRechnung As Date

    Dim NettoStatistikRechnung, BruttoStatistikRechnung As Double
    On Error GoTo LKundenstatistik

    'Strings initialisieren
    Dim strRechnung As String = ""
    ' The statistics date and gross amount are read into locals only to build the message; the
    ' found description goes into strRechnung.
    If Adr_Statistik_Vorhanden(VorgangsTyp, RechnungsNr, DatestatistikRechnung, NettoStatistikRechnung, BruttoStatistikRechnung, strRechnung) Then

      ' The default subject is "Die" plus the status text; the three cases below replace it.
      strInfo = "Die " & Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.AB_GetStringFromStatus(Status)

      If Status = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
        ' For a progress invoice the subject is dropped, so the message starts directly with "
        ' wurde am".
        strInfo = ""
      ElseIf Status = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Or Status = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Then
        strInfo = "Das Angebot"
      ElseIf Status = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Or Status = evrovanProjektauftrag.TypAuftragStatus.RegieAuftrag Then
        strInfo = "Der Regieauftrag"
      End If

      ' The date is turned into text by the default conversion, and the amount is shown with two
      ' decimals plus the house currency name from ProgVars.
      strInfo = strInfo & " wurde am " & DatestatistikRechnung & " mit " & Format(BruttoStatistikRechnung, "#,##0.00") & " " & _
           ProgVars().HauswährungBez() & " gebucht! Wollen Sie überschreiben?"
      Bezeichnung = strRechnung
      Return strInfo
    Else
      ' An empty result tells the caller no statistics entry exists, so there is nothing to
      ' overwrite.
      Return ""
    End If

LKundenstatistik:
    Resume Next
  End Function

  ''' <summary>
  ''' Checks whether an invoice number can be taken over into debtors for an order. It returns True
  ''' for a new number or one already booked for this order (overwrite question), and False when
  ''' another order owns it. The result flag and all ByRef outputs describe that outcome.
  ''' </summary>
  Public Function CheckDebitoren(ByVal RechSt As String, ByVal AuftragNr As String, ByRef FrageString As String, _
                                  ByRef BemerkungDebi As String, ByRef InFibuGebucht As Boolean, ByRef ExterneBemerkung As String) As Boolean
    Dim RechBetrag As String
    Dim RechDatum As String
    '----------------------------------------------------------------------------------------
    Dim RechBeschreibung As String
    Dim blnSchlussRechNrVorhanden As Boolean = False
    Dim strSQL As String
    Dim ExistVorgNr As Boolean = True
    Dim ExistAufNr As Boolean = True

    Dim strAufNr As String
    ' A copy of the invoice number used only in the message texts.
    strAufNr = RechSt
    ' The outputs are reset first, so branches that do not assign them report empty texts.
    FrageString = ""
    BemerkungDebi = ""

    CheckDebitoren = False
    Dim dsAuftrgDebi As DataSet

    ' With a non-empty invoice number the debtor view joined to its bookings is searched.
    ' Otherwise the Auftrag_Debitoren table is used, which has its own column names (Brutto,
    ' InFibuGebucht, AufNr).
    If RechSt <> "" Then
      Dim blnExistRechNr As Boolean = True
      ' The first query requires invoice number and order number to match, limited to bookings
      ' whose KontoEvrovan is final or progress invoice.
      dsAuftrgDebi = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT dv.RechNr, dv.FibuGebucht, dv.VorgNr, dv.RechBetrag, dv.RechDatum, b.Bemerkung " & _
                                 "FROM DebiVerwView As dv " & _
                                 "INNER JOIN DebiVerw_Buchungen As b ON " & _
                                 " b.RechNr=dv.RechNr " & _
                                 "WHERE dv.RechNr='" & RechSt.Replace("'", "''") & "' " & _
                                 "AND (b.[KontoEvrovan] = 'Schlussrechnung' " & _
                                 "OR b.[KontoEvrovan] = 'Abschlagrechnung') " & _
                                 "AND dv.VorgNr='" & AuftragNr.Replace("'", "''") & "'")

      If dsAuftrgDebi.Tables(0).Rows.Count = 0 Then
        'Rechnungsnummer ist noch nicht vorhanden, Vorgangsnummer ist noch nicht vorhanden

        ' Fibu analog buchen
        ' nachsehen ob Rechnungsnummer bereits für einen anderen Auftrag vergeben wurde
        dsAuftrgDebi = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT dv.RechNr, dv.FibuGebucht, dv.VorgNr , b.Bemerkung " & _
                                                            "FROM DebiVerwView As dv " & _
                                                            "INNER JOIN DebiVerw_Buchungen As b ON " & _
                                                            " b.RechNr=dv.RechNr " & _
                                                            "WHERE dv.RechNr='" & RechSt.Replace("'", "''") & "' " & _
                                                            "AND (b.[KontoEvrovan] = 'Schlussrechnung' " & _
                                                            "OR b.[KontoEvrovan] = 'Abschlagrechnung')")
        If dsAuftrgDebi.Tables(0).Rows.Count = 0 Then
          ' Example: invoice R-100 found nowhere, so the user is asked to take it over, the result
          ' is True and nothing counts as posted.
          FrageString = "Soll die Rechnung " & RechSt & " in Debitoren übernommen werden?"
          CheckDebitoren = True
          InFibuGebucht = False

        Else
          '### Ab hier
          ' Projektdatensatz in Variable schreiben
          With dsAuftrgDebi.Tables(0).Rows(0)
            ' Example: R-100 exists for order A-9 while A-7 is being booked, so the message names
            ' A-9 and the result is False. Remark and posted flag come from the first joined row
            ' only.
            FrageString = "Die Rechnungsnummer " & strAufNr & " ist bereits durch Projekt " & _
             .Item("VorgNr").ToString & " vergeben, wählen Sie bitte eine andere Rechnungsnummer!" & ControlChars.CrLf & ControlChars.CrLf & _
             "Die Rechnung wurde nicht in Offene Posten gebucht!"
            BemerkungDebi = .Item("Bemerkung").ToString
            InFibuGebucht = CBool(.Item("FibuGebucht"))
          End With

          CheckDebitoren = False
          '### Bis hier
        End If

      Else
        ' Exact match for this order: amount and date of the existing invoice are put into the
        ' overwrite question, and the result stays True so the caller may overwrite.
        With dsAuftrgDebi.Tables(0).Rows(0)
          RechBetrag = .Item("RechBetrag")
          RechDatum = .Item("RechDatum")
          FrageString = "Für " & AuftragNr & " besteht bereits eine Rechnung " & strAufNr & _
           " vom " & RechDatum & " über " & Format(RechBetrag, "#,##0.00") & " " & ProgVars().HauswährungBez() & "! Wollen Sie überschreiben?"
          BemerkungDebi = .Item("Bemerkung").ToString
          InFibuGebucht = CBool(.Item("FibuGebucht"))
        End With

        CheckDebitoren = True
      End If

      dsAuftrgDebi = Nothing

    Else

      ' Bei der linken Check Prozedur, ist die RechNr vorhanden,vergleichen ob die AuftragsNr belegt ist FALSE bei schon vorhanden TRUE fall nicht vorhanden
      ' Wenn nicht dann vergleichen ob die Rechnungsnummer vergeben wurde nur in der aktuellen Sql und dann aus der Fibu
      dsAuftrgDebi = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * " & _
                                               "FROM Auftrag_Debitoren WHERE AufNr='" & AuftragNr.Replace("'", "''") & _
                                               "' AND RechNr='" & RechSt.Replace("'", "''") & "'")

      If dsAuftrgDebi.Tables(0).Rows.Count = 0 Then
        'Rechnungsnummer ist noch nicht vorhanden, Öffentliche Rechnung da Aufrags -und Rechnungsnummer ungleich der aktuellen Auftragsnummer
        ' AufNr und RechNr vergleichen , wenn nicht vorhanden testen ob RechNr getroffen hast ungleich der vergleichenen RechNr
        dsAuftrgDebi = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * " & _
                                                 "FROM Auftrag_Debitoren WHERE RechNr='" & RechSt.Replace("'", "''") & "'")
        ' No row with this invoice number at all, so it is free and the take-over question is
        ' asked.
        If dsAuftrgDebi.Tables(0).Rows.Count = 0 Then
          FrageString = "Soll die Rechnung " & RechSt & " in Debitoren übernommen werden ?"
          CheckDebitoren = True
          InFibuGebucht = False

        Else
          '### Ab hier
          ' Projektdatensatz in Variable schreiben
          With dsAuftrgDebi.Tables(0).Rows(0)

            ' The invoice number belongs to another order; that order's AufNr is named, and its
            ' remark and InFibuGebucht flag are passed on.
            FrageString = "Die Rechnungsnummer " & strAufNr & " ist bereits durch Projekt " & _
             .Item("AufNr") & " vergeben, wählen Sie bitte eine andere Rechnungsnummer!" & ControlChars.CrLf & ControlChars.CrLf & _
             "Die Rechnung wurde nicht in Offene Posten gebucht!"

            BemerkungDebi = .Item("Bemerkung").ToString
            InFibuGebucht = CBool(.Item("InFibuGebucht"))
          End With

          CheckDebitoren = False
          '### Bis hier
        End If

      Else
        ' An existing invoice for this order: its gross amount and date go into the overwrite
        ' question.
        With dsAuftrgDebi.Tables(0).Rows(0)
          RechBetrag = .Item("Brutto")
          RechDatum = .Item("RechDatum")
          FrageString = "Für " & AuftragNr & " besteht bereits eine Rechnung " & strAufNr & _
           " vom " & RechDatum & " über " & Format(RechBetrag, "#,##0.00") & " " & ProgVars().HauswährungBez() & "! Wollen Sie überschreiben?"
          BemerkungDebi = .Item("Bemerkung").ToString
          InFibuGebucht = CBool(.Item("InFibuGebucht"))
        End With

        CheckDebitoren = True
      End If

      dsAuftrgDebi = Nothing    ' Aufträge in Debitorenbuchungen
    End If
  End Function
End Class
