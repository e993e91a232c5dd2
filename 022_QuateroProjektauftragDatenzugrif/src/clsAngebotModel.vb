' Wraps one offer row of an order and exposes its columns as bindable properties that raise change
' notifications; changes to key, number, lock or clerk also notify the parent order. Several
' values live outside the offer row. The internal note and the file folder name sit in the order's
' misc-data table, keyed by order number, status 20, the offer key and value IDs 61 and 60. Seller
' and clerk go through the misc-data helper, and the print date comes from the order's print-date
' table. The folder and note rows are cached in fields and looked up again when the cached row is
' missing or detached. The lock state combines the order's edit check with the row's manual flag,
' and unlocking removes the print date.
Option Compare Text
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.ProjektRegieauftrag.Basis.Vorgaben
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_AngeboteTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_SonstDatenTableAdapters
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

''' <summary>
''' Implements INotifyPropertyChanged so bindings pick up the notifications raised through the
''' PropertyChanged method.
''' </summary>
Public Class clsAngebotModel
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Cached misc-data row holding this offer's folder name; reset to Nothing when its record is
    ''' removed.
    ''' </summary>
    Dim objRowFilesPfad As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Nothing

    ''' <summary>
    ''' Returns the full folder path of this offer's files with a trailing backslash, or an empty
    ''' string when no folder is recorded, or when the recorded folder is gone and CreateIfNotExists
    ''' is False. The record is looked up only when the cached row is missing or detached; otherwise
    ''' the cached name is combined with the order's file path directly.
    ''' </summary>
    Public Function AngebotFilesPfad(Optional ByVal CreateIfNotExists As Boolean = False) As String
        If objRowFilesPfad Is Nothing OrElse objRowFilesPfad.RowState = DataRowState.Detached Then
            Using taSD = New tblAuftrag_SonstDatenTableAdapters.Auftrag_SonstDatenTableAdapter
                ' Looks up the record by order number, status 20, this offer's key and value ID
                ' 60; only the first match is used.
                Dim dtSD = taSD.GetDataByAuftragNrStatusSonstKeyWertID(Projektauftrag.AuftragNr, 20, NACHTRKZ, 60)

                If dtSD.Rows.Count > 0 Then
                    objRowFilesPfad = dtSD(0)
                    If Not IO.Directory.Exists(IO.Path.Combine(Projektauftrag.AuftragFilesPfad, objRowFilesPfad.Wert)) Then
                        If CreateIfNotExists = False Then
                            ' Without the create flag, a record whose folder is missing is deleted
                            ' and written back, so the next call takes the branch that picks a new
                            ' folder name.
                            objRowFilesPfad.Delete()
                            taSD.Update(dtSD)
                            objRowFilesPfad = Nothing
                            Return ""
                        Else
                            Try
                                'Verzeichnis existiert nicht
                                IO.Directory.CreateDirectory(IO.Path.Combine(Projektauftrag.AuftragFilesPfad, objRowFilesPfad.Wert))
                            Catch ex As Exception
                                ' Errors are shown in a message box and not rethrown, so the path
                                ' is still returned at the end even when creation failed.
                                MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Fehler bei Pfadanlage")
                            End Try
                        End If
                    End If

                Else
                    'Letzte laufende Nummer für Dateien ermitteln
                    Dim dirAuftrag = New IO.DirectoryInfo(Left(Projektauftrag.AuftragFilesPfad, Projektauftrag.AuftragFilesPfad.Length - 1))
                    ' The order's path minus its last character, the trailing separator, names the
                    ' folder whose subfolders are scanned for existing offer folders.
                    Dim lstPfade = dirAuftrag.GetDirectories
                    Dim i As Integer = 0
                    Dim strPfadAngebot As String
                    For Each objVerzeichnis In lstPfade
                        ' Only names starting with AG whose third to sixth characters are numeric
                        ' count; Option Compare Text makes the AG test case-insensitive.
                        If Left(objVerzeichnis.Name, 2) = "AG" AndAlso Right(objVerzeichnis.Name, 5) = ".evrovan" AndAlso IsNumeric(Mid(objVerzeichnis.Name, 3, 4)) Then
                            'Verzeichnis mit Namen AG0000.evrovan
                            If Val(Mid(objVerzeichnis.Name, 3, 4)) > i Then
                                i = CInt(Val(Mid(objVerzeichnis.Name, 3, 4)))
                            End If
                        End If
                    Next
                    ' The new number is one above i; for example, i = 3 gives Format(4, "0000") =
                    ' "0004" and the folder name AG0004 with the fixed suffix.
                    i += 1
                    strPfadAngebot = IO.Path.Combine(Projektauftrag.AuftragFilesPfad, "AG" & Format(i, "0000") & ".evrovan")

                    ' A folder and record are created only on request and only when no folder of
                    ' that name exists yet; otherwise the method returns an empty string and
                    ' stores nothing.
                    If CreateIfNotExists AndAlso Not IO.Directory.Exists(strPfadAngebot) Then
                        Try
                            IO.Directory.CreateDirectory(strPfadAngebot)
                            ' The new row is added to the freshly loaded table and saved at once
                            ' through the adapter, with the same keys the lookup above uses, so
                            ' later calls find it.
                            objRowFilesPfad = dtSD.NewAuftrag_SonstDatenRow
                            objRowFilesPfad.AuftragNr = Projektauftrag.AuftragNr
                            objRowFilesPfad.Status = 20
                            objRowFilesPfad.SonstKey = NACHTRKZ
                            objRowFilesPfad.WertID = 60
                            objRowFilesPfad.Wert = "AG" & Format(i, "0000") & ".evrovan"
                            dtSD.Rows.Add(objRowFilesPfad)
                            taSD.Update(dtSD)
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Fehler bei Pfadanlage")
                        End Try

                        ' Returned even when creating the folder or saving the row failed, because
                        ' the exception is only reported.
                        Return strPfadAngebot & "\"
                    End If
                    Return ""
                End If
            End Using
        End If
        Return IO.Path.Combine(Projektauftrag.AuftragFilesPfad, objRowFilesPfad.Wert) & "\"

    End Function
    ''' <summary>
    ''' Calls AngebotFilesPfad twice without the create flag, so a record whose folder has vanished
    ''' is deleted by the first call and False results.
    ''' </summary>
    Public Function AngebotFilesPfadExists() As Boolean
        If AngebotFilesPfad() <> "" Then
            Return IO.Directory.Exists(AngebotFilesPfad())
        End If
        Return False
    End Function
    ''' <summary>
    ''' Cached misc-data row holding the internal note under value ID 61; looked up again when
    ''' detached.
    ''' </summary>
    Dim objRowInterneBemerkung As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Nothing
    Public Property InterneBemerkung() As String
        Get
            ' Searches the order's in-memory misc-data table rather than the database and takes
            ' the first row with this offer's key, status 20 and value ID 61; with no match the
            ' note reads as empty and nothing is cached.
            If objRowInterneBemerkung Is Nothing OrElse objRowInterneBemerkung.RowState = DataRowState.Detached Then
                'Suche, ob interne Bemerkung schon existiert, dann die erste nehmen:
                Dim eltDaten = From s In Projektauftrag.DTAuftragSonstDaten _
                                      Where s.SonstKey = NACHTRKZ AndAlso s.Status = 20 _
                                      AndAlso s.WertID = 61 _
                                      Select s
                Dim lstDaten = eltDaten.ToList
                If lstDaten.Count > 0 Then
                    objRowInterneBemerkung = lstDaten.First
                Else
                    Return ""
                End If
            End If
            Return objRowInterneBemerkung.Wert
        End Get
        Set(value As String)
            ' The comparison runs the getter first, which caches an existing row, so the lookup
            ' below only runs when no row exists and then creates one. Under Option Compare Text a
            ' change only in letter case counts as equal and is ignored.
            If Not InterneBemerkung = value Then
                If objRowInterneBemerkung Is Nothing Then
                    'Suche, ob interne Bemerkung schon existiert, dann die erste nehmen:
                    Dim eltDaten = From s In Projektauftrag.DTAuftragSonstDaten _
                                      Where s.SonstKey = NACHTRKZ AndAlso s.Status = 20 _
                                      AndAlso s.WertID = 61 _
                                      Select s
                    Dim lstDaten = eltDaten.ToList
                    ' The new row is only added to the order's table; it is saved whenever that
                    ' table is saved.
                    If lstDaten.Count = 0 Then
                        'Zeile neu anlegen:
                        objRowInterneBemerkung = Projektauftrag.DTAuftragSonstDaten.NewAuftrag_SonstDatenRow
                        objRowInterneBemerkung.AuftragNr = Projektauftrag.AuftragNr
                        objRowInterneBemerkung.Status = 20
                        objRowInterneBemerkung.SonstKey = NACHTRKZ
                        objRowInterneBemerkung.WertID = 61
                        objRowInterneBemerkung.Wert = value
                        Projektauftrag.DTAuftragSonstDaten.Rows.Add(objRowInterneBemerkung)
                    End If
                Else
                    objRowInterneBemerkung.Wert = value
                End If
                PropertyChanged("InterneBemerkung")
            End If
        End Set
    End Property

    Public Property AnlageDatum() As Date
        Get
            Return Row.AnlageDatum
        End Get
        Set(ByVal value As Date)
            Row.AnlageDatum = value
            PropertyChanged("AnlageDatum")
        End Set
    End Property

    Public Property LetztAenderDatum() As Date
        Get
            Return Row.LetztAenderDatum
        End Get
        Set(ByVal value As Date)
            Row.LetztAenderDatum = value
            PropertyChanged("LetztAenderDatum")
        End Set
    End Property

    Dim objProjektauftrag As clsProjektauftrag
    Public ReadOnly Property Projektauftrag() As clsProjektauftrag
        Get
            Return objProjektauftrag
        End Get
    End Property

    ''' <summary>
    ''' Key of the offer within its order, used to match misc data, print dates, positions, VAT
    ''' rates and notes.
    ''' </summary>
    Public Property NACHTRKZ() As String
        Get
            Return objRow.NACHTRKZ
        End Get
        Set(ByVal value As String)
            ' The old key is kept so the order is told both the previous and the new key of the
            ' changed offer.
            Dim s = objRow.NACHTRKZ
            objRow.NACHTRKZ = value
            PropertyChanged("NACHTRKZ")
            PropertyChanged("IsNachtragsangebot")
            If objProjektauftrag IsNot Nothing Then
                objProjektauftrag.RaiseEvent_SonstKeyChanged(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, s, value)
            End If
        End Set
    End Property

    Public Property LfdNr() As Int16
        Get
            Return objRow.LfdNr
        End Get
        Set(ByVal value As Int16)
            objRow.LfdNr = value
            PropertyChanged("LfdNr")
        End Set
    End Property

    Public Property AngebotNr() As String
        Get
            Return UtilString.NZ(objRow.AngebotNr)
        End Get
        Set(ByVal value As String)
            objRow.AngebotNr = value
            If Projektauftrag IsNot Nothing Then
                'Aktualisieren von Projektauftrag.AktAngebotNACHTRKZ sonst
                '     kommt es immer zu Auswahl der NACHTRKZ
                Projektauftrag.AngebotNr = value
                Projektauftrag.PropertyChanged("AktAngebotNACHTRKZ")
                Projektauftrag.RaiseEvent_SonstKeyChanged(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, NACHTRKZ, NACHTRKZ)
                Projektauftrag.PropertyChanged("ListeAngebote")
            End If
            PropertyChanged("AngebotNr")
        End Set
    End Property

    ''' <summary>
    ''' Key of the offer this one supplements; for an ordinary offer it equals the offer's own key,
    ''' which IsNachtragsangebot relies on.
    ''' </summary>
    Public Property NachtragZuNACHTRKZ() As String
        Get
            Return objRow.NachtragZuNACHTRKZ
        End Get
        Set(ByVal value As String)
            objRow.NachtragZuNACHTRKZ = value
            PropertyChanged("NachtragZuNACHTRKZ")
            PropertyChanged("IsNachtragsangebot")
            If objProjektauftrag IsNot Nothing Then
                ' Passes the unchanged key twice, so the order is told this offer changed without
                ' a change of key.
                objProjektauftrag.RaiseEvent_SonstKeyChanged(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, NACHTRKZ, NACHTRKZ)
            End If
        End Set
    End Property

    ''' <summary>
    ''' True only when Druckdatum yields a date later than its 1900-01-01 placeholder.
    ''' </summary>
    Public ReadOnly Property AngebotGedruckt() As Boolean
        Get
            Return Druckdatum > New DateTime(1900, 1, 1)
        End Get
    End Property

    Public ReadOnly Property Druckdatum() As DateTime
        Get
            If Projektauftrag IsNot Nothing Then
                ' Returns the first row in table order with status 20 and this offer's key; with
                ' no order or no match, the placeholder 1900-01-01 is returned.
                For Each objRowDD In Projektauftrag.DTDruckdatum
                    'letztes gültiges Druckdatum zu akt. Status liefern
                    If objRowDD.Status = 20 AndAlso objRowDD.Nummer = NACHTRKZ Then
                        Return objRowDD.DruckDatum
                    End If
                Next
            End If
            Return New DateTime(1900, 1, 1)
        End Get
    End Property

    Public Property IsNachtragsangebot() As Boolean
        Get
            ' For example, key "02" with NachtragZuNACHTRKZ "01" is a supplementary offer, while
            ' "01" with "01" is not; letter case is ignored under Option Compare Text.
            Return NachtragZuNACHTRKZ <> NACHTRKZ
        End Get
        Set(ByVal value As Boolean)
            ' Setting True clears the reference to the empty string, which differs from any
            ' non-empty key and so reads back as True; setting False points the offer at itself.
            If value = True Then
                NachtragZuNACHTRKZ = ""
            Else
                NachtragZuNACHTRKZ = NACHTRKZ
            End If
            PropertyChanged("IsNachtragsangebot")
        End Set
    End Property
    Public Property Erläuterung() As String
        Get
            Return objRow.Erläuterung
        End Get
        Set(ByVal value As String)
            objRow.Erläuterung = value
            PropertyChanged("Erläuterung")
            PropertyChanged("ErläuterungASCII")
        End Set
    End Property

    ''' <summary>
    ''' RTF content is converted to plain text and any other text is returned unchanged; the
    ''' Erläuterung setter also raises a notification for this property.
    ''' </summary>
    Public ReadOnly Property ErläuterungASCII() As String
        Get
            If UtilString.IsRTFText(Erläuterung) Then
                Return UtilString.RTF2ASCII(Erläuterung)
            Else
                Return Erläuterung
            End If
        End Get
    End Property

    Public ReadOnly Property BearbeitungFremdGesperrt() As Boolean
        Get
            ' A row not attached to a table counts as locked; otherwise the order's edit check
            ' decides, called with an empty reason and the flags True, False, unlike in
            ' BearbeitungGesperrt.
            If objRow.RowState = DataRowState.Detached Then
                Return True
            Else
                Return Not Projektauftrag.CheckBearbeitenErlaubt(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, NACHTRKZ, "", True, False)
            End If
        End Get
    End Property

    Public Property BearbeitungGesperrt() As Boolean
        Get
            If objRow.RowState = DataRowState.Detached Then
                Return True
            Else
                Dim blnRet As Boolean
                ' The reason text from before the check is kept, so a Sperrgrund notification is
                ' raised only when the check or the manual lock changed that text.
                Dim s = strSperrgrund

                blnRet = Not Projektauftrag.CheckBearbeitenErlaubt(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, NACHTRKZ, strSperrgrund, False, False)

                ' The row's manual lock flag locks the offer whatever the order's check says and
                ' appends its reason; for example, an existing reason "A" becomes "A, manuell
                ' gesperrt".
                If objRow.gesperrt Then
                    If strSperrgrund <> "" Then
                        strSperrgrund &= ", "
                    End If
                    strSperrgrund &= "manuell gesperrt"
                    blnRet = True
                End If
                If s <> strSperrgrund Then
                    PropertyChanged("Sperrgrund")
                End If
                Return blnRet
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The lock changes only when the order's database lock is off and no foreign lock
            ' applies; otherwise the assignment is ignored and no notification is raised.
            If Not Projektauftrag.GoDBGesperrt AndAlso Not Me.BearbeitungFremdGesperrt Then
                objRow.gesperrt = value
                If value = False Then
                    'Freigabe eines Datensatzes, Druckdatum löschen
                    Dim objRow = Projektauftrag.DTDruckdatum.FindByAuftragNrStatusNummer(Projektauftrag.AuftragNr, 20, NACHTRKZ)
                    Dim objRowAlterstatus As tblAuftrag_Druckdatum.Auftrag_DruckdatumRow = Nothing
                    Dim i = 0

                    Dim objAngebot = Projektauftrag.GetAngebot(NACHTRKZ)
                    ' The local objRow declared above shadows the field of the same name inside
                    ' this block, so the deletes act on print-date rows and not on the offer row.
                    ' When no print date is found by order number, status 20 and key, the first
                    ' status-20 row whose number equals the offer number, ignoring trailing
                    ' spaces, is deleted instead.
                    If objRow Is Nothing Then
                        For Each objRow In Projektauftrag.DTDruckdatum.Rows
                            If objRow.Status = 20 AndAlso objRow.Nummer.TrimEnd = objAngebot.AngebotNr.TrimEnd Then
                                'Druckdatum löschen
                                objRow.Delete()
                                Using vta = New tblAuftrag_DruckdatumTableAdapters.Auftrag_DruckdatumTableAdapter
                                    ' Each delete is written to the database at once through a new
                                    ' adapter, so the print date is gone before the order
                                    ' refreshes its edit check.
                                    vta.Update(objRow)
                                End Using
                            Exit For
                            End If
                        Next
                    Else
                        objRow.Delete()
                        Using vta = New tblAuftrag_DruckdatumTableAdapters.Auftrag_DruckdatumTableAdapter
                            vta.Update(objRow)
                        End Using
                    End If
                End If

                ' After every accepted change the order recomputes its edit permissions and is
                ' told this offer changed, so dependent views refresh.
                Projektauftrag.RefreshCheckBearbeitenErlaubt()
                Projektauftrag.RaiseEvent_SonstKeyChanged(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, NACHTRKZ, NACHTRKZ)
                PropertyChanged("BearbeitungGesperrt")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Filled as a side effect of reading BearbeitungGesperrt, so Sperrgrund is current only after
    ''' that getter has run.
    ''' </summary>
    Dim strSperrgrund As String = ""
    Public ReadOnly Property Sperrgrund() As String
        Get
            Return strSperrgrund
        End Get
    End Property

    Public Overridable ReadOnly Property VorherigeAngebote()
        Get
            ' The cast requires the order's offer list to be an ObservableCollection of this
            ' class. The result is a new list of all offers with a smaller LfdNr, for example
            ' those numbered 1 and 2 for LfdNr 3, returned as Object since the property declares
            ' no type.
            Dim AngebotListe = CType(Projektauftrag.ListeAngebote, ObservableCollection(Of clsAngebotModel))

            Dim SindVorherige = From s In AngebotListe _
                                Where s.LfdNr < Me.LfdNr _
                                Select s
            Return SindVorherige.ToList
        End Get
    End Property

    Public ReadOnly Property DELNotierungen() As clsAuftrag_DEL_NotierungenZuStatusCollection
        Get
            Try
                ' Returns the first note collection of the order with offer status and this key,
                ' or Nothing when none matches; any exception while searching is swallowed and
                ' also yields Nothing.
                If Projektauftrag.DELNotierungen.Count > 0 Then
                    Dim eltTest = From s In Projektauftrag.DELNotierungen _
                                  Where s.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot And s.SonstKey = NACHTRKZ _
                                  Select s

                    If eltTest IsNot Nothing AndAlso eltTest.Count > 0 Then
                        Return eltTest.First
                    End If
                End If
            Catch

            End Try

            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' These three loops need a matching entry, because DELNotierungen returns Nothing otherwise;
    ''' each forwards one action to every note of the collection.
    ''' </summary>
    Public Sub SaveDELNotierungenInAuftrag()
        For Each objDEL In DELNotierungen
            objDEL.SaveChanges()
        Next
    End Sub

    Public Sub RemoveDELNotierungenAusAuftrag()
        For Each objDEL In DELNotierungen
            objDEL.RemoveFromAuftrag()
        Next
    End Sub
    Public Sub ReloadDELNotierungenVonVorgaben()
        For Each objDEL In DELNotierungen
            objDEL.ReadFromVorgaben()
        Next
    End Sub
    Public ReadOnly Property IsVorlageFuerNachtrag() As Boolean
        Get
            'Ermittelt, ob irgendein vorhandenes Angebot ein Nachtragsangebot auf dieses ist
            For Each objNachtrag As clsAngebotModel In Projektauftrag.ListeAngebote
                ' Compares the raw row columns of every offer in the order's list, this one
                ' included.
                If objNachtrag.Row.NachtragZuNACHTRKZ = Row.NACHTRKZ Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Cached seller name, filled by the constructor and written through to storage by the setter.
    ''' </summary>
    Dim strVerkäufer As String
    Public Property Verkäufer() As String
        Get
            Return strVerkäufer
        End Get
        Set(ByVal value As String)
            ' An empty value deletes the stored entry and any other value saves it. Both act on
            ' the database immediately, through a connection from SqlConnect.GetSqlCon rather than
            ' the order's data set, keyed by order number, this key and status 20.
            If value = "" Then
                evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon,
                            Projektauftrag.AuftragNr,
                            evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Verkäufer, Row.NACHTRKZ, 20, True)

            Else
                evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Projektauftrag.AuftragNr,
                                evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Verkäufer, value, Row.NACHTRKZ, 20, True)
            End If
            strVerkäufer = value
            PropertyChanged("Verkäufer")
        End Set
    End Property

    Dim blnBeiSachbearbeiterDelete As Boolean

    Dim strSachbearbeiter As String
    Public Property Sachbearbeiter() As String
        Get
            Return strSachbearbeiter
        End Get
        Set(ByVal value As String)
            ' Same storage rule as for the seller: empty deletes, anything else saves,
            ' immediately.
            If value = "" Then
                evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon,
                            Projektauftrag.AuftragNr,
                            evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, Row.NACHTRKZ, 20, True)

            Else
                evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Projektauftrag.AuftragNr,
                                evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, value, Row.NACHTRKZ, 20, True)
            End If
            strSachbearbeiter = value
            If Projektauftrag IsNot Nothing Then
                ' The order's clerk field keeps at most the first 30 characters, so a 35-character
                ' name is stored cut to 30.
                Projektauftrag.AuftragDaten.Sachbearbeiter = Microsoft.VisualBasic.Left(value, 30)
                Projektauftrag.PropertyChanged("Sachbearbeiter")
            End If
            PropertyChanged("Sachbearbeiter")
        End Set
    End Property
    ''' <summary>
    ''' The offer row that all column-backed properties read and write; set only by the
    ''' constructors.
    ''' </summary>
    Dim objRow As tblAuftrag_Angebote.Auftrag_AngeboteRow
    Public ReadOnly Property Row() As tblAuftrag_Angebote.Auftrag_AngeboteRow
        Get
            Return objRow
        End Get
    End Property

    ''' <summary>
    ''' The interface event is declared private under another name and raised through the
    ''' PropertyChanged method, which overrides the base class's method of that name.
    ''' </summary>
    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Overrides Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

