' Reads, holds, writes and stores UGL interface files. ReadFile parses a file line by line by its
' three-letter prefix into header records (V, ADR), data records (POA, POT, POZ) and a footer
' record (END), which go into three position collections; each record wraps a row of one of five
' typed DataTables. WriteFile emits the headers, then the data records, then the end record, and
' SaveToDB pushes the tables to the database through table adapters. IsZielModel switches between
' export and import mode and decides which request types are offered. With Option Compare Text,
' every string comparison below ignores case, including prefix checks, the "nix" sentinel and HKZ
' matching.
Option Compare Text

Imports System.ComponentModel
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.IxmeTo
Imports System.Collections.ObjectModel
Imports System.Text
Imports System.IO
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.WPF
Imports Quatero.Basis

''' <summary>
''' Import-Export-Modell für die UGL-Schnittstelle.
''' Stellt Funktionen und Eigenschaften zur
''' Verfügung, die zur Organisation dieser Schnittstelle
''' notwendig sind.
''' </summary>
Public Class clsUGLImportExportModel
    Inherits clsBaseFileImportExport
    Implements IPosZusammenstellen, INotifyPropertyChanged

    ''' <summary>
    ''' Every change notification of the class is raised through this event, either by the
    ''' overridden PropertyChanged sub or by HandlerDataColumnChanged.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public ReadOnly Property BearbeitungGesperrt As Boolean
        Get
            ' A constant; no state of the model affects it.
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Der Basis-Pfad für das Schreiben der Export-Dateien
    ''' </summary>
    Public Property UGLUploadPfad As String
        Get
            ' "nix" is the default returned when the registry value is missing. Because of Option
            ' Compare Text, a stored "NIX" also falls back to the local path.
            Dim tmp = RegistryStr.GetSetting(RegistrySection.Pfade, "GC_UGL_Pfad", "nix")
            If tmp = "nix" Then
                ' Unlike the download default, this fallback has no trailing backslash, so callers
                ' must add a separator before appending a file name.
                tmp = App.ProgPfad.LokalerPfad & "Upload"
            End If
            Return tmp
        End Get
        Set(ByVal value As String)
            ' The value is written to the registry at once. The getter never caches, so each read
            ' goes back to the registry.
            RegistryStr.SaveSetting(RegistrySection.Pfade, "GC_UGL_Pfad", value)
            Me.PropertyChanged("UGLUploadPfad")
        End Set
    End Property

    ''' <summary>
    ''' Das Pfad in dem Import-Dateien gelesen werden.
    ''' </summary>
    Public Property UGLDownloadPfad As String
        Get
            Dim tmp = RegistryStr.GetSetting(RegistrySection.Pfade, "GC_UGL_Pfad_Down", "nix")
            If tmp = "nix" Then
                ' The fallback folder ends with a backslash, so a file name can be appended
                ' directly.
                tmp = App.ProgPfad.LokalerPfad & "Download\"
            End If
            Return tmp
        End Get
        Set(ByVal value As String)
            RegistryStr.SaveSetting(RegistrySection.Pfade, "GC_UGL_Pfad_Down", value)
            Me.PropertyChanged("UGLDownloadPfad")
        End Set
    End Property
    ''' <summary>
    ''' Das Modell für die Optionen und Verwaltung der Anzeigemodi 
    ''' für das UGL Import- und Exportfenster.
    ''' </summary>
    Private objOptionenModel As clsUiUGLExportOptionen
    Public ReadOnly Property OptionenModel As clsUiUGLExportOptionen
        Get
            ' Created on first access and kept for the lifetime of this instance. The options
            ' model receives Me so it can reach back into this model.
            If objOptionenModel Is Nothing Then
                objOptionenModel = New clsUiUGLExportOptionen(Me)
            End If
            Return objOptionenModel
        End Get
    End Property


    Private objTH As tblHaendler.HändlerDataTable

    ''' <summary>
    ''' Die Liste der Händler
    ''' </summary>
    Public ReadOnly Property HaendlerListe As tblHaendler.HändlerDataTable
        Get
            ' The dealer table is loaded once and cached. Dealers added to the database later only
            ' appear in a new model instance.
            If objTH Is Nothing Then
                Dim TA As New tblHaendlerTableAdapters.HändlerTableAdapter
                objTH = TA.GetData
                TA = Nothing
            End If
            Return objTH
        End Get
    End Property


    ''' <summary>
    ''' Die Liste der Anfragearten bei UGL
    ''' </summary>
    Private objListeAnfragearten As Collection(Of clsUGLAnfrageart)
    Public ReadOnly Property ListeAnfragearten As Collection(Of clsUGLAnfrageart)
        Get
            ' Every read clears and refills the same collection instance. A consumer holding a
            ' reference therefore sees its content swap whenever IsZielModel changes and the
            ' property is read again.
            If objListeAnfragearten Is Nothing Then
                objListeAnfragearten = New Collection(Of clsUGLAnfrageart)
            Else
                objListeAnfragearten.Clear()
            End If
            ' A target model offers TB, AN and BE; a source model offers PA and AB.
            If Me.IsZielModel Then
                objListeAnfragearten.Add(New clsUGLAnfrageart("TB", "Abrufauftrag"))
                objListeAnfragearten.Add(New clsUGLAnfrageart("AN", "Anfrage"))
                objListeAnfragearten.Add(New clsUGLAnfrageart("BE", "Bestellung"))
            Else
                objListeAnfragearten.Add(New clsUGLAnfrageart("PA", "Preisangebot"))
                objListeAnfragearten.Add(New clsUGLAnfrageart("AB", "Auftragsbestätigung"))
            End If
            Return objListeAnfragearten
        End Get
    End Property

    ''' <summary>
    ''' Umfasst den Export-Vorgang.
    ''' </summary>
    Private blnExportLaeuft As Boolean
    ''' <summary>
    ''' WriteFile sets this to True before the first record is written and back to False after the
    ''' end record.
    ''' </summary>
    Public Property ExportLaeuft As Boolean
        Get
            Return blnExportLaeuft
        End Get
        Set(ByVal value As Boolean)
            blnExportLaeuft = value
            Me.PropertyChanged("ExportLaeuft")
        End Set
    End Property


    ''' <summary>
    ''' Reaktion auf die Änderung des aktuellen Datensatzes.
    ''' </summary>
    Private Sub CurrentRecordChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Forwards the event as a change notification of "CurrentRecord" and does nothing else.
        Me.PropertyChanged("CurrentRecord")
    End Sub

    ''' <summary>
    ''' Kennzeichnet Ein- oder Ausgabe-Modus.
    ''' </summary>
    Enum TypImportExportModus
        Export = 0
        Import = 1
    End Enum
    ''' <summary>
    ''' Stored as Integer. The values come from TypImportExportModus through the IsZielModel setter.
    ''' </summary>
    Private intModus As Integer

    ''' <summary>
    ''' Modus ist Ein-oder Ausgabe
    ''' </summary>
    Public Property Modus As Integer
        Get
            Return intModus
        End Get
        Set(ByVal value As Integer)
            intModus = value
            Me.PropertyChanged("Modus")
        End Set
    End Property
    ''' <summary>
    ''' Derived from IsZielModel. The IsZielModel setter raises notifications for both names, so
    ''' bindings to either one refresh.
    ''' </summary>
    Public ReadOnly Property IsQuellModel As Boolean
        Get
            Return Not Me.IsZielModel
        End Get
    End Property


    Private blnIsZielModel As Boolean
    ''' <summary>
    ''' Setting True switches to Export mode and allows deletions. Setting False switches to Import
    ''' mode but leaves AllowPosDelete as it was, so a model switched back from target to source
    ''' keeps deletions allowed.
    ''' </summary>
    Public Overridable Property IsZielModel As Boolean
        Get
            Return blnIsZielModel
        End Get
        Set(ByVal value As Boolean)
            blnIsZielModel = value
            If value Then
                Me.Modus = TypImportExportModus.Export
                Me.AllowPosDelete = True
            Else
                Me.Modus = TypImportExportModus.Import
            End If
            Me.PropertyChanged("IsZielModel")
            Me.PropertyChanged("IsQuellModel")
        End Set
    End Property

    ''' <summary>
    ''' These five tables back the records: each record wraps a row created from one of them.
    ''' ReadFile clears all five and SaveToDB updates them.
    ''' </summary>
    Private objDTLaumKopf As tblLaum_Kopf.Laum_KopfDataTable
    Private objDTLaumPos As tblLaum_Positionen.Laum_PositionenDataTable
    Private objDTLaumText As tblLaum_Texte.Laum_TexteDataTable
    Private objDTLaumAdr As tblLaum_Adresse.Laum_AdresseDataTable
    Private objDTLaumEND As tblLaum_END.Laum_ENDDataTable


    Sub New()
        MyBase.New()
        ' The three collections get Me as parent, so their records can reach this model.
        Me.Datenzeilen = New clsUGLPositionCollection(Me)
        Me.Kopfzeilen = New clsUGLPositionCollection(Me)
        Me.Fusszeilen = New clsUGLPositionCollection(Me)

        Me.objDTLaumKopf = New tblLaum_Kopf.Laum_KopfDataTable
        ' Only the header table gets a ColumnChanged handler. Edits to header columns therefore
        ' raise notifications and refresh commands; edits in the other four tables do not.
        AddHandler Me.objDTLaumKopf.ColumnChanged, AddressOf Me.HandlerDataColumnChanged
        Me.objDTLaumPos = New tblLaum_Positionen.Laum_PositionenDataTable
        Me.objDTLaumAdr = New tblLaum_Adresse.Laum_AdresseDataTable
        Me.objDTLaumEND = New tblLaum_END.Laum_ENDDataTable
        Me.objDTLaumText = New tblLaum_Texte.Laum_TexteDataTable
    End Sub

    ''' <summary>
    ''' Factory used by the base class to obtain a fresh, empty model of this type.
    ''' </summary>
    Public Overrides Function CreateNewInstance() As clsBaseFileImportExport
        Return New clsUGLImportExportModel
    End Function


    ''' <summary>
    ''' Gibt die aktuelle instanz der DataTable objDTLaumKopf 
    ''' </summary>
    Public Function DTLaumKopf() As tblLaum_Kopf.Laum_KopfDataTable
        Return Me.objDTLaumKopf
    End Function

    ''' <summary>
    ''' Gibt die aktuelle instanz der DataTable objDTLaumPos 
    ''' zurück.
    ''' </summary>
    Public Function DTLaumPos() As tblLaum_Positionen.Laum_PositionenDataTable
        Return Me.objDTLaumPos
    End Function

    ''' <summary>
    ''' Returns the live texts table behind the POT records. ReadFile clears it, and SaveToDB
    ''' attaches detached POT rows to it before updating.
    ''' </summary>
    Public Function DTLaumText() As tblLaum_Texte.Laum_TexteDataTable
        Return Me.objDTLaumText
    End Function

    ''' <summary>
    ''' Gibt die aktuelle instanz der DataTable objDTLaumAdr
    ''' zurück.
    ''' </summary>
    Public Function DTLaumAdr() As tblLaum_Adresse.Laum_AdresseDataTable
        Return Me.objDTLaumAdr
    End Function

    ''' <summary>
    ''' Gibt die aktuelle instanz der DataTable objDTLaumEND 
    ''' zurück.
    ''' </summary>
    Public Function DTLaumEND() As tblLaum_END.Laum_ENDDataTable
        Return Me.objDTLaumEND
    End Function

    ''' <summary>
    ''' Der Vorlaufsatz (V) 
    ''' </summary>
    Private objVSatz As clsUGLSatz_V
    Public Property VSatz As clsUGLSatz_V
        Get
            ' The lazily created V record wraps a new, detached header row and is not added to
            ' Kopfzeilen. Nummer starts as an empty string, so the Nummer property reads "" until
            ' ReadFile or a caller sets it.
            If Me.objVSatz Is Nothing Then
                Me.objVSatz = New clsUGLSatz_V(Me.Kopfzeilen, Me.objDTLaumKopf.NewLaum_KopfRow)
                Me.objVSatz.Row.Nummer = ""
            End If
            Return Me.objVSatz
        End Get

        Set(ByVal value As clsUGLSatz_V)
            Me.objVSatz = value
            Me.PropertyChanged("VSatz")
        End Set
    End Property

    ''' <summary>
    ''' Die Adressdaten
    ''' </summary>
    Private objAdrSatz As clsUGLSatz_Adr
    Public ReadOnly Property AdrSatz As clsUGLSatz_Adr
        Get
            ' Only ReadFile assigns this, whenever it meets an ADR line; otherwise it is Nothing,
            ' and SaveToDB then skips the address table.
            Return Me.objAdrSatz
        End Get
    End Property

    ''' <summary>
    ''' Der Endsatz (END)
    ''' </summary>
    Private objEndSatz As clsUGLSatz_END
    Public ReadOnly Property EndSatz As clsUGLSatz_END
        Get
            ' Built once on first access. Its KopfNummer copies Nummer as it is at that moment, so
            ' SaveToDB assigns it again before updating. ReadFile puts a parsed END record into
            ' Fusszeilen without storing it here, so the first access after a read still builds
            ' and appends a new record.
            If Me.objEndSatz Is Nothing Then
                Me.objEndSatz = New clsUGLSatz_END(Me.Fusszeilen, Me.DTLaumEND.NewLaum_ENDRow)
                Me.objEndSatz.Row.Kennung = Me.objEndSatz.KZ
                Me.objEndSatz.Row.KopfNummer = Nummer
                ' The row is attached to the END table immediately, so SaveToDB's update includes
                ' it.
                Me.objDTLaumEND.Rows.Add(Me.objEndSatz.Row)

                Me.Fusszeilen.Append(Me.objEndSatz)


                Me.PropertyChanged("EndSatz")
            End If
            Return Me.objEndSatz
        End Get
    End Property


    ''' <summary>
    ''' The number of selected source positions, set by AnzahlQuellPositionenGewaehltChanged (in
    ''' target mode only) and by AnzahlLinkedPositionenGewaehltChanged (in every mode).
    ''' </summary>
    Private intAnzahlQuelleGewählt As Integer


    ''' <summary>
    ''' Die aktuell gewählte Position.
    ''' </summary>
    Private objSelectedPosition As Object
    Public Overridable Property SelectedPosition As Object
        Get
            Return objSelectedPosition
        End Get
        Set(ByVal value As Object)
            objSelectedPosition = value
            Me.PropertyChanged("SelectedPosition")
        End Set
    End Property

    Public Property DeletedPositionen As clsBasePositionCollection

    Private Function CreateSatz_A() As clsUGLSatz_P
        ' Creates a P record around a new positions row that stays detached until SaveToDB adds it
        ' to the positions table.
        Return New clsUGLSatz_P(Me.Datenzeilen, Me.objDTLaumPos.NewLaum_PositionenRow)
    End Function


    Private blnAllowPosDelete As Boolean
    Public Property AllowPosDelete As Boolean
        Get
            Return blnAllowPosDelete
        End Get
        Set(ByVal value As Boolean)
            blnAllowPosDelete = value
            Me.PropertyChanged("AllowPosDelete")
        End Set
    End Property

    Private blnUnCheckAll As Boolean
    Public Property UnCheckAll As Boolean
        Get
            Return blnUnCheckAll
        End Get
        Set(ByVal value As Boolean)
            ' Every data record gets Selected1Direkt set. After that, only the first record also
            ' gets Selected1 set, so exactly one assignment goes through the ordinary Selected1
            ' property. With no data records, only the notification is raised.
            blnUnCheckAll = value
            If Me.Datenzeilen.Count > 0 Then
                For Each S As clsBaseImportExportSatz In Me.Datenzeilen.Items
                    S.Selected1Direkt = value
                Next
                Me.Datenzeilen.Items.item(0).Selected1 = value
            End If
            Me.PropertyChanged("UnCheckAll")
        End Set
    End Property

    Public Sub AnzahlQuellPositionenGewaehltChanged(ByVal sender As Object, ByVal NeueAnzahl As Integer)
        ' Only a target model stores the count and refreshes the two info-text visibilities.
        ' "SelectedPositionen" is notified in both modes.
        If Me.IsZielModel Then
            intAnzahlQuelleGewählt = NeueAnzahl
            Me.PropertyChanged("QuellInfoTextVisibility")
            Me.PropertyChanged("ZielInfoTextVisibility")
        End If
        Me.PropertyChanged("SelectedPositionen")
    End Sub

    ''' <summary>
    ''' Die zum Kopieren oder Verschieben gewählten Positionen
    ''' </summary>
    Private objItemsForCopyMove As clsBasePositionCollection
    Public Property ItemsForCopyMove As clsBasePositionCollection
        Get
            Return objItemsForCopyMove
        End Get
        Set(ByVal value As clsBasePositionCollection)
            objItemsForCopyMove = value
            Me.PropertyChanged("ItemsForCopyMove")
        End Set
    End Property

    Private objCmdSelectDatei As UiDelegateCommand
    Private objCmdExportDaten As UiDelegateCommand

    ''' <summary>
    ''' Reads and writes the value in the header row, so the first access creates VSatz lazily.
    ''' </summary>
    Public Property AnfrageAn As String
        Get
            Return Me.VSatz.Row.AnfrageAn
        End Get
        Set(ByVal value As String)
            Me.VSatz.Row.AnfrageAn = value
            Me.PropertyChanged("AnfrageAn")
            ' An empty value only clears the field. A non-empty value is looked up among the
            ' dealers; the comparison is late-bound and ignores case. On the first match,
            ' NummerBeiUns goes to LieferantNrDesGH and NummerBeiLieferant goes to KundenNrBeiGH.
            ' With no match, both fields keep their previous values.
            If value <> "" Then
                For Each H As Object In Me.HaendlerListe
                    If H.Nummer = value Then
                        Me.VSatz.Row.LieferantNrDesGH = H.NummerBeiUns
                        Me.VSatz.Row.KundenNrBeiGH = H.NummerBeiLieferant
                        Me.PropertyChanged("VSatz")
                        ' In a source model, every position is stamped with the chosen dealer
                        ' code, which WriteFile later compares against AnfrageAn.
                        If Me.IsQuellModel Then
                            For Each P As Object In Me.PositionenCollection.Items
                                P.HKZ = value
                            Next
                        End If
                        ' The DirectCast throws InvalidCastException if PositionenCollection is
                        ' not a clsUGLPositionCollection. The constructor sets up such a
                        ' collection, but the PositionenCollection setter accepts any base
                        ' collection.
                        DirectCast(Me.PositionenCollection, clsUGLPositionCollection).ParentUGLImportExport.VorgabeHKZ = value
                        Exit For
                    End If
                Next
            End If
            ' Makes the export command re-evaluate whether it can run, because the request fields
            ' feed into that decision.
            If Me.objCmdExportDaten IsNot Nothing Then Me.objCmdExportDaten.RaiseCanExecuteChanged()
        End Set
    End Property

    Public Property AnfrageArt As String
        Get
            Return Me.VSatz.Row.AnfrageArt
        End Get
        Set(ByVal value As String)
            Me.VSatz.Row.AnfrageArt = value
            Me.PropertyChanged("AnfrageArt")
            If Me.objCmdExportDaten IsNot Nothing Then Me.objCmdExportDaten.RaiseCanExecuteChanged()
        End Set
    End Property

    Public Property AnfrageNummer As String
        Get
            Return Me.VSatz.Row.AnfrageNummer
        End Get
        Set(ByVal value As String)
            Me.VSatz.Row.AnfrageNummer = value
            Me.PropertyChanged("AnfrageNummer")
            If Me.objCmdExportDaten IsNot Nothing Then Me.objCmdExportDaten.RaiseCanExecuteChanged()
        End Set
    End Property

    Public Property Nummer As String
        Get
            Return Me.VSatz.Row.Nummer
        End Get
        Set(ByVal value As String)
            Me.VSatz.Row.Nummer = value
            Me.PropertyChanged("Nummer")
            If Me.objCmdExportDaten IsNot Nothing Then Me.objCmdExportDaten.RaiseCanExecuteChanged()
        End Set
    End Property

    Public Overrides Property Dateiname As String
        Get
            ' The file name lives in the header row, so reading it creates VSatz lazily.
            Return Me.VSatz.Row.Dateiname
        End Get
        Set(ByVal value As String)
            Me.VSatz.Row.Dateiname = value
            If Me.objCmdExportDaten IsNot Nothing Then Me.objCmdExportDaten.RaiseCanExecuteChanged()
            Me.PropertyChanged("Dateiname")
        End Set
    End Property

    Private strFilter As String = "Alle Dateien (*.*)|*.*"
    Public Property Filter As String
        Get
            Return strFilter
        End Get
        Set(ByVal value As String)
            strFilter = value
            Me.PropertyChanged("Filter")
        End Set
    End Property

    Public ReadOnly Property ShowVorlaufFelder As Boolean
        Get
            Try
                ' In a target model, the fields show once data records exist; in a source model,
                ' once a file name is set. Any exception during the check yields False.
                If Me.IsZielModel Then
                    Return Me.Datenzeilen.Count > 0
                End If
                Return Me.Dateiname <> ""
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Private Function ToCollection(ByVal C As clsBasePositionCollection) As Collection
        Dim Erg As New Collection
        ' Each item is cast to clsBaseProjektRegiePosition, so an item of another type makes the
        ' loop throw.
        For Each P As clsBaseProjektRegiePosition In C.Items
            Erg.Add(P)
        Next
        Return Erg
    End Function

    Private Function CanExec_cmdCopyAppendPosition() As Boolean
        ' True only when a non-empty selection is present.
        Return Me.ItemsForCopyMove IsNot Nothing AndAlso Me.ItemsForCopyMove.Count > 0
    End Function

    ''' <summary>
    ''' Empty hook for derived classes; this class does nothing here.
    ''' </summary>
    Public Overridable Sub CreateVSatz(ByVal objP As clsBaseProjektRegiePosition)
    End Sub

#Region "Commands"

#Region "USER-Funktionen"

    ''' <summary>
    ''' Matches the data records of a received file against the stored positions of the header found
    ''' by AnfrageNummer. Matched rows get the received quantity, unit price and text; unmatched
    ''' records become new rows. The result is then written back. Nothing happens when AnfrageNummer
    ''' is empty or no header matches.
    ''' </summary>
    Private Sub UGLPrüfen(ByVal HKZ As String)
        Dim Gefunden As Boolean
        Dim Zaehler As Integer = 0
        Select Case Me.VSatz.Row.AnfrageArt
            Case "TB"
            Case "AN", "BE", "A0", "A1", "A2", "PA"
            Case "AB"
        End Select
        If Me.VSatz.Row.AnfrageNummer <> "" Then
            Dim DTKopf As tblLaum_Kopf.Laum_KopfDataTable
            Dim KopfNummer As String
            Dim P As clsUGLSatz_P
            Dim TAKopf As New tblLaum_KopfTableAdapters.Laum_KopfTableAdapter
            DTKopf = TAKopf.GetDataByAnfrageNummerHW(Me.VSatz.Row.AnfrageNummer)
            TAKopf = Nothing
            If DTKopf.Rows.Count > 0 Then
                ' Only the first header row returned is used, even when several share the request
                ' number.
                KopfNummer = CStr(DTKopf.Rows(0)("Nummer"))
                Dim DTPos As tblLaum_Positionen.Laum_PositionenDataTable
                Select Case Me.VSatz.Row.AnfrageArt
                    Case "PA"
                    Case "AB"
                End Select
                Dim TAPos As New tblLaum_PositionenTableAdapters.Laum_PositionenTableAdapter
                DTPos = TAPos.GetDataByKopfNummer(KopfNummer)
                TAPos = Nothing
                ' Zaehler is shared by P, POT and POZ records. The first unmatched record of any
                ' kind gets "Neu_0001" and 90001, the second "Neu_0002" and 90002.
                For Each S As clsBaseImportExportSatz In Me.Datenzeilen.Items
                    If TypeOf S Is clsUGLSatz_P Then
                        P = DirectCast(S, clsUGLSatz_P)
                        Gefunden = False
                        For Each R As tblLaum_Positionen.Laum_PositionenRow In DTPos
                            ' A stored row matches only if its PosNrHW is numeric, greater than
                            ' zero and textually equal (ignoring case). "0" therefore never
                            ' matches, and "010" does not match "10". The first matching row wins.
                            If IsNumeric(R.PosNrHW) AndAlso Val(R.PosNrHW) > 0 AndAlso R.PosNrHW = P.Row.PosNrHW Then
                                Gefunden = True
                                R.Menge_Empfangen = P.Row.Menge
                                If R.Menge_Empfangen > 0 Then
                                    ' Netto is divided by 100 and then by the quantity, rounded to
                                    ' two decimals. Example: Netto 12345 and Menge 5 give 123.45 /
                                    ' 5 = 24.69.
                                    R.EK_Empfangen = UtilDouble.SetNachkomma(P.Row.Netto / 100 / R.Menge_Empfangen, 2)
                                Else
                                    ' With a quantity of zero or less, the whole amount divided by
                                    ' 100 becomes the price, which avoids dividing by zero.
                                    R.EK_Empfangen = P.Row.Netto / 100
                                End If
                                ' When both description lines are blank, the result is just ", ".
                                R.Text_Empfangen = Trim(P.Row.Bez_1) & ", " & Trim(P.Row.Bez_2)
                                ' An existing article number is never overwritten; it is only
                                ' filled in when the stored one is empty and the received one is
                                ' not blank.
                                If R.Artikelnummer = "" AndAlso Trim(P.Row.Artikelnummer) <> "" Then R.Artikelnummer = P.Row.Artikelnummer
                                R.Mengeneinheit = P.Row.Mengeneinheit
                                Exit For
                            End If
                        Next
                        If Not Gefunden Then
                            Zaehler += 1
                            ' A new row carries the record's KZ, wholesaler position number,
                            ' article number, quantity, Netto and the passed dealer code, with the
                            ' joined descriptions as received text.
                            DTPos.AddLaum_PositionenRow(KopfNummer, "Neu_" & Format(Zaehler, "0000"), 90000 + Zaehler, S.KZ, P.Row.PosNrGH, P.Row.Artikelnummer, 0, "", "", 0, "0", 0, 0, 0, "Neuer Art._" & Format(Zaehler, "0000"), P.Menge, P.Row.Netto, HKZ, Trim(P.Row.Bez_1) & ", " & Trim(P.Row.Bez_2), P.Row.Mengeneinheit)
                        End If
                    ElseIf TypeOf S Is clsUGLSatz_POT Then
                        Dim T As clsUGLSatz_POT = DirectCast(S, clsUGLSatz_POT)
                        Gefunden = False
                        For Each R As tblLaum_Positionen.Laum_PositionenRow In DTPos
                            If IsNumeric(R.PosNrHW) AndAlso Val(R.PosNrHW) > 0 AndAlso R.PosNrHW = T.Row.PosNrHW Then
                                Gefunden = True
                                ' A text record carries no quantity or price, so only the four
                                ' text lines are joined into the received text.
                                R.Menge_Empfangen = 0
                                R.EK_Empfangen = 0
                                R.Text_Empfangen = Trim(T.Row.Text_1) & ", " & Trim(T.Row.Text_2) & ", " & Trim(T.Row.Text_3) & ", " & Trim(T.Row.Text_4)
                                Exit For
                            End If
                        Next
                        If Not Gefunden Then
                            Zaehler += 1
                            ' New text rows get an empty KZ, zero quantity and zero Netto.
                            DTPos.AddLaum_PositionenRow(KopfNummer, "Neu_" & Format(Zaehler, "0000"), 90000 + Zaehler, "", T.Row.PosNrGH, "", 0, "", "", 0, "0", 0, 0, 0, "Neuer Art._" & Format(Zaehler, "0000"), 0, 0, HKZ, Trim(T.Row.Text_1) & ", " & Trim(T.Row.Text_2) & ", " & Trim(T.Row.Text_3) & ", " & Trim(T.Row.Text_4), "")
                        End If
                    ElseIf TypeOf S Is clsUGLSatz_POZ Then
                        ' Handled like a P record: same matching rule, price derivation and
                        ' new-row layout.
                        Dim Z As clsUGLSatz_POZ = DirectCast(S, clsUGLSatz_POZ)
                        Gefunden = False
                        For Each R As tblLaum_Positionen.Laum_PositionenRow In DTPos
                            If IsNumeric(R.PosNrHW) AndAlso Val(R.PosNrHW) > 0 AndAlso R.PosNrHW = Z.Row.PosNrHW Then
                                Gefunden = True
                                R.Menge_Empfangen = Z.Row.Menge
                                If R.Menge_Empfangen > 0 Then
                                    R.EK_Empfangen = UtilDouble.SetNachkomma(Z.Row.Netto / 100 / R.Menge_Empfangen, 2)
                                Else
                                    R.EK_Empfangen = Z.Row.Netto / 100
                                End If
                                R.Text_Empfangen = Trim(Z.Row.Bez_1) & ", " & Trim(Z.Row.Bez_2)
                                If R.Artikelnummer = "" AndAlso Trim(Z.Row.Artikelnummer) <> "" Then R.Artikelnummer = Z.Row.Artikelnummer
                                R.Mengeneinheit = Z.Row.Mengeneinheit
                                Exit For
                            End If
                        Next
                        If Not Gefunden Then
                            Zaehler += 1
                            DTPos.AddLaum_PositionenRow(KopfNummer, "Neu_" & Format(Zaehler, "0000"), 90000 + Zaehler, S.KZ, Z.Row.PosNrGH, Z.Row.Artikelnummer, 0, "", "", 0, "0", 0, 0, 0, "Neuer Art._" & Format(Zaehler, "0000"), Z.Menge, Z.Row.Netto, HKZ, Trim(Z.Row.Bez_1) & ", " & Trim(Z.Row.Bez_2), Z.Row.Mengeneinheit)
                        End If
                    End If
                Next
                Dim TAUpdate As New tblLaum_PositionenTableAdapters.Laum_PositionenTableAdapter
                ' Writes back both the modified matched rows and the newly added rows.
                TAUpdate.Update(DTPos)
                TAUpdate = Nothing
            End If
        End If
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Reset to zero at the start of WriteFile and incremented once per header and data record.
    ''' </summary>
    Private intExportCounter As Integer

    ''' <summary>
    ''' Zählt die exportierten Datensätze.
    ''' </summary>
    Public Overrides Sub DatensatzExportiert(ByVal E As clsBaseImportExportSatz)
        ' Every header and data record visited in WriteFile counts, including ADR records that are
        ' skipped and data records that are not written.
        Me.intExportCounter += 1
        Me.PropertyChanged(NameOf(RowCountExportiert))
    End Sub

    Public ReadOnly Property RowCountExportiert As Integer
        Get
            Return intExportCounter
        End Get
    End Property


    ''' <summary>
    ''' Exportieren der Daten als UGL Dateien.
    ''' </summary>
    Public Overloads Overrides Function WriteFile(ByVal FileName As String) As Boolean

        Dim Erg As Boolean = False
        ' Nothing is written unless the output directory check succeeds. FileMode.Create
        ' overwrites an existing file.
        If CheckOutputDirectory(FileName, True) Then

            Dim objFSDatei As New FileStream(FileName, FileMode.Create)

            'Die Datei zum schreiben öffnen.
            Dim objSWDatei As New StreamWriter(objFSDatei, System.Text.Encoding.GetEncoding(850))

            ' The counters are reset and announced before any record is written, so a bound
            ' progress display starts at zero.
            Me.intExportCounter = 0
            Me.PropertyChanged("RowCountTotal")
            Me.PropertyChanged("RowCountExportiert")

            Me.ExportLaeuft = True

            If Me.objKopfzeilen IsNot Nothing Then
                For Each R As clsBaseImportExportSatz In Me.objKopfzeilen.Items
                    If TypeOf R Is clsUGLSatz_Adr Then
                        Dim Adr As clsUGLSatz_Adr = TryCast(R, clsUGLSatz_Adr)
                        ' An address record is written only when at least one of Name1 to Name3 is
                        ' non-empty. Other header records, such as V, are always written.
                        If Not (Adr.Row.Name1 = "" AndAlso
                                Adr.Row.Name2 = "" AndAlso
                                Adr.Row.Name3 = "") Then

                            R.Write(objSWDatei)

                        End If
                    Else
                        R.Write(objSWDatei)
                    End If
                    'Ereignis zum vermerken der erfolgten abgleichung
                    Me.DatensatzExportiert(R)
                Next
            End If
            ' Only P records are written from this loop. POT records appear only as the text block
            ' in front of a P record, and POZ records are not written at all.
            If Me.objDatenzeilen IsNot Nothing Then
                For Each R As clsBaseImportExportSatz In Me.objDatenzeilen.Items
                    If TypeOf R Is clsUGLSatz_P Then
                        ' The text block is written when the position's dealer code differs from
                        ' AnfrageAn (ignoring case), or in every case when DetailsExportieren is
                        ' set.
                        If TryCast(R, clsUGLSatz_P).HKZ <> Me.AnfrageAn OrElse
                            DirectCast(Me.PositionenCollection, clsUGLPositionCollection).DetailsExportieren Then
                            'Die Start- und Stop Nummer der Sätze bei weiter unten
                            '(gleiche Positionsnummer) ermitteln
                            Dim I As Integer = Me.objDatenzeilen.IndexOf(R) - 1
                            'Schleife so lange bis eine solche Nummer gefunden wurde
                            For x As Integer = I To 0 Step -1

                                Dim T As clsUGLSatz_POT = TryCast(Me.objDatenzeilen.Item(x), clsUGLSatz_POT)
                                If T IsNot Nothing AndAlso
                                   Trim(CType(T, clsUGLSatz_POT).Row.PosNrHW) = Trim(TryCast(R, clsUGLSatz_P).Row.PosNrHW) Then

                                    'Die letzte Position... ausgeben
                                    'Der Satz ist aber noch nicht dabei. Also nicht herunter auf Null
                                    If x = 0 Then
                                        For KZ = x To Me.objDatenzeilen.IndexOf(R) - 1
                                            Dim Satz As clsUGLSatz_POT = TryCast(Me.objDatenzeilen.Item(KZ), clsUGLSatz_POT)
                                            Satz.Write(objSWDatei)
                                        Next
                                        Exit For
                                    End If
                                Else
                                    'Ausgeben der gefundenen Sätze POT
                                    For KZ = x + 1 To Me.objDatenzeilen.IndexOf(R) - 1
                                        Dim Satz As clsUGLSatz_POT = TryCast(Me.objDatenzeilen.Item(KZ), clsUGLSatz_POT)
                                        Satz.Write(objSWDatei)
                                    Next
                                    Exit For
                                End If
                            Next
                        End If
                        'Schreiben den PA Satz
                        R.Write(objSWDatei)
                    End If

                    'Ereignis wieder um Datensätze zu komplettieren
                    Me.DatensatzExportiert(R)
                Next
            End If
            ' The end record is always the last line. If none exists yet, the getter creates it
            ' with the current Nummer as KopfNummer.
            Me.EndSatz.Write(objSWDatei)
            Me.ExportLaeuft = False


            'Aufräumen
            objSWDatei.Close()
            objFSDatei = Nothing


            ' The reported count includes every visited header and data record, so skipped address
            ' records and unwritten POT and POZ records are counted too.
            MsgBox("Es wurden " & CStr(Me.RowCountExportiert) & " Datenzeilen exportiert!", , "UGS Export")
        Else
            'Beim Vorbereiten (Prüfen der Ausgabe-Verzeichnisse) ist ein Fehler aufgetreten
            MsgBox("Beim Erstellen der UGL Datei ist ein Fehler aufgetreten!")
        End If
        Return Erg

    End Function

    ''' <summary>
    ''' Einlesen einer UGL Datei.
    ''' </summary>
    Public Overrides Function ReadFile(ByVal FileName As String) As Boolean
        ' Replaces all current content with the records of one file. The first line must be a V
        ' record, each later line is dispatched by its first three characters, and an END line
        ' stops reading.
        Dim Zeile1 As String = ""
        Dim Zeile As String
        Dim KopfNummer As String = ""
        Dim LfdNr As Integer = 0
        Dim objSRDatei As StreamReader
        Dim objFSDatei As FileStream
        Dim LetzterUSatz As clsUGLSatz_P = Nothing
        Dim PaketOffen As Boolean
        Dim Enc As Encoding
        Dim C As clsUGLPositionCollection = DirectCast(Me.Datenzeilen, clsUGLPositionCollection)
        ' A file counts as extended UGL only if its name starts with "M" (in either case) and its
        ' first line also carries "MO" at characters 24 and 25.
        C.IsErweiterteUGL = Left(Path.GetFileName(FileName), 1) = "M"
        ' All collections and tables are cleared here, but the cached VSatz, AdrSatz and EndSatz
        ' fields are not reset. An earlier AdrSatz therefore remains when the new file has no ADR
        ' line.
        Me.Kopfzeilen.Clear()
        Me.Datenzeilen.Clear()
        Me.Fusszeilen.Clear()
        Me.objDTLaumAdr.Clear()
        Me.objDTLaumKopf.Clear()
        Me.objDTLaumPos.Clear()
        Me.objDTLaumText.Clear()
        Me.objDTLaumEND.Clear()
        ' The encoding is chosen by UtilString.GetFileEncoding, with code page 850 passed in.
        Enc = UtilString.GetFileEncoding(FileName, False, Encoding.GetEncoding(850))
        objFSDatei = New FileStream(FileName, FileMode.Open)
        objSRDatei = New StreamReader(objFSDatei, Enc)
        Zeile1 = objSRDatei.ReadLine
        Dim V As New clsUGLSatz_V(Me.Kopfzeilen, Me.objDTLaumKopf.NewLaum_KopfRow)
        If V.TryParse(Zeile1) Then
            ' The header takes the preset dealer code, not a value from the file.
            V.Row.AnfrageAn = Me.VorgabeHKZ
            C.IsErweiterteUGL = C.IsErweiterteUGL AndAlso Mid(Zeile1, 24, 2) = "MO"
            Dim TAKopf As New tblLaum_KopfTableAdapters.Laum_KopfTableAdapter
            ' The new header number is the highest stored one plus one, or "0" for an empty table.
            ' The return value of IncString is discarded, so the increment reaches KopfNummer only
            ' through its argument.
            KopfNummer = TAKopf.GetMaxNummer
            If KopfNummer = "" Then
                KopfNummer = "0"
            Else
                UtilString.IncString(KopfNummer)
            End If
            V.Row.Nummer = KopfNummer
            TAKopf = Nothing
            ' Unlike a lazily created VSatz, this header row is attached to the table, so
            ' SaveToDB's header update includes it.
            Me.objDTLaumKopf.AddLaum_KopfRow(V.Row)
            Me.Dateiname = FileName
            Me.Kopfzeilen.Add(V)
        Else
            ' When the first line does not parse, the file is reopened as UTF-16 and parsed again.
            ' If that attempt also fails, KopfNummer stays empty, so every POA, POT and POZ line
            ' is skipped, while ADR and END lines are still read.
            objSRDatei.Close()
            objFSDatei = New FileStream(FileName, FileMode.Open)
            objSRDatei = New StreamReader(objFSDatei, Encoding.Unicode)
            Zeile1 = objSRDatei.ReadLine
            If V.TryParse(Zeile1) Then
                V.Row.AnfrageAn = Me.VorgabeHKZ
                C.IsErweiterteUGL = C.IsErweiterteUGL AndAlso Mid(Zeile1, 24, 2) = "MO"
                Dim TAKopf As New tblLaum_KopfTableAdapters.Laum_KopfTableAdapter
                KopfNummer = TAKopf.GetMaxNummer
                If KopfNummer = "" Then
                    KopfNummer = "0"
                Else
                    UtilString.IncString(KopfNummer)
                End If
                V.Row.Nummer = KopfNummer
                TAKopf = Nothing
                Me.objDTLaumKopf.AddLaum_KopfRow(V.Row)
                Me.Kopfzeilen.Add(V)
            End If
            Me.Dateiname = FileName
            Me.objVSatz = V
        End If
        Me.PropertyChanged("VSatz")
        Me.PropertyChanged("ShowVorlaufFelder")
        ' Lines with an unknown prefix are ignored. Comparing the prefix ignores case.
        Do While Not objSRDatei.EndOfStream
            Zeile = objSRDatei.ReadLine
            Select Case Left(Zeile, 3)
                Case "POA"
                    Dim PSatz As New clsUGLSatz_P(Me.Datenzeilen, Me.objDTLaumPos.NewLaum_PositionenRow)
                    ' A position is kept only if a header was read and the line parses. LfdNr
                    ' numbers POA and POZ records together in file order, starting at 1.
                    If KopfNummer <> "" AndAlso PSatz.TryParse(Zeile) Then
                        LfdNr += 1
                        PSatz.Row.KopfNummer = KopfNummer
                        PSatz.Row.LaufendeNummer = LfdNr
                        PSatz.HKZ = Me.VorgabeHKZ
                        Me.Datenzeilen.Add(PSatz)
                        ' Package tracking: a package start closes any open package by marking its
                        ' last U position as the end. A non-U position after a U marks that U as
                        ' the end. Each U becomes the new candidate. Example: start, U1, U2, N
                        ' marks U2 as the end when N arrives.
                        If PSatz.IsPaketAnfang Then
                            If PaketOffen AndAlso LetzterUSatz IsNot Nothing Then LetzterUSatz.IsPaketEnde = True
                            PaketOffen = True
                        ElseIf PSatz.Postyp <> "U" AndAlso LetzterUSatz IsNot Nothing Then
                            LetzterUSatz.IsPaketEnde = True
                            PaketOffen = False
                            LetzterUSatz = Nothing
                        ElseIf PSatz.Postyp = "U" Then
                            LetzterUSatz = PSatz
                        End If
                    End If
                Case "POT"
                    ' Text records get the header number but no running number.
                    Dim TSatz As New clsUGLSatz_POT(DirectCast(Me.Datenzeilen, clsUGLPositionCollection), Me.objDTLaumText.NewLaum_TexteRow)
                    If KopfNummer <> "" AndAlso TSatz.TryParse(Zeile) Then
                        TSatz.Row.KopfNummer = KopfNummer
                        Me.Datenzeilen.Add(TSatz)
                    End If
                Case "POZ"
                    Dim ZSatz As New clsUGLSatz_POZ(DirectCast(Me.Datenzeilen, clsUGLPositionCollection), Me.objDTLaumPos.NewLaum_PositionenRow)
                    If KopfNummer <> "" AndAlso ZSatz.TryParse(Zeile) Then
                        LfdNr += 1
                        ZSatz.Row.KopfNummer = KopfNummer
                        ZSatz.Row.LaufendeNummer = LfdNr
                        Me.Datenzeilen.Add(ZSatz)
                    End If
                Case "ADR"
                    Dim ASatz As New clsUGLSatz_Adr(Me.Kopfzeilen, Me.objDTLaumAdr.NewLaum_AdresseRow)
                    ' The record joins Kopfzeilen only if it parses, but it becomes AdrSatz even
                    ' when parsing fails.
                    If ASatz.TryParse(Zeile) Then
                        ASatz.Row.KopfNummer = KopfNummer
                        Me.Kopfzeilen.Add(ASatz)
                    End If
                    Me.objAdrSatz = ASatz
                    Me.PropertyChanged("AdrSatz")
                Case "END"
                    ' The parsed end record goes into Fusszeilen, and reading stops here; lines
                    ' after END are never read.
                    Dim ESatz As New clsUGLSatz_END(Me.Datenzeilen, Me.objDTLaumEND.NewLaum_ENDRow)
                    If ESatz.TryParse(Zeile) Then
                        ESatz.Row.KopfNummer = KopfNummer
                        Me.Fusszeilen.Add(ESatz)
                    End If
                    Exit Do
            End Select
        Loop
        ' If the file ends inside a package, its last U position is marked as the package end.
        If LetzterUSatz IsNot Nothing Then LetzterUSatz.IsPaketEnde = True
        objSRDatei.Close()
        Me.PropertyChanged("ShowVorlaufFelder")
        ' Returns True whenever no exception occurs, even if the first line never parsed.
        Return True
    End Function

    ''' <summary>
    ''' Speichert Kopf, Adresse, Positionen, Texte und Endsatz in der Datenbank.
    ''' </summary>
    Public Sub SaveToDB()
        ' NurVorschlag False makes NeueNummer take a number from the Online range (UGL exchange) rather than
        ' only propose one.
        Dim NK As New Nummernkreise(Nummernkreise.Beleg.Online)
        NK.NurVorschlag = False
        ' A fresh number is drawn on every call, so each save consumes one number from the range.
        Dim NeueNr As String = CStr(NK.NeueNummer)
        If Me.objDTLaumKopf IsNot Nothing Then
            ' After this, Nummer returns the new number, which the following tables copy as their
            ' KopfNummer.
            If NeueNr <> Me.VSatz.Row.Nummer Then Me.VSatz.Row.Nummer = NeueNr
            Dim TAKopf As New tblLaum_KopfTableAdapters.Laum_KopfTableAdapter
            ' Only header rows attached to the table are saved. A header created lazily by VSatz
            ' stays detached.
            TAKopf.Update(Me.objDTLaumKopf)
            TAKopf = Nothing
        End If
        If Me.AdrSatz IsNot Nothing AndAlso Me.objDTLaumAdr IsNot Nothing Then
            ' Copies Nummer, which now equals NeueNr, into the address row.
            If NeueNr <> Me.AdrSatz.Row.KopfNummer Then Me.AdrSatz.Row.KopfNummer = Me.Nummer
            Dim TAAdr As New tblLaum_AdresseTableAdapters.Laum_AdresseTableAdapter
            TAAdr.Update(Me.objDTLaumAdr)
            TAAdr = Nothing
        End If
        If Me.objDTLaumPos IsNot Nothing Then
            ' Every P record gets the new header number. Rows still detached, such as those from
            ' CreateSatz_A, are attached first so the update inserts them.
            For Each S As clsBaseImportExportSatz In Me.Datenzeilen.Items
                If TypeOf S Is clsUGLSatz_P Then
                    Dim P As clsUGLSatz_P = DirectCast(S, clsUGLSatz_P)
                    P.Row.KopfNummer = Me.Nummer
                    If P.Row.RowState = DataRowState.Detached Then Me.objDTLaumPos.Rows.Add(P.Row)
                    P = Nothing
                End If
            Next
            Dim TAPos As New tblLaum_PositionenTableAdapters.Laum_PositionenTableAdapter
            TAPos.Update(Me.objDTLaumPos)
            TAPos = Nothing
        End If
        If Me.objDTLaumText IsNot Nothing Then
            ' The same attaching step is applied to text records before their table is updated.
            For Each S As clsBaseImportExportSatz In Me.Datenzeilen.Items
                If TypeOf S Is clsUGLSatz_POT Then
                    Dim T As clsUGLSatz_POT = DirectCast(S, clsUGLSatz_POT)
                    T.Row.KopfNummer = Me.Nummer
                    If T.Row.RowState = DataRowState.Detached Then Me.objDTLaumText.Rows.Add(T.Row)
                    T = Nothing
                End If
            Next
            Dim TAText As New tblLaum_TexteTableAdapters.Laum_TexteTableAdapter
            TAText.Update(Me.objDTLaumText)
            TAText = Nothing
        End If
        If Me.objDTLaumEND IsNot Nothing Then
            ' Reading EndSatz here creates and attaches an end record if none exists, so an END
            ' row is always saved.
            Me.EndSatz.Row.KopfNummer = Me.Nummer
            Dim TAEnd As New tblLaum_ENDTableAdapters.Laum_ENDTableAdapter
            TAEnd.Update(Me.objDTLaumEND)
            TAEnd = Nothing
        End If
    End Sub

    Public Overrides Function CreateNewElements(ByVal P As clsBaseProjektRegiePosition) As clsBaseImportExportSatz()
        ' This model produces no records from project positions and returns Nothing.
        Return Nothing
    End Function

    Private Sub UpdateCommand(ByVal C As UiDelegateCommand)
        If C IsNot Nothing Then
            ' The export command also refreshes ShowVorlaufFelder, because both depend on the same
            ' header fields.
            C.RaiseCanExecuteChanged()
            If C Is Me.objCmdExportDaten Then Me.PropertyChanged("ShowVorlaufFelder")
        End If
    End Sub

    Public Overridable Sub AnzahlLinkedPositionenGewaehltChanged(ByVal Sender As Object, ByVal NeueAnzahl As Integer) Implements IPosZusammenstellen.AnzahlLinkedPositionenGewaehltChanged
        ' Stored in every mode, unlike AnzahlQuellPositionenGewaehltChanged. A count of zero
        ' clears the selection. Otherwise the sender's Selected1 items are taken, and a sender
        ' that is not a position collection leaves the previous selection in place.
        intAnzahlQuelleGewählt = NeueAnzahl
        If NeueAnzahl = 0 Then
            Me.ItemsForCopyMove = Nothing
        Else
            Dim C As clsBasePositionCollection = TryCast(Sender, clsBasePositionCollection)
            If C IsNot Nothing Then Me.ItemsForCopyMove = C.ItemsSelected1
        End If
        ' Lets derived classes refresh their commands after the selection changes.
        Me.UpdateCommandObjekte()
    End Sub

    ''' <summary>
    ''' Empty hook, called after selection changes and after header column edits.
    ''' </summary>
    Protected Overridable Sub UpdateCommandObjekte()
    End Sub

    Public Sub AnzahlSelected1Changed(ByVal Sender As Object, ByVal AnzahlGewählt As Integer) Implements IPosZusammenstellen.AnzahlSelected1Changed
        ' Only writes a debug trace; the count is not used.
        Debug.Print("clsUGSPosImportExportModel.AnzahlSelected1Changed")
    End Sub

    Public Property PositionenCollection As clsBasePositionCollection Implements IPosZusammenstellen.PositionenCollection
        Get
            ' Another name for Datenzeilen; reading or setting one affects the other.
            Return Me.Datenzeilen
        End Get
        Set(ByVal value As clsBasePositionCollection)
            Me.Datenzeilen = value
            Me.PropertyChanged("PositionCollection")
        End Set
    End Property

    Public Overrides Sub PropertyChanged(ByVal Name As String)
        ' Raised with the model as sender, unlike column changes, which use the row as sender.
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Protected Sub HandlerDataColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        ' Listeners receive the changed DataRow as sender and the column name as property name,
        ' then the command hook runs.
        RaiseEvent CallPropertyChanged(e.Row, New PropertyChangedEventArgs(e.Column.ColumnName))
        Me.UpdateCommandObjekte()
    End Sub

    Public Overrides Function CanComputeFile(ByVal Dateiname As String) As Boolean
        ' Accepts plain and extended UGL files, as classified by GetDateityp.
        Dim Typ As TypSchnittstellendateiArt = GetDateityp(Dateiname)
        Return Typ = TypSchnittstellendateiArt.UGL OrElse Typ = TypSchnittstellendateiArt.UGLErweitert
    End Function

    ''' <summary>
    ''' Die von der Schnittstelle zur Verfügung gestellten Anfragearten.
    ''' </summary>
    Public Class clsUGLAnfrageart

        ''' <summary>
        ''' Das von der Schnittstelle definierte Kürzel.
        ''' </summary>
        Public Property Kuerzel As String


        ''' <summary>
        ''' Die von der Schnittstellen-Definition vorgebrachte 
        ''' Bezeichnung.
        ''' </summary>
        Public Property Bezeichnung As String

        Public Sub New(ByVal K As String, ByVal Bez As String)
            ' Pairs a request-type code with its label, for example "TB" with "Abrufauftrag" in
            ' ListeAnfragearten.
            Me.Kuerzel = K
            Me.Bezeichnung = Bez
        End Sub
    End Class

End Class
