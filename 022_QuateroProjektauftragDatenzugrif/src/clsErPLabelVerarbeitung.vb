' Copies heating-label data from a header table and a details table into a project order and its
' positions. ErPDatenInVorgangUebernehmen resolves the order from the header's VorgangNr and
' writes the header fields to the order's own heating label. Each detail row then either updates
' an existing position or sub-position, matched by its reference numbers, or creates a new
' position filled from a matching article or from the row's short text. Positions whose article
' data differs are passed to AddAnzupassenderArtikel, and newly created positions to
' AddAngelegtePosition.
Option Compare Text
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Public Class clsErPLabelVerarbeitung
  Inherits Quatero.ProjektRegieauftrag.Basis.clsErPLabelVerarbeitung

  ''' <summary>
  ''' Returns the text between the literal strings "&lt;Tag&gt;" and "&lt;/Tag&gt;", so an opening
  ''' tag carrying attributes is not matched.
  ''' </summary>
  Public Shared Function GetXMLElement(ByRef XMLString As String, ByVal Tag As String) As String
    Return UtilString.CutBetweenChar(XMLString, ("<" + Tag + ">"), ("</" + Tag + ">"))
  End Function

  Public Property Projektauftrag As clsProjektauftrag

  Public Delegate Function DelLoadProjektauftrag(ByVal AuftragNr As String) As clsProjektauftrag
  ''' <summary>
  ''' When set, this loader takes precedence over any order already held in Projektauftrag and is
  ''' called for every import.
  ''' </summary>
  Public Property LoadProjektauftragDelegate As DelLoadProjektauftrag

  Public Overrides Sub ErPDatenInVorgangUebernehmen(ByVal DTHLKopf As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable, ByVal DTHLDetails As tblHeizungslabel_Details.Heizungslabel_DetailsDataTable)

    ' Only the first header row is read; an empty header table makes Rows(0) throw before anything
    ' is changed.
    Dim objRowHLKopf As tblHeizungslabel_Kopf.Heizungslabel_KopfRow = CType(DTHLKopf.Rows(0), tblHeizungslabel_Kopf.Heizungslabel_KopfRow)
    ' Precedence: the delegate always reloads the order. Without it, an order passed to the
    ' constructor is kept, and only when none exists is a new one created from VorgangNr.
    If LoadProjektauftragDelegate IsNot Nothing Then
      Projektauftrag = LoadProjektauftragDelegate.Invoke(objRowHLKopf.VorgangNr)
    ElseIf Projektauftrag Is Nothing Then
      Projektauftrag = New clsProjektauftrag()
      Projektauftrag.SetAuftragDaten(objRowHLKopf.VorgangNr)
    End If

    ' Existing detail rows are matched only against the positions returned for the header's
    ' VorgangStatus and Sonstkey, not against every position of the order.
    Dim Positionen As clsPositionCollection = DirectCast(Projektauftrag.PositionenZuStatus(objRowHLKopf.VorgangStatus, objRowHLKopf.Sonstkey, True), clsPositionCollection)
    Dim objRowHLDetails As tblHeizungslabel_Details.Heizungslabel_DetailsRow
    Dim AuftragsPos As clsAuftragPosition

    With Projektauftrag.Heatinglabel
      .Anlagenfunktion = objRowHLKopf.Anlagenfunktion
      .Anlagentyp = objRowHLKopf.Anlagentyp
      .Einbausituation = objRowHLKopf.Einbausituation
      ' A Lastprofil or Solarverwendung of 0 or less keeps the value already stored on the order.
      If objRowHLKopf.Lastprofil > 0 Then
        .Lastprofil = objRowHLKopf.Lastprofil
      End If
      .LieferantVerbundanlage = objRowHLKopf.LieferantVerbundanlage

      If objRowHLKopf.Solarverwendung > 0 Then
        .Solarverwendung = objRowHLKopf.Solarverwendung
      End If
    End With
    ' The order-level label is saved before any position is touched, so it persists even if a
    ' later detail row throws.
    Projektauftrag.SaveChangesHeatinglabel()

    ' Both calls come before the loop, which feeds AddAnzupassenderArtikel and
    ' AddAngelegtePosition.
    InitAnzupassendeArtikel()
    InitAngelegtePositionen()
    For Each objRowHLDetails In DTHLDetails.Rows
      ' A non-empty PosReferenznummer means an existing position is updated; an empty one creates
      ' a new position.
      If objRowHLDetails.PosReferenznummer <> "" Then
        ' The reference must be numeric or CInt throws. If no position has that Item_LfdZaehler,
        ' the row is skipped without error.
        AuftragsPos = DirectCast(Positionen.Item_LfdZaehler(CInt(objRowHLDetails.PosReferenznummer)), clsAuftragPosition)
        If AuftragsPos IsNot Nothing Then
          If objRowHLDetails.UnterPosReferenznummer = "" Then
            With AuftragsPos.Heatinglabel
              .GTIN = objRowHLDetails.GTIN
              .HeizungslabelRelevant = True
              .Produktnummer = objRowHLDetails.Produktnummer
              .Produkttyp = objRowHLDetails.Produkttyp
              .LieferantenID = objRowHLDetails.LieferantenID
            End With
            AuftragsPos.SaveChangesHeatingLabel(True)
            ' After saving, the position is recorded as an article to adjust only if its label
            ' data differs from the article found by HKZ and BestellNummer.
            If AuftragsPos.Heatinglabel.ArtikelHLDatenUnterschiedlich(AuftragsPos.HKZ, AuftragsPos.BestellNummer) Then
              AddAnzupassenderArtikel(AuftragsPos.HKZ, AuftragsPos.BestellNummer, DirectCast(AuftragsPos.Heatinglabel, clsHeatinglabel_Positionsdaten))
            End If
          Else
            ' A sub-position is looked up by its own Item_LfdZaehler inside the parent, and is
            ' skipped silently if absent.
            Dim Unterposition As clsUnterposition = DirectCast(CType(AuftragsPos.Unterpositionen, clsUnterpositionCollection).Item_LfdZaehler(CInt(objRowHLDetails.UnterPosReferenznummer)), clsUnterposition)
            If Unterposition IsNot Nothing Then
              With Unterposition.Heatinglabel
                .GTIN = objRowHLDetails.GTIN
                .HeizungslabelRelevant = True
                .Produktnummer = objRowHLDetails.Produktnummer
                .Produkttyp = objRowHLDetails.Produkttyp
                .LieferantenID = objRowHLDetails.LieferantenID
              End With
              Unterposition.SaveChangesHeatingLabel(True)
              If Unterposition.Heatinglabel.ArtikelHLDatenUnterschiedlich(Unterposition.HKZ, Unterposition.BestellNummer) Then
                AddAnzupassenderArtikel(Unterposition.HKZ, Unterposition.BestellNummer, DirectCast(Unterposition.Heatinglabel, clsHeatinglabel_Positionsdaten))
              End If
            End If
          End If
        End If
      Else
        Dim DT As DataTable
        Dim Kurztetxte As Collection = Nothing
        Dim KZText As Collection = Nothing
        Dim Artikelkonst As Collection = Nothing

        AuftragsPos = DirectCast(Positionen.CreatePosition(True), clsAuftragPosition)
        With AuftragsPos.Heatinglabel
          .GTIN = objRowHLDetails.GTIN
          .HeizungslabelRelevant = True
          .Produktnummer = objRowHLDetails.Produktnummer
          .Produkttyp = objRowHLDetails.Produkttyp
          .LieferantenID = objRowHLDetails.LieferantenID
        End With
        ' A GTIN is tried first against Artikel.EuroArtikelNr; only when it finds nothing, or the
        ' GTIN is empty, does the lookup fall back to supplier ID plus product number in
        ' Artikel_HeatingLabel.
        If objRowHLDetails.GTIN <> "" Then
          DT = SqlConnect.OpenDataset("SELECT HKZ,BestellNr FROM Artikel WHERE EuroArtikelNr='" + Replace(objRowHLDetails.GTIN, "'", "''") + "'").Tables(0)
          If DT.Rows.Count = 0 Then
            DT = SqlConnect.OpenDataset("SELECT * FROM Artikel_HeatingLabel WHERE (LieferantID='" + Replace(objRowHLDetails.LieferantenID, "'", "''") + "' AND ProduktNummer='" + Replace(objRowHLDetails.Produktnummer, "'", "''") + "')").Tables(0)
          End If
        Else
          DT = SqlConnect.OpenDataset("SELECT * FROM Artikel_HeatingLabel WHERE (LieferantID='" + Replace(objRowHLDetails.LieferantenID, "'", "''") + "' AND ProduktNummer='" + Replace(objRowHLDetails.Produktnummer, "'", "''") + "')").Tables(0)
        End If
        ' Either query's first row must have columns named HKZ and BestellNr, because both are
        ' read by name here.
        If DT.Rows.Count > 0 Then
          AuftragsPos.HKZ = DT.Rows(0)("HKZ").ToString
          AuftragsPos.BestellNummer = DT.Rows(0)("BestellNr").ToString
          AuftragsPos.ReadFromArtikel(AuftragsPos.ArtikelBestellNrSuchen(AuftragsPos.HKZ, AuftragsPos.BestellNummer, True, False, Artikelkonst, Kurztetxte, KZText), Kurztetxte, KZText, Artikelkonst, True, True, True)
        Else
          Dim Kurztext As String = objRowHLDetails.Kurztext
          ' The short text is wrapped into lines of at most 70 characters, preferably broken after
          ' one of ",.;:-?!", and the first three lines go to Kurz1 to Kurz3.
          Kurztext = UtilString.FlattenString(Kurztext, 70, ControlChars.NewLine, ",.;:-?!")
          AuftragsPos.Kurz1 = UtilString.CutBeforeChar(Kurztext, ControlChars.NewLine, "l")
          AuftragsPos.Kurz2 = UtilString.CutBeforeChar(Kurztext, ControlChars.NewLine, "l")
          AuftragsPos.Kurz3 = UtilString.CutBeforeChar(Kurztext, ControlChars.NewLine, "l")
          ' Langtext receives the whole original short text, not the wrapped version.
          If Kurztext <> "" Then
            AuftragsPos.Langtext = objRowHLDetails.Kurztext
          End If
        End If
        AuftragsPos.PosBemerkung = "Heizungslabel Position"
        ' The new position is appended to the collection before SaveChanges, and is reported as
        ' created only after saving.
        Positionen.Append(AuftragsPos, False, True)
        AuftragsPos.SaveChanges()
        AddAngelegtePosition(AuftragsPos)
      End If
    Next

  End Sub

  ''' <summary>
  ''' Presets the order; it is used only while LoadProjektauftragDelegate is Nothing.
  ''' </summary>
  Public Sub New(ByVal PJ As clsProjektauftrag)

    Projektauftrag = PJ
  End Sub


  Public Sub New()

  End Sub
End Class
