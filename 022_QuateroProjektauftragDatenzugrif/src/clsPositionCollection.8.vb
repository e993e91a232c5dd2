' Exposes an order's position list as a GOBD data source and adds helpers for the project and
' direct-labour order interface. MoveNext moves the shared cursor objAktGOBDPosition forward
' through Items. It skips package contents, hierarchy blocks that are not printed, and positions
' that fail the export filter, while CurrentRecord hands out the cursor. Beschreibung, ForeignKeys
' and ParentName choose table texts and keys from AuftragStatus. MoveNext returns False while the
' cursor is Nothing, so the cursor must be set before the first call. Option Compare Text makes
' string comparisons in this file case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.GOBD.Interfaces

Partial Public Class clsPositionCollection
  Inherits clsBaseAuftragPositionCollection
  Implements IGOBDDatenquelle, IDisposable, Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection

#Region "Laufende Zähler Collection"
  Private objColLfdZaehler As New Microsoft.VisualBasic.Collection
#End Region

  Private blnBeimSpeichern As Boolean = False

  Private bytCheckFremdUpdatesMerker As Byte = 10

  Private blnTimerTick As Boolean = False

  Private blnCheckAufFremdupdateLäuft As Boolean = False

  Public Function MoveNext() As Boolean Implements IGOBDDatenquelle.MoveNext
    ' Moves on only if a cursor exists and is not the last item. For example, with Count 5 and the
    ' cursor at index 4, 4 + 1 < 5 fails and the result is False. Every step calls Items.IndexOf,
    ' which is a linear search.
    If Not objAktGOBDPosition Is Nothing AndAlso Items.IndexOf(objAktGOBDPosition) + 1 < MyBase.Count() Then


      ' A package start skips the whole package: the cursor walks to the PaketEnde row and then
      ' steps one past it. If the list ends first, or the PaketEnde is the last item, the cursor
      ' becomes Nothing and the result is False.
      If objAktGOBDPosition.IsPaketAnfang Then
        While Not objAktGOBDPosition Is Nothing AndAlso Items.IndexOf(objAktGOBDPosition) + 1 < MyBase.Count() AndAlso _
              Not objAktGOBDPosition.IsPaketEnde
          objAktGOBDPosition = Items.Item(Items.IndexOf(objAktGOBDPosition) + 1)
        End While
        If Not objAktGOBDPosition Is Nothing AndAlso Items.IndexOf(objAktGOBDPosition) + 1 < MyBase.Count() AndAlso objAktGOBDPosition.IsPaketEnde Then
          objAktGOBDPosition = Items.Item(Items.IndexOf(objAktGOBDPosition) + 1)
        Else
          objAktGOBDPosition = Nothing
        End If
      Else
        ' This is a hierarchy level that is not printed, because its quantity is zero or it is
        ' alternative, eventual or ignored. Its whole block is skipped, and intZeilentyp holds the
        ' level whose children are being passed over.
        If objAktGOBDPosition.IsHierarchiestufe AndAlso Not (objAktGOBDPosition.AktAnzeigeMenge <> 0 AndAlso Not objAktGOBDPosition.Alternativ AndAlso Not objAktGOBDPosition.Eventual AndAlso Not objAktGOBDPosition.Ignorieren) Then
          Dim intZeilentyp As Integer = CInt(objAktGOBDPosition.Zeilentyp)
          objAktGOBDPosition = Items.Item(Items.IndexOf(objAktGOBDPosition) + 1)
          ' Keeps advancing while an item is below the tracked level or is itself not printed. The
          ' loop also stops at the last item.
          While Not objAktGOBDPosition Is Nothing AndAlso Items.IndexOf(objAktGOBDPosition) + 1 < MyBase.Count() AndAlso _
                (CBool(objAktGOBDPosition.HierarchieKleiner(intZeilentyp)) OrElse Not (objAktGOBDPosition.AktAnzeigeMenge <> 0 AndAlso Not objAktGOBDPosition.Alternativ AndAlso Not objAktGOBDPosition.Eventual AndAlso Not objAktGOBDPosition.Ignorieren))
            ' An unprinted item on the same or a higher level becomes the new reference level, so
            ' its own children are skipped as well.
            If CBool(objAktGOBDPosition.HierarchieHöherGleich(intZeilentyp)) Then
              intZeilentyp = CInt(objAktGOBDPosition.Zeilentyp)
            End If
            objAktGOBDPosition = Items.Item(Items.IndexOf(objAktGOBDPosition) + 1)
          End While
          ' The cursor is kept only if it ranks the same as or higher than the tracked level and
          ' is not the last item. Otherwise it becomes Nothing.
          If Not objAktGOBDPosition Is Nothing AndAlso CBool(objAktGOBDPosition.HierarchieHöherGleich(intZeilentyp)) AndAlso Items.IndexOf(objAktGOBDPosition) + 1 < MyBase.Count() Then
          Else
            objAktGOBDPosition = Nothing
          End If
        Else
          ' An ordinary position simply steps to the next item.
          objAktGOBDPosition = Items.Item(Items.IndexOf(objAktGOBDPosition) + 1)
        End If
      End If
      ' Reaching an invoice-closing position ends the walk with False. Reaching Nothing also
      ' returns False.
      If Not objAktGOBDPosition Is Nothing AndAlso Not objAktGOBDPosition.IsRechAbschlussPosition Then
        ' This is the export filter. The position needs a non-zero quantity, must not be ignored,
        ' and may be a lump-sum position only when PauschalArtikelDrucken is set. AndAlso binds
        ' tighter than OrElse, so alternative and eventual positions are excluded only when the
        ' status is past StatusAngebot. Offers keep them.
        If Not (objAktGOBDPosition.AktAnzeigeMenge <> 0 AndAlso _
          Not objAktGOBDPosition.Ignorieren AndAlso (PauschalArtikelDrucken OrElse Not objAktGOBDPosition.Pauschal) AndAlso (AuftragStatus > evrovanProjektauftrag.TypAuftragStatus.StatusAngebot AndAlso Not objAktGOBDPosition.Alternativ AndAlso Not objAktGOBDPosition.Eventual AndAlso Not objAktGOBDPosition.Ignorieren OrElse AuftragStatus <= evrovanProjektauftrag.TypAuftragStatus.StatusAngebot)) Then
          ' A filtered position is skipped by calling MoveNext again. Each consecutive skipped
          ' position adds one level of recursion.
          Return MoveNext()
        End If
        Return True
      End If
      Return False
    Else
      Return False
    End If


  End Function

  ''' <summary>
  ''' No child data sources; the result is always Nothing.
  ''' </summary>
  Public Function Children() As IGOBDDatenquelle() Implements IGOBDDatenquelle.Children
    Return Nothing
  End Function


  ''' <summary>
  ''' Selects the description by status. Order confirmations and final invoices share one text. Any
  ''' status not listed gets its status text with "en" appended.
  ''' </summary>
  Public Function Beschreibung() As String Implements IGOBDDatenquelle.Beschreibung
    Select Case AuftragStatus
      Case evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung
        Return "Positionen von Aufträgen und Schlußrechnungen"
      Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
        Return "Positionen von Abschlagsrechnungen"
      Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
        Return "Positionen von Rechnungskorrekturen"
      Case Else
        Return "Positionen von " & evrovanProjektauftrag.GetAuftragStatusText(AuftragStatus) & "en"
    End Select
  End Function

  ''' <summary>
  ''' The key columns must match the parent chosen in ParentName; both methods group the statuses
  ''' the same way. Credit notes, delivery notes and progress invoices use AuftragNr plus SonstKey,
  ''' offers use AuftragNr plus NACHTRKZ, and every other status links to Projekte through
  ''' ProjektNr.
  ''' </summary>
  Public Function ForeignKeys() As String() Implements IGOBDDatenquelle.ForeignKeys
    Select Case AuftragStatus
      Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift, evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein, evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
        Return New String() {"AuftragNr", "SonstKey"}
      Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
        Return New String() {"AuftragNr", "NACHTRKZ"}
    End Select
    Return New String() {"ProjektNr"}
  End Function

  Public Function ParentName() As String Implements IGOBDDatenquelle.ParentName
    Select Case AuftragStatus
      Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
        Return "Auftrag_Gutschriften"
      Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
        Return "Auftrag_Lieferschein"
      Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
        Return "Auftrag_Rechnungen"
      Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
        Return "Auftrag_Angebote"
    End Select
    Return "Projekte"
  End Function

  ''' <summary>
  ''' The parent is always Nothing, and the setter discards the assigned value.
  ''' </summary>
  Public Property Parent() As IGOBDDatenquelle Implements IGOBDDatenquelle.Parent
    Get
      Return Nothing
    End Get
    Set(ByVal value As IGOBDDatenquelle)
    End Set
  End Property

