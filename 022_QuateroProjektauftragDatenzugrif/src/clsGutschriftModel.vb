' Wraps one credit note (Gutschrift) row of a project order as a bindable model. Each property
' reads and writes the typed Auftrag_GutschriftenRow, the parent clsProjektauftrag's side data
' keyed by StatusGutschrift plus GutschriftNr, or a private field when no row or parent value
' applies. Changes are announced through INotifyPropertyChanged. Changes to the number, print flag
' or edit lock are broadcast through the parent's SonstKeyChanged event, which each instance built
' with a parent also listens to so it can refresh its lock state. The model also exports itself
' and its positions to XML and collects XRechnung errors and warnings. Option Compare Text makes
' the string = and <> tests below, such as the number match in Druckdatum, case-insensitive.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_GutschriftenTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Gutschriften
Imports Quatero.Basis.DataSets.tblAdressen

Public Class clsGutschriftModel
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements ComponentModel.INotifyPropertyChanged
    ''' <summary>
    ''' Lazily created address objects for address slots 1 and 4 of this credit note, built on first
    ''' access to Adresse1 or Adresse4 and kept for the object's lifetime.
    ''' </summary>
    Private objAdr1 As clsAuftragAdresse
    Private objAdr4 As clsAuftragAdresse
    ''' <summary>
    ''' Fallback storage for MwStArt and the VAT rate, used only while objR is Nothing; the rate is
    ''' held as a fraction, not a percent.
    ''' </summary>
    Private bytMwStArt As Byte
    Private dblMwSt_Satz As Double
    ''' <summary>
    ''' Tri-state cache for GoBDGesperrt: 2 means not yet queried, 1 locked, 0 not locked, so the
    ''' debtor lookup runs at most once per instance after a number is known.
    ''' </summary>
    Private bytGoBDGesperrt As Byte = 2
    ''' <summary>
    ''' Fallback print flag, used by GutschriftGedruckt only while Row is Nothing.
    ''' </summary>
    Private blnGutschriftGedruckt As Boolean
    Private objProjektauftrag As clsProjektauftrag
    ''' <summary>
    ''' Backing row exposed through Row; most properties read it directly and assume it is set.
    ''' </summary>
    Private objR As Auftrag_GutschriftenRow
    Private strSperrgrund As String
    Private strSachbearbeiter As String
    ''' <summary>
    ''' Cached address row of the selected clerk, filled lazily by AuswahlSachbearbeiter.
    ''' </summary>
    Private objAuswahlSachbearbeiter As Basis.DataSets.tblAdressen.AdressenRow

    Public Property LeitwegID As String
        Get
            ' A routing ID stored for this specific credit note wins; otherwise the order-level
            ' LeitwegID of the parent is returned.
            Dim drg As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Projektauftrag.GetSonstDatenRow(TypAuftragStatus.StatusGutschrift, GutschriftNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.LeitwegID)
            If drg IsNot Nothing Then
                Return drg.Wert

            Else
                Return Projektauftrag.LeitwegID
            End If
        End Get
        Set(ByVal value As String)
            ' The value is always written as credit-note-specific side data, so after any set the
            ' getter no longer falls back to the order's value.
            Projektauftrag.SetSonstDaten(TypAuftragStatus.StatusGutschrift, GutschriftNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.LeitwegID, value.ToString)
            PropertyChanged("LeitwegID")
        End Set
    End Property
    Public ReadOnly Property InDebitorenGebucht As Boolean
        Get
            Dim blnGebucht As Boolean
            ' Doubles single quotes in the order and credit note numbers so they embed as SQL
            ' string literals; appending "" turns Nothing into an empty string. Any matching row
            ' in DebiVerwView counts as booked, and the FibuGebucht column is not inspected.
            With SqlConnect.OpenDataset("SELECT RechNr, FibuGebucht FROM DebiVerwView WHERE VorgNr='" & Replace(Projektauftrag.AuftragNr & "", "'", "''") & "' AND RechnungVon=1 AND (RechNr='" & Replace(GutschriftNr & "", "'", "''") & "')").Tables(0)
                blnGebucht = .Rows.Count > 0
            End With
            Return blnGebucht
        End Get
    End Property
    Public ReadOnly Property Adresse1Unterschiedlich As Boolean
        Get
            ' True when this credit note's address 1 differs from the order's address 1 by the
            ' address class's own Gleich comparison.
            Return Not Projektauftrag.Adresse1.Gleich(Adresse1)
        End Get
    End Property
    Public ReadOnly Property Adresse1 As clsAuftragAdresse
        Get
            If objAdr1 Is Nothing Then
                ' The address object is keyed by the number at first access; a later change of
                ' GutschriftNr does not rebuild this cached object.
                objAdr1 = Projektauftrag.CreateAdressObject(1, evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift, GutschriftNr)
            End If
            Return objAdr1
        End Get
    End Property
    Public ReadOnly Property Adresse4Unterschiedlich As Boolean
        Get
            Return Not Projektauftrag.Adresse4.Gleich(Adresse4)
        End Get
    End Property
    Public ReadOnly Property Adresse4 As clsAuftragAdresse
        Get
            If objAdr4 Is Nothing Then
                objAdr4 = Projektauftrag.CreateAdressObject(4, evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift, GutschriftNr)
            End If
            Return objAdr4
        End Get
    End Property


    ''' <summary>
    ''' These four Boolean properties act like radio buttons over MwStArt: each getter tests for one
    ''' code (0, 3, 4 or 2), and each setter writes that code whatever Boolean is passed.
    ''' </summary>
    Public Property RechnungMitMehrwertsteuer As Boolean
        Get
            Return MwStArt = 0
        End Get
        Set(ByVal value As Boolean)
            MwStArt = 0
        End Set
    End Property
    Public Property RechnungOhneMehrwertsteuer As Boolean
        Get
            Return MwStArt = 3
        End Get
        Set(ByVal value As Boolean)
            MwStArt = 3
        End Set
    End Property
    Public Property RechnungParagraph13 As Boolean
        Get
            Return MwStArt = 4
        End Get
        Set(ByVal value As Boolean)
            MwStArt = 4
        End Set
    End Property
    Public Property RechnungInclMehrwertsteuer As Boolean
        Get
            Return MwStArt = 2
        End Get
        Set(ByVal value As Boolean)
            MwStArt = 2
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the row when present, otherwise the private field, and always notifies
    ''' MwStArt; the four Rechnung… flags are not notified separately.
    ''' </summary>
    Public Overridable Property MwStArt As Byte
        Get
            If objR Is Nothing Then
                Return bytMwStArt
            Else
                Return objR.MwStArt
            End If
        End Get
        Set(ByVal Value As Byte)
            If objR Is Nothing Then
                bytMwStArt = Value
            Else
                objR.MwStArt = Value
            End If
            PropertyChanged("MwStArt")
        End Set
    End Property
    ''' <summary>
    ''' Exposed as a percent but stored as a fraction: setting 19 stores 0.19, and reading then
    ''' returns 0.19 * 100 = 19. NZ is applied to the incoming value before dividing.
    ''' </summary>
    Public Property MWST_Satz As Double
        Get
            If objR Is Nothing Then
                Return dblMwSt_Satz * 100
            Else
                Return objR.MwSt_Satz * 100
            End If
        End Get
        Set(ByVal value As Double)
            If objR Is Nothing Then
                dblMwSt_Satz = Basis.Datentypen.UtilDouble.NZ(value) / 100
            Else
                objR.MwSt_Satz = Basis.Datentypen.UtilDouble.NZ(value) / 100
            End If
            PropertyChanged("MWST_Satz")
        End Set
    End Property
    Public ReadOnly Property GoBDGesperrt As Boolean
        Get
            If Projektauftrag IsNot Nothing AndAlso GutschriftNr <> "" Then
                ' Queried only when a parent and a non-empty number exist; until then the cache
                ' stays 2 and the property returns False. Once set, the result is not refreshed
                ' even if the number changes.
                If bytGoBDGesperrt = 2 Then bytGoBDGesperrt = If(Debitoren.Allgemein.DebitorBase.IsGoBDGesperrt(GutschriftNr, Projektauftrag.AuftragNr), 1, 0)
            End If
            Return bytGoBDGesperrt = 1
        End Get
    End Property

    ''' <summary>
    ''' Builds the field list for XML export: five fields read from Row and two from this model,
    ''' each with the default value passed as the third argument.
    ''' </summary>
    Public Overrides Function XMLExportDefinition(Optional ByVal Art As Integer = 0) As System.Collections.ObjectModel.Collection(Of clsXMLObjectPropertyConnector)
        Dim objColl As New ObjectModel.Collection(Of clsXMLObjectPropertyConnector)
        objColl.Add(New clsXMLObjectPropertyConnector(Row, "LfdNr", 0))
        ' 12/31/1899 is the same empty-date sentinel that the Datum and Druckdatum properties
        ' translate to Nothing.
        objColl.Add(New clsXMLObjectPropertyConnector(Row, "Datum", #12/31/1899#))
        objColl.Add(New clsXMLObjectPropertyConnector(Row, "Erläuterung", ""))
        objColl.Add(New clsXMLObjectPropertyConnector(Row, "Hauswährung", 1))
        objColl.Add(New clsXMLObjectPropertyConnector(Row, "Druckwährung", 0))
        objColl.Add(New clsXMLObjectPropertyConnector(Me, "Sachbearbeiter", 0))
        objColl.Add(New clsXMLObjectPropertyConnector(Me, "GutschriftNr", 0))
        Return objColl
    End Function

    Public Overrides Sub CopyTo(ByVal Ziel As System.Xml.XmlNode)
        ' Creates a Gutschrift element under Ziel, fills it from XMLExportDefinition, then appends
        ' a Positionen child into which each position of this credit note writes itself.
        Dim nGut As Xml.XmlNode = Ziel.OwnerDocument.CreateElement("Gutschrift")
        Ziel.AppendChild(nGut)
        clsXMLObjectPropertyConnector.DoExport(XMLExportDefinition, nGut)
        Dim NeueKnoten3 As Xml.XmlNode = Ziel.OwnerDocument.CreateElement("Positionen")
        nGut.AppendChild(NeueKnoten3)
        ' Positions are looked up by status and current GutschriftNr, so export must run after any
        ' renumbering has been applied to the positions.
        For Each objPos As clsAuftragPosition In Projektauftrag.PositionenZuStatus(TypAuftragStatus.StatusGutschrift, GutschriftNr, False).Items
            objPos.CopyTo(NeueKnoten3)
        Next
    End Sub

    Public Property GutschriftGedruckt As Boolean
        Get
            If Row Is Nothing Then
                Return blnGutschriftGedruckt
            Else
                Return Row.GutschriftGedruckt
            End If
        End Get
        Set(ByVal value As Boolean)
            If Row Is Nothing Then
                blnGutschriftGedruckt = value
            Else
                Row.GutschriftGedruckt = value
            End If
            ' Raising SonstKeyChanged with the same old and new number tells every listening model
            ' of the parent to re-evaluate its lock state, because printing can change whether
            ' editing is allowed.
            Projektauftrag.RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusGutschrift, GutschriftNr, GutschriftNr)
            PropertyChanged("GutschriftGedruckt")
            PropertyChanged("BearbeitungGesperrt")
            PropertyChanged("Sperrgrund")
        End Set
    End Property

    Public ReadOnly Property Projektauftrag As clsProjektauftrag
        Get
            Return objProjektauftrag
        End Get
    End Property
    Public ReadOnly Property Row As Auftrag_GutschriftenRow
        Get
            Return objR
        End Get
    End Property
    Public Property Sperrgrund As String
        Get
            Return strSperrgrund
        End Get
        Set(ByVal value As String)
            If strSperrgrund <> value Then
                strSperrgrund = value
                PropertyChanged("Sperrgrund")
            End If
        End Set
    End Property

    Public Property BearbeitungGesperrt As Boolean
        Get
            ' Editing is locked when the parent refuses edits for this status and number;
            ' Sperrgrund is handed to the check alongside.
            Return Not Projektauftrag.CheckBearbeitenErlaubt(TypAuftragStatus.StatusGutschrift, GutschriftNr, Sperrgrund)
        End Get
        Set(ByVal value As Boolean)
            ' Writes the inverse flag to the parent, then broadcasts a key change so other
            ' listening models refresh, and notifies both complementary properties.
            Projektauftrag.BearbeitungInStatusErlaubt(TypAuftragStatus.StatusGutschrift, GutschriftNr) = Not value
            Projektauftrag.RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusGutschrift, GutschriftNr, GutschriftNr)
            PropertyChanged("BearbeitungGesperrt")
            PropertyChanged("BearbeitungErlaubt")
        End Set
    End Property
    Public Property BearbeitungErlaubt As Boolean
        Get
            Return Not BearbeitungGesperrt
        End Get
        Set(ByVal value As Boolean)
            BearbeitungGesperrt = Not value
        End Set
    End Property
    Public Property Datum As Date?
        Get
            ' 12/31/1899 is stored instead of a database null and is reported as no date; clearing
            ' the date writes the sentinel back rather than DBNull.
            If objR.IsDatumNull OrElse objR.Datum = #12/31/1899# Then
                Return Nothing
            Else
                Return objR.Datum
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue Then
                objR.Datum = value.Value
            Else
                objR.Datum = #12/31/1899#
            End If
        End Set
    End Property
    Public Property Druckdatum As Date?
        Get
            ' Searches the parent's print-date table for the row matching this status and number;
            ' the first match decides, and no match yields Nothing.
            For Each drg As tblAuftrag_Druckdatum.Auftrag_DruckdatumRow In Projektauftrag.DTDruckdatum
                If drg.Status = TypAuftragStatus.StatusGutschrift AndAlso drg.Nummer = GutschriftNr Then

                    If drg.IsDruckDatumNull OrElse drg.DruckDatum = #12/31/1899# Then
                        Return Nothing
                    Else
                        Return drg.DruckDatum
                    End If
                End If
            Next
            Return Nothing
        End Get
        Set(ByVal value As Date?)
            For Each drg As tblAuftrag_Druckdatum.Auftrag_DruckdatumRow In Projektauftrag.DTDruckdatum
                ' An existing row is updated in place, with Nothing stored as the 12/31/1899
                ' sentinel, and the set then exits.
                If drg.Status = TypAuftragStatus.StatusGutschrift AndAlso drg.Nummer = GutschriftNr Then
                    If value.HasValue = False Then
                        drg.DruckDatum = #12/31/1899#
                    Else
                        drg.DruckDatum = value.Value
                    End If
                    PropertyChanged("Druckdatum")
                    Exit Property
                End If
            Next
            ' Without an existing row, only a real date creates one through the parent; setting
            ' Nothing when no row exists does nothing.
            If value.HasValue Then Projektauftrag.SetDruckdatum(TypAuftragStatus.StatusGutschrift, GutschriftNr, 1, value.Value)
        End Set
    End Property
    Public Property GutschriftNr As String
        Get
            Try
                ' Returns "" instead of throwing when the row cannot be read, which keeps callers
                ' such as GoBDGesperrt and LeitwegID working before a row is attached.
                Return objR.GutschriftNr
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(ByVal value As String)
            ' The old number is captured before the row changes so the SonstKeyChanged broadcast
            ' can carry both keys.
            Dim strNrOld As String = GutschriftNr
            ' Renumbering work runs only when both the old and the new number are non-empty. It
            ' logs the change and re-keys already-loaded positions while the row still holds the
            ' old number, because the positions are looked up by that number. Positions that were
            ' never loaded are not touched here.
            If objR.GutschriftNr <> "" AndAlso value <> "" Then
                DBConnect.LogProjekt(Projektauftrag.AuftragNr, TypAuftragStatus.StatusGutschrift, objR.GutschriftNr, "Änderung GutschriftNr=>" & value)
                If Projektauftrag.PositionenZuStatusLoaded(TypAuftragStatus.StatusGutschrift, objR.GutschriftNr, Nothing, False) Then
                    Dim objColl As clsPositionCollection = Projektauftrag.PositionenZuStatus(TypAuftragStatus.StatusGutschrift, objR.GutschriftNr, True)
                    For Each objPos As clsAuftragPosition In objColl.Items
                        objPos.SonstKey = value
                    Next
                    ' The re-keyed positions are saved immediately, before the credit note row
                    ' itself is saved.
                    objColl.SaveDataTableToDB()
                End If
            End If
            objR.GutschriftNr = value
            PropertyChanged("GutschriftNr")
            If objProjektauftrag IsNot Nothing Then
                objProjektauftrag.RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusGutschrift, strNrOld, GutschriftNr)
            End If
        End Set
    End Property
    Public Property LfdNr As Integer
        Get
            Return objR.LfdNr
        End Get
        Set(ByVal value As Integer)
            objR.LfdNr = value
            PropertyChanged("LfdNr")
        End Set
    End Property
    Public Property Sachbearbeiter As String
        Get
            Return strSachbearbeiter
        End Get
        Set(ByVal value As String)
            ' An empty value deletes the stored clerk entry, and any other value saves it. Both
            ' use Row.GutschriftNr, so a row must be attached. The parent is notified too, and the
            ' local field is updated either way.
            If value = "" Then
                evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, Row.GutschriftNr, TypAuftragStatus.StatusGutschrift)
            Else
                evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, value, Row.GutschriftNr, TypAuftragStatus.StatusGutschrift)
            End If
            strSachbearbeiter = value
            If Projektauftrag IsNot Nothing Then
                Projektauftrag.PropertyChanged("Sachbearbeiter")
            End If
            PropertyChanged("Sachbearbeiter")
        End Set
    End Property
    Public Overridable Property AdrNrSachbearbeiter As Integer
        Get
            ' With the per-status clerk option the number comes from this credit note's side data.
            ' A missing entry or a value CInt cannot convert gives 0. Without the option the
            ' parent order's clerk number is used.
            If Projektauftrag.ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
                Dim drg As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Projektauftrag.GetSonstDatenRow(TypAuftragStatus.StatusGutschrift, GutschriftNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter)
                If drg Is Nothing Then
                    Return 0
                Else
                    Try
                        Return CInt(drg.Wert)
                    Catch ex As Exception
                        Return 0
                    End Try
                End If
            Else
                Return Projektauftrag.AdrNrSachbearbeiter
            End If
        End Get
        Set(ByVal value As Integer)
            ' Writes side data only when the value differs from what the getter currently
            ' resolves, but always raises the notification.
            If AdrNrSachbearbeiter <> value Then
                Projektauftrag.SetSonstDaten(TypAuftragStatus.StatusGutschrift, GutschriftNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter, value.ToString)
            End If
            PropertyChanged("AdrNrSachbearbeiter")
        End Set
    End Property
    Public Property AuswahlSachbearbeiter As Basis.DataSets.tblAdressen.AdressenRow
        Get
            ' Looks up the clerk's address once, only for a positive number, and keeps it only
            ' when exactly one address matches; otherwise Nothing is returned and the lookup
            ' repeats on the next read.
            If objAuswahlSachbearbeiter Is Nothing AndAlso AdrNrSachbearbeiter > 0 Then
                Using ta As New Basis.DataSets.tblAdressenTableAdapters.AdressenTableAdapter
                    Dim dt As AdressenDataTable = ta.GetDataByGruppe_Nummer(4, AdrNrSachbearbeiter)
                    If dt.Rows.Count = 1 Then
                        objAuswahlSachbearbeiter = CType(dt.Rows(0), AdressenRow)
                    End If
                End Using
            End If
            Return objAuswahlSachbearbeiter
        End Get
        Set(ByVal value As Basis.DataSets.tblAdressen.AdressenRow)
            ' Selecting an address copies its search name into Sachbearbeiter and its number into
            ' AdrNrSachbearbeiter. Clearing the selection resets only the number to 0 and leaves
            ' the Sachbearbeiter text unchanged.
            objAuswahlSachbearbeiter = value
            If objAuswahlSachbearbeiter IsNot Nothing Then
                Sachbearbeiter = objAuswahlSachbearbeiter.SuchName
                AdrNrSachbearbeiter = objAuswahlSachbearbeiter.Nummer
            Else
                AdrNrSachbearbeiter = 0
            End If
        End Set
    End Property

    ''' <summary>
    ''' The interface event is private and is raised only through the PropertyChanged override, so
    ''' the base class and subclasses can notify through that method.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Overrides Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
    ''' <summary>
    ''' Reacts to any key change on the parent, whatever status or number the arguments carry. A row
    ''' that was deleted or detached unsubscribes itself here, which is the only place the handler
    ''' added in the constructor is removed.
    ''' </summary>
    Protected Overridable Sub HandlePJ_SonstKeyChanged(ByVal AuftragStatus As TypAuftragStatus, ByVal AlterSonstKey As String, ByVal NeuerSonstKey As String)
        If Row IsNot Nothing AndAlso (Row.RowState = DataRowState.Deleted OrElse Row.RowState = DataRowState.Detached) Then
            RemoveHandler objProjektauftrag.SonstKeyChanged, AddressOf HandlePJ_SonstKeyChanged
            Exit Sub
        End If
        PropertyChanged("BearbeitungGesperrt")
        PropertyChanged("Sperrgrund")
    End Sub

    Public Sub New(ByVal ParentPJ As clsProjektauftrag, ByVal R As Auftrag_GutschriftenRow)
        objProjektauftrag = ParentPJ
        objR = R
        ' Reads Row.GutschriftNr, so R must not be Nothing. strSachbearbeiter is passed to the
        ' loader for this order, number and status before the handler is attached.
        evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, strSachbearbeiter, Row.GutschriftNr, evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift)
        ' From here on the parent holds a reference to this model through the event until
        ' HandlePJ_SonstKeyChanged removes it.
        AddHandler objProjektauftrag.SonstKeyChanged, AddressOf HandlePJ_SonstKeyChanged
    End Sub

    Public Sub New()
        ' Loads the full credit note table and takes its first row, so at least one row must
        ' exist. No parent is set, so Projektauftrag stays Nothing for instances built this way.
        Dim ta As New tblAuftrag_GutschriftenTableAdapters.Auftrag_GutschriftenTableAdapter
        Dim dt As Auftrag_GutschriftenDataTable = ta.GetData
        objR = CType(dt.Rows(0), Auftrag_GutschriftenRow)
    End Sub

    Private objXRechnungMeldungen As List(Of clsPositionFehlerWarnung)
    Public ReadOnly Property XRechnungMeldungen As List(Of clsPositionFehlerWarnung)
        Get
            ' The same list instance is cleared and refilled on every read, so a list obtained
            ' earlier changes contents when the property is read again.
            If objXRechnungMeldungen Is Nothing Then
                objXRechnungMeldungen = New List(Of clsPositionFehlerWarnung)
            Else
                objXRechnungMeldungen.Clear()
            End If
            AddToXRechnungMeldungen(objXRechnungMeldungen)
            Return objXRechnungMeldungen
        End Get
    End Property
    Public Sub AddToXRechnungMeldungen(ByVal L As List(Of clsPositionFehlerWarnung))
        ' Runs the checks in order: routing ID, country code of address 1, then clerk and contact
        ' data. Entries are appended to L, which is never cleared here.
        If LeitwegID = "" Then
            L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.LeitwegIDFehlt, "LeitwegID fehlt"))
        End If
        If Adresse1.LKZGueltig = False Then
            L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "Ungültiges Länderkennzeichen angegeben '" & Adresse1.Land & "'"))
        End If
        ' Which clerk must be filled depends on the per-status option: this credit note's
        ' Sachbearbeiter when it is on, the parent order's when it is off.
        If (Projektauftrag.ProjektRegieVorgaben.AUFTR_SachbearbProStatus = True AndAlso Sachbearbeiter = "") OrElse (Projektauftrag.ProjektRegieVorgaben.AUFTR_SachbearbProStatus = False AndAlso Projektauftrag.Sachbearbeiter = "") Then
            L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.SachbearbeiterFehlerhaft, "Sachbearbeiter muß angegeben werden"))
        Else
            If AuswahlSachbearbeiter Is Nothing Then
                Using ta As New Quatero.Basis.DataSets.tblAdressenTableAdapters.AdressenTableAdapter
                    ' Without a resolved clerk address, addresses are searched by name prefix
                    ' using the SQL LIKE wildcard, and a warning is added depending on the match
                    ' count. The checks then continue with the company's phone and email.
                    Dim dt As AdressenDataTable = ta.GetDataByGruppe_LikeSuchname(4, Sachbearbeiter & "%")
                    If dt.Rows.Count > 1 Then
                        If Firmendaten.Telefon = "" Then L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.SachbearbeiterFehlerhaft, "Sachbearbeiter kann {0} Personal zugeordnet werden".Replace("{0}", "nicht eindeutig einem")))
                    Else
                        L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.SachbearbeiterFehlerhaft, "Sachbearbeiter kann {0} Personal zugeordnet werden".Replace("{0}", "keinem")))
                    End If
                End Using
                ' With no resolved clerk, the company phone and email are used. An empty value is
                ' an error, and a filled one gives a warning naming the value used.
                If Firmendaten.Telefon = "" Then
                    L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "Telefonnummer")))
                Else
                    L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "Telefonnummer der Firmendaten wird verwendet " & Firmendaten.Telefon))
                End If
                If Firmendaten.eMail = "" Then
                    L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.eMailAbsenderFehlt, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "eMail")))
                Else
                    L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.eMailAbsenderFehlt, "eMail der Firmendaten wird verwendet " & Firmendaten.eMail))
                End If
            Else
                ' With a resolved clerk, the company data is checked only for the contact fields
                ' the clerk's own address leaves empty; filled clerk fields add no message.
                If AuswahlSachbearbeiter.Telefon = "" Then
                    If Firmendaten.Telefon = "" Then
                        L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "Telefonnummer")))
                    Else
                        L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "Telefonnummer der Firmendaten wird verwendet " & Firmendaten.Telefon))
                    End If
                End If
                If AuswahlSachbearbeiter.eMail = "" Then
                    If Firmendaten.eMail = "" Then
                        L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.eMailAbsenderFehlt, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "eMail")))
                    Else
                        L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.eMailAbsenderFehlt, "eMail der Firmendaten wird verwendet " & Firmendaten.eMail))
                    End If
                End If
            End If
        End If
    End Sub
End Class
