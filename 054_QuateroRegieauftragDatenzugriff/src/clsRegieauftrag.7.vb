' Loads one Regie order header by its order number, builds its four address objects and lazily
' created lists (positions, text blocks, commission suggestions, online hours), and writes
' everything back. Loading hooks column-change tracking and snapshots the header values.
' SaveChanges uses that snapshot and the tracked columns when the header update hits a concurrency
' conflict. PropertyChanged serves data binding and stamps LetzteAenderung on edits. SaveChanges
' then saves dependent data in a fixed order, ending with the positions. Option Compare Text makes
' string comparisons in this file case-insensitive, e.g. the check against "LetzteAenderung".
Option Compare Text
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Registry

Partial Public Class clsRegieauftrag
    Implements System.ComponentModel.INotifyPropertyChanged, IProjektRegieVorgang, quatero.Druckengine.Interfaces.IZUGFeRDErzeugung
    Implements ICheckAufFremdUpdate
    Implements Quatero.Basis.Interfaces.IZUGFeRD_DateianhangVerarbeitung

    Public Prefix As String = ""
    ''' <summary>
    ''' Sentinel -1 means no value has been set; SaveChanges writes UseArbeitswerte to the
    ''' other-data table only when this differs from -1.
    ''' </summary>
    Private intUseArbeitswerte As Integer = -1
    ''' <summary>
    ''' Sentinel -99 means no price was set; SaveChanges persists PreisProArbeitswert only when the
    ''' value differs from -99.
    ''' </summary>
    Private dblPreisProArbeitswert As Double = -99
    Private strAbgerechnetMitAuftragNr As String = ""
    Private strAbgerechnetMitSonstKey As String = ""
    Private intAbgerechnetMitAuftragStatus As Integer = 0
    Private blnInterneBemerkungAnzeigen As Boolean = False
    ''' <summary>
    ''' When set, SaveChanges clears the flag and then calls ProjektAuswahllisteReload, so each
    ''' request triggers one reload.
    ''' </summary>
    Private blnProjektAuswahllisteReload As Boolean = False

#Region "Eigenschaften Positionskopf"

    Public Property OZMASKE As String Implements IProjektRegieVorgang.OZMaske
        Get
            ' An empty stored mask falls back to the default "11PPPP", so callers never receive an
            ' empty mask.
            If RegieDaten.Row.OZMASKE = "" Then
                Return "11PPPP"
            Else
                Return RegieDaten.Row.OZMASKE
            End If
        End Get
        Set(value As String)
            RegieDaten.Row.OZMASKE = value
            ' Two notifications are raised because the WPF-formatted mask is derived from the same
            ' column and bound controls must refresh both.
            Me.PropertyChanged("OZMASKE")
            Me.PropertyChanged("OZMASKEWPFFormat")
        End Set
    End Property
    Public Property OZSchrittweite As Integer
        Get
            Return RegieDaten.Row.OZSchrittweite
        End Get
        Set(value As Integer)
            RegieDaten.Row.OZSchrittweite = value
            Me.PropertyChanged("OZSchrittweite")
        End Set
    End Property

    Public Property StartOZ As String Implements IProjektRegieVorgang.StartOZ
        Get
            Return RegieDaten.Row.StartOZ
        End Get
        Set(value As String)
            RegieDaten.Row.StartOZ = value
            Me.PropertyChanged("StartOZ")
        End Set
    End Property

    Public Property RTFAlsANSIDrucken As Boolean
        Get
            ' 2 is the initial "not yet determined" value of the cached byte; whatever the lookup
            ' finds, the result is true only when the cached byte equals 1.
            If bytRTFAlsANSIDrucken = 2 Then

                Dim listRes = (From s As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow In TableKleinteil_SonstDaten.Rows Where s.WertID = 2 Select s).ToList

                If listRes.Count > 0 Then

                End If
            End If

            Return bytRTFAlsANSIDrucken = 1
        End Get
        Set(value As Boolean)

            ' Rows with WertID 2 are collected up front so the false branch can delete the first
            ' local match without another query.
            Dim listRes = (From s As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow In TableKleinteil_SonstDaten.Rows Where s.WertID = 2 Select s).ToList

            ' True removes the stored entry through the shared other-data helper; false deletes
            ' the first local WertID 2 row, if there is one. Neither branch changes
            ' bytRTFAlsANSIDrucken.
            If value Then
                evrovanRegieauftragSonstigeDaten.DeleteSonstDaten(TableKleinteil_SonstDaten, AuftragNr, 0, evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.Druck_RTFAlsANSIDrucken)
            Else
                If listRes.Count > 0 Then
                    listRes.First.Delete()
                End If
            End If


        End Set
    End Property