#Region "Konstruktoren"
    ''' <summary>
    ''' The two load calls use Projektauftrag and Row before the null check below, so both arguments
    ''' must be set. They pass the cached seller and clerk fields as targets, with status 20 and
    ''' this offer's key.
    ''' </summary>
    Public Sub New(ParentPJ As clsProjektauftrag, R As tblAuftrag_Angebote.Auftrag_AngeboteRow)
        objProjektauftrag = ParentPJ
        objRow = R
        evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Verkäufer, strVerkäufer, Row.NACHTRKZ, 20, "", True, False)
        evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, strSachbearbeiter, Row.NACHTRKZ, 20, "", True, False)
        If objRow IsNot Nothing AndAlso ParentPJ IsNot Nothing Then
            'Hiermit wird beim insert der schlechteste Wert eingesetzt
            If objRow.Wechselkurs = 0 Then objRow.Wechselkurs = objProjektauftrag.Wechselkurs
            ' Zero counts as unset, so only missing rates are filled from the order.
            If objRow.WechselkursPJWährung = 0 Then objRow.WechselkursPJWährung = objProjektauftrag.WechselkursPJWaehrung
        End If
    End Sub

    Public Sub New()
        ' Loads the whole offer table and takes its first row, so an empty table makes dt(0) fail.
        ' No parent order is set here, so members that use Projektauftrag need the other
        ' constructor.
        Dim ta = New tblAuftrag_AngeboteTableAdapters.Auftrag_AngeboteTableAdapter
        Dim dt = ta.GetData
        objRow = dt(0)
    End Sub

#End Region

    Public Overrides Sub Delete()
        ' Only marks the row deleted in its table; the deletion is written whenever that table is
        ' saved.
        objRow.Delete()
    End Sub

    Public Property MwStArt() As Byte
        Get
            Return objRow.MwStArt
        End Get
        Set(ByVal value As Byte)
            objRow.MwStArt = value
        End Set
    End Property

    Dim objMWSTSaetze As ObservableCollection(Of clsProjektMWSTSatz)
    Public ReadOnly Property MWSTSaetze() As ObservableCollection(Of clsProjektMWSTSatz)
        Get
            ' Built on first access and kept, so a later change of NACHTRKZ or of the order does
            ' not refresh it. When several offers are allowed the rates belong to this key;
            ' otherwise the empty key is passed.
            If objMWSTSaetze Is Nothing Then
                'MWSTSatz für aktuell nachgetragen
                If Projektauftrag.MehrereAngeboteMöglich Then
                    objMWSTSaetze = Projektauftrag.GetMWSTSaetze(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, NACHTRKZ)
                Else
                    objMWSTSaetze = Projektauftrag.GetMWSTSaetze(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, "")
                End If

            End If
            Return objMWSTSaetze
        End Get
    End Property
    Public Property MwStSatz() As Double
        Get
            ' A stored rate of 0 falls back to the order's UST, so 0 cannot be kept as an explicit
            ' rate.
            If objRow.MwStSatz = 0 Then
                Return Projektauftrag.UST
            Else
                Return objRow.MwStSatz
            End If
        End Get
        Set(ByVal value As Double)
            objRow.MwStSatz = value
            ' Reading MWSTSaetze here loads the list if needed; only the first entry with ID 1
            ' gets the new percentage.
            For Each objMWSTSatz In MWSTSaetze
                If objMWSTSatz.ID = 1 Then
                    objMWSTSatz.MWSTSatzProzent = value
                    Exit For
                End If
            Next
            PropertyChanged("MwStSatz")
        End Set
    End Property

    ''' <summary>
    ''' Each entry pairs an object with a member name and a default value: entries on Me go through
    ''' this class's properties, while entries on Row name columns of the offer row. Art is not
    ''' used. MWSTSaetze is added through a four-argument overload.
    ''' </summary>
    Public Overrides Function XMLExportDefinition(Optional Art As Integer = 0) As Collection(Of clsXMLObjectPropertyConnector)
        'Import der einzelnen Werte   
        Dim coll = New Collection(Of clsXMLObjectPropertyConnector)

        coll.Add(New clsXMLObjectPropertyConnector(Me, "NACHTRKZ", ""))
        coll.Add(New clsXMLObjectPropertyConnector(Me, "LfdNr", 0))
        coll.Add(New clsXMLObjectPropertyConnector(Me, "NachtragZuNACHTRKZ", 0))
        coll.Add(New clsXMLObjectPropertyConnector(Me, "Sachbearbeiter", ""))
        coll.Add(New clsXMLObjectPropertyConnector(Me, "AngebotNr", 0))

        coll.Add(New clsXMLObjectPropertyConnector(Row, "AnlageDatum", New DateTime(1900, 1, 1)))
        coll.Add(New clsXMLObjectPropertyConnector(Row, "LetztAenderDatum", New DateTime(1900, 1, 1)))

        coll.Add(New clsXMLObjectPropertyConnector(Me, "Erläuterung", ""))

        coll.Add(New clsXMLObjectPropertyConnector(Row, "BetragBrutto", 0.0))
        coll.Add(New clsXMLObjectPropertyConnector(Row, "BetragNetto", 0.0))
        coll.Add(New clsXMLObjectPropertyConnector(Me, "MWSTSaetze", "MWSTSaetze", Nothing))
        coll.Add(New clsXMLObjectPropertyConnector(Row, "Hauswährung", 1))
        coll.Add(New clsXMLObjectPropertyConnector(Row, "Druckwährung", 1))
        coll.Add(New clsXMLObjectPropertyConnector(Row, "MwStArt", 0))
        coll.Add(New clsXMLObjectPropertyConnector(Row, "Wechselkurs", 1.0))
        coll.Add(New clsXMLObjectPropertyConnector(Row, "WechselkursPJWährung", 1.0))
        coll.Add(New clsXMLObjectPropertyConnector(Row, "gesperrt", False))

        Return coll
    End Function

    Public Overrides Sub CopyTo(Ziel As System.Xml.XmlNode)
        'Export der einzelnen Werte
        Dim xmlElem = Ziel.OwnerDocument.CreateElement("Angebot")
        Ziel.AppendChild(xmlElem)

        Dim coll = XMLExportDefinition()
        For Each ExportObject In coll
            ExportObject.WriteToXMLNode(xmlElem)
        Next

        Dim xmlData = Ziel.OwnerDocument.CreateElement("Positionen")
        xmlElem.AppendChild(xmlData)

        ' Positions are taken for the offer status and this key with the flag False, and each one
        ' writes itself below the Positionen element.
        Dim objPlist = Projektauftrag.PositionenZuStatus(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, NACHTRKZ, False)

        For Each objPos As clsAuftragPosition In CType(objPlist, clsBasePositionCollection).Items
            objPos.CopyTo(xmlData)
        Next
    End Sub

End Class