#Region "Properties für IProjektRegiePositionenCollection"

  ''' <summary>
  ''' The private interface members only forward to the base class, so they can be reached only
  ''' through IProjektRegiePositionCollection.
  ''' </summary>
  Private Property AuftragNr() As String Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.AuftragNr
    Get
      Return MyBase.AuftragNr
    End Get
    Set(ByVal value As String)
      MyBase.AuftragNr = value
    End Set
  End Property

  Private ReadOnly Property AllowPosAppend() As Boolean Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.AllowPosAppend
    Get
      Return MyBase.AllowPosAppend
    End Get
  End Property

  ''' <summary>
  ''' Reads and writes go to Projektauftrag. Without one, the getter returns False and the setter
  ''' neither stores the value nor raises a change notification. The two properties below follow the
  ''' same pattern with 0 as the default.
  ''' </summary>
  Public Overrides Property UseArbeitswerte() As Boolean Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.UseArbeitswerte
    Get
      If Not Projektauftrag Is Nothing Then
        Return Projektauftrag.UseArbeitswerte
      Else
        Return False
      End If
    End Get
    Set(ByVal value As Boolean)
      If Not Projektauftrag Is Nothing Then
        Projektauftrag.UseArbeitswerte = value
        MyPropertyChanged("UseArbeitswerte")
      End If
    End Set
  End Property

  Public Overrides Property MinutenProArbeitswert() As Double Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.MinutenProArbeitswert
    Get
      If Not Projektauftrag Is Nothing Then
        Return Projektauftrag.MinutenProArbeitswert
      Else
        Return 0
      End If
    End Get
    Set(ByVal value As Double)
      If Not Projektauftrag Is Nothing Then
        Projektauftrag.MinutenProArbeitswert = value
        MyPropertyChanged("MinutenProArbeitswert")
      End If
    End Set
  End Property

  Public Overrides Property PreisProArbeitswert() As Double Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.PreisProArbeitswert
    Get
      If Not Projektauftrag Is Nothing Then
        Return Projektauftrag.PreisProArbeitswert
      Else
        Return 0
      End If
    End Get
    Set(ByVal value As Double)
      If Not Projektauftrag Is Nothing Then
        Projektauftrag.PreisProArbeitswert = value
        MyPropertyChanged("PreisProArbeitswert")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Unlike the properties above, this getter and VorgangArt read Projektauftrag without a Nothing
  ''' check, so Projektauftrag must be set first. The setter discards its value.
  ''' </summary>
  Public Property RohstoffeKalkulieren() As Boolean Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.RohstoffeKalkulieren
    Get
      Return Projektauftrag.RohstoffeKalkulieren
    End Get
    Set(ByVal value As Boolean)
    End Set
  End Property

  ReadOnly Property VorgangArt() As Byte Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.VorgangArt
    Get
      Return Projektauftrag.VorgangArt
    End Get
  End Property

  ''' <summary>
  ''' True only when a Projektauftrag exists, XRechnungErzeugen is set, and the status is a progress
  ''' invoice, credit note or final invoice. The setter writes to the base class, which this getter
  ''' does not read.
  ''' </summary>
  Public Overrides Property XRechnungBedingungenPruefen() As Boolean Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.XRechnungBedingungenPruefen
    Get
      Return Not Projektauftrag Is Nothing AndAlso Projektauftrag.XRechnungErzeugen AndAlso ((AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung OrElse AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift) OrElse AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung)
    End Get
    Set(ByVal value As Boolean)
      MyBase.XRechnungBedingungenPruefen = value
    End Set
  End Property

  Private ReadOnly Property OZIndex() As SortedList(Of String, List(Of ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition)) Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.OZIndex
    Get
      Return MyBase.OZIndex
    End Get
  End Property

  Private ReadOnly Property HKZBestellNrIndex() As SortedList(Of String, List(Of ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition)) Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.HKZBestellNrIndex
    Get
      Return MyBase.HKZBestellNrIndex
    End Get
  End Property