#End Region

#Region "Adreszugriff"

    ''' <summary>
    ''' Läd die Adresse.
    ''' </summary>
    ''' <param name="AdrArt">Adressenart</param>
    ''' <param name="AdrNummer">Kundennummer</param>
    Public Overridable Overloads Function LoadAdresse(ByVal AdrArt As Integer, ByVal AdrNummer As Integer) As clsBaseAdresse
        ' AdrNummer is not used; both overloads create the address object for the given address
        ' type only, without forcing a reload.
        Return CreateAdressObject(AdrArt)
    End Function
    Public Overridable Overloads Function LoadAdresse(ByVal AdrArt As Integer) As clsBaseAdresse
        Return CreateAdressObject(AdrArt)
    End Function

    ''' <summary>
    ''' Läd die Adressendaten in ein Objekt
    ''' </summary>
    Public Overridable Function CreateAdressObject(ByVal AdrArt As Integer, Optional ByVal AdrReload As Boolean = False) As clsBaseAdresse
        ' Overridable factory, so a derived class can supply its own address type; every address
        ' loaded in this file passes through here.
        Return New clsRegieAdresse(Me, AdrArt, AdrReload)
    End Function
#End Region

#Region "Kopfzugriff"

    Public Function SetAuftragDaten(ByVal AuftragNr As String) As Boolean

        ' Uses status 0 and an empty other-data key; the constructor taking an order number loads
        ' through this overload.
        Return SetAuftragDaten(AuftragNr, 0, "")


    End Function

    ''' <summary>
    ''' Setzt die Regiedaten
    ''' </summary>
    Public Function SetAuftragDaten(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String) As Boolean
        Dim objAdp As tblKleinteilKopfTableAdapters.KleinteilKopfTableAdapter = New tblKleinteilKopfTableAdapters.KleinteilKopfTableAdapter()
        Try
            ' The adapter returns every header row for the order number; only a result of exactly
            ' one row counts as found.
            objAuftragDT = objAdp.GetDataByAuftragNr(AuftragNr)
            If objAuftragDT.Rows.Count = 1 Then
                'Vorhandenen Datensatz lesen
                objRegieDaten = New clsKleinteilKopfEntity(Me, objAuftragDT.Rows(0))

                With DirectCast(objAuftragDT.Rows(0), tblKleinteilKopf.KleinteilKopfRow)
                    ' Address types 1 to 4 are created in sequence; ListeKommissionsVorschlaege
                    ' later reads Adresse1 and Adresse2.
                    Adresse1 = LoadAdresse(1)
                    Adresse2 = LoadAdresse(2)
                    Adresse3 = LoadAdresse(3)
                    Adresse4 = LoadAdresse(4)

                End With
                ' The handler is attached before the snapshot is taken, so any column edited
                ' afterwards is recorded for the concurrency fallback in SaveChanges.
                AddHandler objRegieDaten.Row.Table.ColumnChanged, AddressOf RegiedatenColumnChanged

                ' Snapshots the freshly loaded values; SaveChanges compares against them column by
                ' column if the header update fails with a concurrency exception.
                SaveCurrentRow()


            Else
                ' With no unique row, an entity without a row is kept, so later code that reaches
                ' RegieDaten.Row gets Nothing.
                objRegieDaten = New clsKleinteilKopfEntity(Me, Nothing)
                MsgBox("Regievorgang " & AuftragNr & " konnte nicht geladen werden!" & vbCrLf & objAdp.Connection.ConnectionString)
            End If

            ' Runs for both found and not-found orders, but is skipped if the load above throws.
            LoadAbrechnungsdaten()

        Catch ex As Exception
            MsgBox("Fehler beim Lesen aus Kleinteilkopf" & vbCrLf & ex.Message & vbCrLf & objAdp.Connection.ConnectionString)
        End Try

        ArtikelOhneLohnMinutenUebernehmen = False

        ' The result is True even when the order was not found or reading failed; failures are
        ' only reported through the message boxes.
        Return True

    End Function

    Private Sub RegiedatenColumnChanged(sender As Object, e As System.Data.DataColumnChangeEventArgs)
        If objColColumnGeaendert Is Nothing Then
            objColColumnGeaendert = New ObjectModel.Collection(Of DataColumn)
        End If

        ' Each column is recorded once, however often it changes; the collection grows for the
        ' lifetime of this instance.
        If Not objColColumnGeaendert.Contains(e.Column) Then
            objColColumnGeaendert.Add(e.Column)
        End If

    End Sub


#End Region

#Region "Zuschlaggruppe"

    Public ReadOnly Property ZuschlagGruppen As clsBaseZuschlaggruppenCollection
        Get
            If objZuschlagGruppen Is Nothing Then
                objZuschlagGruppen = New clsBaseZuschlaggruppenCollection
            End If

            Return objZuschlagGruppen
        End Get
    End Property

    ''' <summary>
    ''' Returns True when the group is found. Only Ret_Multi and, for a positive price per wage
    ''' minute, Ret_DMproMin are written. Ret_Gemein, Ret_LohnGeb and the allowance keep the
    ''' caller's values. Example: a group with PreisProLohnminute 0 leaves Ret_DMproMin unchanged.
    ''' </summary>
    Public Function ZuschlagGruppeExist(ByVal ZuschlagGruppe As String, ByRef Ret_Multi As Double _
                                          , ByRef Ret_DMproMin As Double, ByRef Ret_Gemein As Double _
                                             , ByRef Ret_LohnGeb As Double, ByRef Ret_AuslösungProStd_Hauswährung As Double) As Boolean Implements IProjektRegieVorgang.ZuschlagGruppeExist

        ' Creates the collection lazily, as the ZuschlagGruppen property does, so the lookup works
        ' before that property is first read.
        If objZuschlagGruppen Is Nothing Then
            objZuschlagGruppen = New clsBaseZuschlaggruppenCollection
        End If

        Dim objTmpZG As clsBaseZuschlaggruppe = objZuschlagGruppen.Find(ZuschlagGruppe)

        If Not objTmpZG Is Nothing Then
            Ret_Multi = objTmpZG.Zuschlag
            If objTmpZG.PreisProLohnminute > 0 Then
                Ret_DMproMin = objTmpZG.PreisProLohnminute
            End If
            Return True

        Else
            Return False
        End If
    End Function

#End Region

#Region "Eigene ProertyChanged-Routine fürs Binden"
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)

        ' Bound controls are notified first; the last-change stamp below runs afterwards and its
        ' errors are swallowed, so notification is never blocked.
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))

        Try

            'Sofern sich was ändert, LetzteÄnderung aktualisieren
            If Not RegieDaten Is Nothing Then
                If Not RegieDaten.Row Is Nothing Then
                    ' Only a row already in the Modified state is stamped; a freshly loaded,
                    ' unchanged row keeps its stored LetzteAenderung.
                    If RegieDaten.Row.RowState = DataRowState.Modified Then
                        If Not Name = "LetzteAenderung" AndAlso Me.BearbeitungErlaubt = True Then 'Verhindern, dass bei LetzteÄnderung PropertyChanged erneut mit LetzteÄnderung aufgerufen wird
                            LetzteAenderung = Date.Today
                        End If
                    End If
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "New-Routinen"
    Public Sub New()
        MyBase.New()

    End Sub

    Public Sub New(ByVal AuftragNr As String)
        ' Defaults to loading addresses immediately.
        Me.New(AuftragNr, True)
    End Sub

    Public Sub New(ByVal AuftragNr As String, ByVal AdressenSofortLaden As Boolean)
        MyBase.New()

        ' Set before SetAuftragDaten so the flag is already in place while the order and its
        ' addresses load.
        Me.AdressenSofortLaden = AdressenSofortLaden

        SetAuftragDaten(AuftragNr)

    End Sub
#End Region

#Region "Collection Textbausteine"
    Public ReadOnly Property ListeTextbausteine As Quatero.Basis.WPF.clsTextbausteine
        Get
            If objListeTextbausteine Is Nothing Then
                objListeTextbausteine = New Quatero.Basis.WPF.clsTextbausteine()
            End If

            Return objListeTextbausteine
        End Get
    End Property
#End Region