#End Region

#Region "Implementierung IGOBDDatenquelle"

  ''' <summary>
  ''' Returns the cursor left by MoveNext. After MoveNext returns False, it is either Nothing or the
  ''' invoice-closing position that stopped the walk.
  ''' </summary>
  Public Function CurrentRecord() As Object Implements IGOBDDatenquelle.CurrentRecord
    Return objAktGOBDPosition
  End Function


#End Region

  ''' <summary>
  ''' Berechnet die Teilpositionen von allen Positionen neu
  ''' </summary>
  Public Sub CalcUPosToPositionen()
    ' Only positions that have subpositions are recalculated and get HatUnterPos set. Positions
    ' without subpositions keep their flag as it is.
    For Each CurrentPosition As clsAuftragPosition In Items
      If CurrentPosition.Unterpositionen.Count() > 0 Then
        CurrentPosition.Unterpositionen.CalcUPos2Position(True, True)
        If Not CurrentPosition.HatUnterPos Then
          CurrentPosition.HatUnterPos = True
        End If
      End If
    Next
  End Sub

  Public Sub LangtextInKurztextUebernehmen(Optional ByVal ImmerÜbernehmen As Boolean = False)
    ' Runs only when editing is allowed and the order is not in GAEB bidder mode. Otherwise
    ' nothing changes.
    If BearbeitenErlaubt() AndAlso Not Projektauftrag.GAEB_Modus_Bieter_Bearbeitung Then
      For Each CurrentPosition As clsAuftragPosition In Items
        ' Because AndAlso binds before OrElse, this reads as ImmerÜbernehmen or all three short
        ' texts empty. Kurz3 is not trimmed, so a Kurz3 of only spaces counts as filled.
        If ImmerÜbernehmen OrElse CurrentPosition.Kurz1.Trim() = "" _
        AndAlso CurrentPosition.Kurz2.Trim() = "" _
        AndAlso CurrentPosition.Kurz3 = "" Then
          CurrentPosition.LangtextInKurztextUebernehmen()
        End If
      Next
    End If
  End Sub

  Public Sub KurztextInLangtextUebernehmen(Optional ByVal ImmerÜbernehmen As Boolean = False)
    If BearbeitenErlaubt() AndAlso Not Projektauftrag.GAEB_Modus_Bieter_Bearbeitung Then
      For Each CurrentPosition As clsAuftragPosition In Items
        ' A missing or blank long text is always replaced. An RTF long text is converted to plain
        ' text first, and if nothing visible remains it counts as empty and is replaced too.
        If ImmerÜbernehmen OrElse CurrentPosition.Langtext Is Nothing OrElse CurrentPosition.Langtext.Trim() = "" Then
          CurrentPosition.KurztextInLangtextUebernehmen()
        ElseIf CurrentPosition.LangtextIsRTF Then
          Dim Langtext As String = UtilString.RTF2ASCII(CurrentPosition.Langtext)
          Langtext = Langtext.Replace(vbLf, "")
          If Langtext.Trim() = "" Then
            CurrentPosition.KurztextInLangtextUebernehmen()
          End If
        End If
      Next
    End If
  End Sub


#Region " IDisposable Support "


  Public Sub New()
    MyBase.New()
  End Sub

  ''' <summary>
  ''' Creates a collection for GOBD export: it sets the status and adds one new position built with
  ''' CreatePosition(False).
  ''' </summary>
  Public Sub New(ByVal FürGOBD As Boolean, ByVal AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus)
    Me.New()
    AuftragStatus = AAuftragStatus
    MyBase.Add(CreatePosition(False))
  End Sub


  ' IDisposable

  ' IDisposable
  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    ' The update-check timer is stopped and disposed only on the first explicit call.
    ' disposedValue is set in every case, so later calls do nothing.
    If Not Me.disposedValue Then
      If disposing Then
        If Not objBWUpdateCheck Is Nothing Then
          objBWUpdateCheck.Stop()
          objBWUpdateCheck.Dispose()
          objBWUpdateCheck = Nothing
        End If
      End If
    End If
    Me.disposedValue = True
  End Sub

  ' Dieser Code wird von Visual Basic hinzugefügt, um das Dispose-Modell richtig zu implementieren.
  Public Sub Dispose() Implements IDisposable.Dispose
    ' Ändern Sie diesen Code nicht. Fügen Sie oben in Dispose(ByVal disposing As Boolean) Bereinigungscode ein.
    Dispose(True)
  End Sub
#End Region

#Region "Implementierung von IProjektregiePositioncollection"

  ''' <summary>
  ''' CType throws InvalidCastException if the insertion target is not a clsBasePosition.
  ''' </summary>
  Private Sub IProjektRegiePositionCollection_CopyPositionen(ByVal PosToCopyCol As Collection, ByVal EinfügenVor As Quatero.ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition) Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.CopyPositionen
    CopyPositionen(PosToCopyCol, CType(EinfügenVor, clsBasePosition))
  End Sub

  Private Function IProjektRegiePositionCollection_CreatePosition(ByVal NewRow As Boolean) As Quatero.ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.CreatePosition
    Return CType(CreatePosition(NewRow), Quatero.ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition)
  End Function

  ''' <summary>
  ''' Copies the array into a VB Collection, because CopyPositionen takes one. It then inserts the
  ''' positions with the ReplaceAll, BC_Löschen and UseTargetPositionenCollection options combined.
  ''' </summary>
  Sub Insert(ByVal E As Quatero.ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition(), ByVal EinfügenVor As Quatero.ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition) Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.Insert
    Dim PosToCopy As New Microsoft.VisualBasic.Collection
    For Each PosObj As Quatero.ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition In E
      PosToCopy.Add(PosObj)
    Next
    CopyPositionen(PosToCopy, EinfügenVor, Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypPositionKopieroptionen.ReplaceAll Or Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypPositionKopieroptionen.BC_Löschen Or Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypPositionKopieroptionen.UseTargetPositionenCollection, False)
  End Sub