#Region "Kommisionsvorschläge"
    Public ReadOnly Property ListeKommissionsVorschlaege As ObjectModel.ObservableCollection(Of clsZeilentyp)
        Get
            If objListeKommissionsVorschlaege Is Nothing Then
                objListeKommissionsVorschlaege = New ObjectModel.ObservableCollection(Of clsZeilentyp)

                ' Built only once, from the first two addresses as "Nummer, Suchname" with ids 1
                ' and 2; later address changes do not refresh the list.
                objListeKommissionsVorschlaege.Add(New clsZeilentyp(1, Adresse1.Nummer & ", " & Adresse1.Suchname))
                objListeKommissionsVorschlaege.Add(New clsZeilentyp(2, Adresse2.Nummer & ", " & Adresse2.Suchname))
            End If

            Return objListeKommissionsVorschlaege
        End Get
    End Property
#End Region

#Region "ABA_OnlineStunden"

    Public ReadOnly Property ABA_OnlineStunden As System.Collections.ObjectModel.ObservableCollection(Of KT_ABA_Online_Stunden.KT_ABA_Online_StundenRow)
        Get
            If objABA_OnlineStunden Is Nothing Then
                objABA_OnlineStunden = New System.Collections.ObjectModel.ObservableCollection(Of KT_ABA_Online_Stunden.KT_ABA_Online_StundenRow)

                ' Copies the rows present at first access; rows added to TableABA_OnlineStunden
                ' afterwards do not appear in this collection.
                For Each rowstd As KT_ABA_Online_Stunden.KT_ABA_Online_StundenRow In TableABA_OnlineStunden.Rows
                    objABA_OnlineStunden.Add(rowstd)

                Next
            End If
            Return objABA_OnlineStunden
        End Get
    End Property

#End Region

#Region "Positionen"

#Region "Positionenzugriff"

#Region "Datatable für alle Positionen"
    ''' <summary>
    ''' Gibt die von gefilterte Datatble für Positionen zurück.
    ''' </summary>
    Public ReadOnly Property PositionenTable As tblKleinteilElemente.KleinteilElementeDataTable
        Get
            If objPositionenTable Is Nothing Then
                Using positionenTA = New  _
                     tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter

                    ' Loaded once per instance for the current AuftragNr; the adapter is disposed
                    ' right after the fill, and the table stays cached.
                    objPositionenTable = positionenTA.GetDataByNummer(AuftragNr)
                End Using

            End If
            Return objPositionenTable

        End Get
    End Property
#End Region

#Region "Datentable je Datum/Termin"
    Public Function PositionenZuTermin(ByVal AnzeigeFürTermin As clsKT_ABA_TerminEntity) As clsKleinteilElementeCollection
        Dim blnNeuAnlage As Boolean = False
        Dim objTmpPos As clsKleinteilElementeCollection
        If objColPosZuTermin Is Nothing Then
            objColPosZuTermin = New Collection
        End If
        ' Collections are cached per appointment under the key "K" plus its LfdNr, e.g. "K3" for
        ' LfdNr 3.
        If objColPosZuTermin.Contains("K" & AnzeigeFürTermin.LfdNr) Then
            objTmpPos = objColPosZuTermin("K" & AnzeigeFürTermin.LfdNr)
        Else

            objTmpPos = New clsKleinteilElementeCollection(Me, False, Nothing, Nothing)
            ' A new collection starts with a text-block position assigned to the appointment, so
            ' it never starts empty.
            Dim objKommissionPos As New clsKleinteilElementeEntity(objTmpPos, Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Textbaustein, False)
            objKommissionPos.TerminLfdNr = AnzeigeFürTermin.LfdNr


            objTmpPos.Add(objKommissionPos)

            blnNeuAnlage = True
            objColPosZuTermin.Add(objTmpPos, "K" & AnzeigeFürTermin.LfdNr)
        End If

        'jetzt die Positionen auf Kopfbasis einsammeln
        Dim blnEigentükmerNeuGelesen As Boolean = False

        Dim blnNeuLadenÜberschreiben As Boolean = False
        Dim blnAlterBearbeitungserlaubt As Boolean = BearbeitungErlaubt
        Dim objWhereTA As tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter = Nothing

        ' Takes the matching rows from the cached PositionenTable, ordered by LaufendeNummer. Each
        ' call appends an entity for every match, for new and cached collections alike.
        Dim listTmpGefiltert = From s In PositionenTable Order By s.LaufendeNummer Where s.TerminLfdNr = AnzeigeFürTermin.LfdNr

        For Each rowTmp In listTmpGefiltert.ToList
            If rowTmp.TerminLfdNr = AnzeigeFürTermin.LfdNr Then
                objTmpPos.Add(New clsKleinteilElementeEntity(objTmpPos, rowTmp))
            End If
        Next


        objTmpPos.AnzeigeFürTermin = AnzeigeFürTermin

        Return objTmpPos


    End Function

#End Region

#Region "Datentable je Status"

    Default Public Property PositionenZuStatus(ByVal AStatus As Integer, ByVal SonstKey As String) As clsKleinteilElementeCollection
        Get

            ' The status and key arguments are ignored; this default property always reads and
            ' writes the single Positionen collection.
            Return Positionen
        End Get
        Set(value As clsKleinteilElementeCollection)

            Positionen = value
        End Set
    End Property
#End Region

#Region "Collection der Positionen eines Auftrags holen"

    ''' <summary>
    ''' Erstellt die Positionen-Collection
    ''' </summary>
    Public Overridable Function CreatePositionenCollection() As clsKleinteilElementeCollection
        ' Overridable so derived classes can supply their own positions collection; Positionen
        ' calls it lazily.
        Return New clsKleinteilElementeCollection(Me)
    End Function