#End Region

  Public Function AufmassmengenVorhanden(Optional ByVal MitAufmassBlätterAbgleichen As Boolean = True) As Boolean

    ' Looks in the database for positions with a non-zero MengeAufmass. The row must be an
    ' ordinary position (Zeilentyp 0), a row type strictly between Z_MaxHierarchiestufe and
    ' Z_ZwischenSumme, or a package end. SQL AND binds before OR, so the range test and the
    ' PaketEnde test are alternatives.
    Dim ds As DataSet = Quatero.Basis.Datenbank.SqlConnect.OpenDataset(evrovanProjektauftrag.AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, "AuftragNr", " AND MengeAufmass<>0 AND (Zeilentyp=0 OR (Zeilentyp>" & CInt(evrovanProjektauftrag.AuftragPositionsarten.Z_MaxHierarchiestufe).ToString & " AND Zeilentyp<" & CInt(evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme).ToString & " OR Zeilentyp=" & CInt(evrovanProjektauftrag.AuftragPositionsarten.PaketEnde).ToString & "))", "", "", True))
    If ds.Tables(0).Rows.Count > 0 Then
      Return True
    End If

    ' For an editable order confirmation whose measured-quantity column is out of date,
    ' measurement sheets are matched to the positions. The method still returns False, and the
    ' Fehler flag is not evaluated.
    If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung AndAlso Me.AllowEdit AndAlso Not Me.Projektauftrag Is Nothing Then
      If Not Me.Projektauftrag.AufmassMengen_SpalteUpToDate Then
        Dim Fehler As Boolean = False
        Projektauftrag.AufmassBlaetter.AufmassMengenMitPositionenAbgleichen(Fehler)
      End If
    End If
    Return False
  End Function

End Class