#End Region

#End Region

#Region "Positionen-Property"
    Public Property Positionen As clsKleinteilElementeCollection
        Get
            Try
                ' Creation errors are swallowed, so the getter can return Nothing if
                ' CreatePositionenCollection throws.
                If objPositionen Is Nothing Then
                    objPositionen = CreatePositionenCollection()

                End If
            Catch ex As Exception

            End Try

            Return objPositionen
        End Get
        Set(value As clsKleinteilElementeCollection)
            objPositionen = value
        End Set
    End Property

#End Region

#End Region

    Public Sub ReadFromDataRow(ByVal Row As DataRow)

    End Sub

#Region "Werteliste aller unveränderter Werte"
    ''' <summary>
    ''' Routine, die den aktuellen Wert des Dateninhaltes sichert und über ReadOnly für SaveChanges bereit hält
    ''' </summary>
    Public Sub SaveCurrentRow()
        ' On first use the collection is created from the current values and then the loop adds
        ' them again; later calls append to the existing collection.
        If objColOrigWerte Is Nothing Then
            objColOrigWerte = GetCurrentWerteCollection()
        End If

        For Each objColumn As DataColumn In objRegieDaten.Row.Table.Columns
            ' Values that cannot be added are skipped silently.
            Try
                objColOrigWerte.Add(objRegieDaten.Row.Item(objColumn))

            Catch ex As Exception

            End Try

        Next

    End Sub
    Private Function GetCurrentWerteCollection() As Collection
        Dim colWerte As New Collection
        For Each objColumn As DataColumn In objRegieDaten.Row.Table.Columns
            Try
                ' VB Collection is 1-based and holds one entry per successfully read column, in
                ' column order; SaveChanges indexes it with that assumption.
                colWerte.Add(objRegieDaten.Row.Item(objColumn))
            Catch ex As Exception
            End Try

        Next
        Return colWerte

    End Function

#End Region

#Region "Speicherung bei Werten, die auf jedenfall gespeichert werden"

    ''' <summary>
    ''' Speichert die Änderung in Regiedaten unabhängig von der sperre und der Zugehörigkeit
    ''' </summary>
    Public Sub SaveChanges() Implements IProjektRegieVorgang.SaveChanges
        Dim myTA As New Quatero.Regieauftrag.Datenzugriff.tblKleinteilKopfTableAdapters.KleinteilKopfTableAdapter

        'Projektbezogene Änderungen sofort in Projekte durchführen

        If Not objTable_KleinteilVerrechnet Is Nothing Then
            ' Project billing rows are written before the header, so they are saved even if the
            ' header update fails.
            Using TA As New quatero.Regieauftrag.Datenzugriff.tblKleinteil_Projekt_VerrechnungTableAdapters.Kleinteil_Projekt_VerrechnungTableAdapter
                TA.Update(objTable_KleinteilVerrechnet)
            End Using
        End If

        Try
            If Not myTA Is Nothing Then
                myTA.Update(RegieDaten.Row)
            End If
        Catch ex As DBConcurrencyException
            'erstmal alternative Speicherung versuchen
            Dim objColAktWerte As Collection = GetCurrentWerteCollection()
            ' Disabling ClearBeforeFill reloads the database values for this order into the same
            ' table without clearing it first.
            myTA.ClearBeforeFill = False
            myTA.FillByAuftragNr(objRegieDaten.Row.Table, AuftragNr)

            ' Index into the 1-based snapshot, advanced in step with the columns.
            Dim lng2 As Integer = 1

            For Each objColumn As DataColumn In objRegieDaten.Row.Table.Columns
                Try

                    ' Only columns whose reloaded value differs from the snapshot and that this
                    ' instance changed receive the snapshot value before the retry update.
                    If objRegieDaten.Row.Item(objColumn) <> objColOrigWerte.Item(lng2) Then
                        'Wert hat sich geändert

                        'wenn die Column von mir geändert wurde, dann nicht überschreiben
                        If Not objColColumnGeaendert Is Nothing Then
                            If objColColumnGeaendert.Contains(objColumn) Then
                                objRegieDaten.Row.Item(objColumn) = objColOrigWerte.Item(lng2)
                            End If
                        End If

                    End If
                    lng2 = lng2 + 1
                Catch Exc As Exception

                End Try

            Next

            myTA.Update(RegieDaten.Row)

        Catch ex As Exception
            ' Any other update error is swallowed, and saving continues with the dependent data
            ' below.
            Exit Try
        End Try


        SaveChangesHeatinglabel()

        If Not objSonstigeDaten Is Nothing Then
            SonstigeDaten.SaveChanges()
        End If

        SaveChangesBemerkungen()

        If Not objTermine Is Nothing Then
            objTermine.SaveChanges()
        End If

        ' The sentinel checks skip values never assigned in this instance; set values go into
        ' TableKleinteil_SonstDaten before SaveChangesSonstDaten runs.
        If Not dblPreisProArbeitswert = -99 Then
            evrovanRegieauftragSonstigeDaten.SetSonstDaten(TableKleinteil_SonstDaten, AuftragNr, 0, evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.PreisProArbeitswert, dblPreisProArbeitswert)
        End If

        If Not intUseArbeitswerte = -1 Then
            evrovanRegieauftragSonstigeDaten.SetSonstDaten(TableKleinteil_SonstDaten, AuftragNr, 0, evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.UseArbeitswerte, intUseArbeitswerte.ToString)
        End If

        SaveChangesSonstDaten()

        'Projektauswahl
        If blnProjektAuswahllisteReload Then
            blnProjektAuswahllisteReload = False
            ProjektAuswahllisteReload()
        End If

        SaveChangesAdressen()


        'Positionen speichern
        If Not objPositionen Is Nothing Then
            ' Positions are saved last and only if the collection was created, so an unopened
            ' order never loads positions just to save them.
            Positionen.SaveChanges()
        End If

    End Sub

#Region "Abspeicherung Adressen"

    Public Sub SaveChangesAdressen()
        ' The address table is saved only if it was already loaded.
        If Not objTableKleinteil_Adr Is Nothing Then
            Using TA As New quatero.Regieauftrag.Datenzugriff.tblKleinteil_AdrTableAdapters.Kleinteil_AdrTableAdapter
                TA.Update(TableKleinteil_Adr)
            End Using
        End If
    End Sub

#End Region

#End Region


    ''' <summary>
    ''' Read from the registry when the instance is created, with "0000" as the default.
    ''' </summary>
    Private strAktSuchHKZ As String = RegistryStr.GetSetting(RegistrySection.RegSivValues, "SuchHaendler", _
                                                                      "0000")

    Private objColHändler As New Collection

#Region "Umrechnungswechselkurs"
    ''' <summary>
    ''' -1 marks an exchange rate that has not been determined yet.
    ''' </summary>
    Private dblWechselkurs As Double = -1
#End Region

#Region "Sonstdaten"

    ''' <summary>
    ''' Ist der Text als reiner anstatt eines formatierten Textes abzuspeichern
    ''' </summary>
    Private bytRTFAlsANSIDrucken As Byte = 2

    Private blnFarbenGelesen As Boolean = False
    ''' <summary>
    ''' The upper bound 13 gives fourteen colors, indexes 0 to 13.
    ''' </summary>
    Private objAnzeigeFarben(13) As System.Windows.Media.Color

#End Region

    ''' <summary>
    ''' Default overhead percentage of 70, paired with the same default for wage-related costs
    ''' below.
    ''' </summary>
    Private dblVorgabeGemeinkostenProzent As Double = 70

    Private dblVorgabeLohnGebKostenProzent As Double = 70

#Region "ProjektAnzahlDokumente"
    ''' <summary>
    ''' -1 marks a document count that has not been determined yet.
    ''' </summary>
    Private intAnzahlDokumente As Integer = -1
#End Region
End Class
