' Loads the macro header rows for one HKZ from ArtikelMakro_Kopf into a DataTable through a table
' adapter and wraps each row in an observable collection. The base class also creates new header
' rows and back-fills headers that are missing for macros found in ArtikelMakros. The derived
' display class tracks the current row and the selection, and handles copy, delete and save. Its
' nested screen class mirrors the current row as bindable properties, passes it to the parent
' form, and writes edits back through MakroSpeichern. GetKopfDaten must run first, because Anlegen
' and MakroKopieren add rows to dt, which only the loading methods fill.
Option Compare Text
Imports System.ComponentModel
Imports Quatero.basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Utilities
Imports System.collections.ObjectModel
Imports System.Collections.Specialized

Public Class clsDaten_ArtikelMakro_Kopf
    Implements INotifyPropertyChanged
    Public Property HKZ As String
    Public Property MakroNummer As String
    Public Property ZeilenNummer As Integer
    ''' <summary>
    ''' Passed unchanged as the group filter to both adapter queries.
    ''' </summary>
    Public Property SuchGruppe As Integer = 0
    '------------------------------------------------------------
    '   Initialisierung der Tabelleadapter
    '------------------------------------------------------------

    Dim m_objTableAdapter As ArtikelMakro_KopfTableAdapters.ArtikelMakro_KopfTableAdapter
    ''' <summary>
    ''' The adapter is created on first access. The same instance is handed to every row wrapper, so
    ''' rows save through the adapter that loaded them.
    ''' </summary>
    Public Property objTableAdapter() As ArtikelMakro_KopfTableAdapters.ArtikelMakro_KopfTableAdapter
        Get
            If m_objTableAdapter Is Nothing Then
                m_objTableAdapter = New ArtikelMakro_KopfTableAdapters.ArtikelMakro_KopfTableAdapter
            End If
            Return m_objTableAdapter
        End Get
        Set(value As ArtikelMakro_KopfTableAdapters.ArtikelMakro_KopfTableAdapter)
            m_objTableAdapter = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the result of the last query. Anlegen and MakroKopieren add new rows to this table and
    ''' then save the whole table through the adapter.
    ''' </summary>
    Public dt As ArtikelMakro_Kopf.ArtikelMakro_KopfDataTable

    '----------------------------------
    ' Daten Collection
    '----------------------------------

    Public Event CollectionChanged As NotifyCollectionChangedEventHandler

    Public Property objCol As New ObservableCollection(Of clsDaten_ArtikelMakro_Kopf_Row)

    Public Overridable ReadOnly Property Rows() As ObservableCollection(Of clsDaten_ArtikelMakro_Kopf_Row)
        Get
            Return objCol
        End Get
    End Property

    ''' <summary>
    ''' Replaces dt with all headers for HKZ in SuchGruppe. GetKopfDaten calls this when no macro
    ''' number search is requested.
    ''' </summary>
    Public Function GetKopf_DT_HKZ() As DataTable
        dt = Nothing
        dt = objTableAdapter.GetDataBy_HKZ(SuchGruppe, HKZ)
        Return dt
    End Function

    ''' <summary>
    ''' Replaces dt with the headers that match HKZ, SuchGruppe and MakroNummer.
    ''' </summary>
    Public Function GetKopf_DT_HKZ_MakroNummer() As DataTable
        dt = Nothing
        dt = objTableAdapter.GetData_HKZ_Nummer(HKZ, SuchGruppe, MakroNummer)
        Return dt
    End Function


    ''' <summary>
    ''' Makes sure the collection handler is attached only once, even though GetKopfDaten runs on
    ''' every reload.
    ''' </summary>
    Private Property HandlerGesetzt As Boolean
    Public Enum Typ_eNum
        Alle = 0
        Büro = 1
        Mobil = 2
        Zeiterfassung = 3
    End Enum
    ''' <summary>
    ''' The HKZ parameter hides the class property of the same name, so a call without arguments, as
    ''' NeuesMakro makes, stores "0000" and not the loaded HKZ. MakroNummer is not set here.
    ''' </summary>
    Public Function Anlegen(Optional ByVal HKZ As String = "0000", Optional ByVal Gruppe As Integer = 0, Optional ByVal Typ As Typ_eNum = Typ_eNum.Alle) As clsDaten_ArtikelMakro_Kopf_Row

        Try
            Dim neuerRow = CType(dt.NewRow, ArtikelMakro_Kopf.ArtikelMakro_KopfRow)
            neuerRow.HKZ = HKZ
            neuerRow.Bezeichnung = ""
            neuerRow.AnzahlArtikel = 0
            neuerRow.FuerOnlineZulassen = True
            neuerRow.Gruppe = Gruppe
            neuerRow.Typ = Typ
            neuerRow.Gesamtpreis = 0

            dt.AddArtikelMakro_KopfRow(neuerRow)
            ' The new row is written to the database before it is wrapped. This lets the wrapper
            ' receive the saved row, including any key the adapter fills back in.
            objTableAdapter.Update(dt)
            Dim neueZeile As New clsDaten_ArtikelMakro_Kopf_Row(neuerRow, objTableAdapter)
            objCol.Add(neueZeile)
            Return neueZeile
        Catch ex As Exception
            ' On any failure the error is shown and Nothing is returned, so callers receive no
            ' row.
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Creates a header for every HKZ/MakroNummer pair that has macro lines but no header yet. For
    ''' example, three ArtikelMakros rows for pair (H1, M1) with Text "A" and Text2 "B" give one
    ''' header with Bezeichnung "A B", AnzahlArtikel 3, Gesamtpreis 0, FuerOnlineZulassen 1, Gruppe
    ''' 0 and Typ 0.
    ''' </summary>
    Public Function FehlendeKopfSätzeAnlegen() As Boolean
        Dim KopfDatenDT As DataTable = SqlConnector.GetData("Select HKZ,MakroNummer,max(isnull(Text,'')) as Text,MAX(isnull(Text2,'')) as Text2  From ArtikelMakros 
                                                                                    WHERE Not Exists
                                                                                    (Select HKZ From ArtikelMakro_Kopf WHERE ArtikelMakro_Kopf.HKZ=ArtikelMakros.HKZ AND ArtikelMakro_Kopf.MakroNummer=ArtikelMakros.MakroNummer) 
                                                                                    Group by HKZ,MakroNummer")
        Try
            ' The check query does not exclude empty HKZ or MakroNummer, but the insert below
            ' does. True therefore means the insert ran, not that a row was necessarily added.
            If KopfDatenDT.Rows.Count > 0 Then
                Dim strSQL As String = "Insert into ArtikelMakro_Kopf (HKZ, MakroNummer, Bezeichnung, AnzahlArtikel, Gesamtpreis, FuerOnlineZulassen, Gruppe, Typ) 
	            Select Isnull(HKZ,'') as h,isnull(MakroNummer,'') as m, Isnull(MAX(isnull([Text],'')) + ' ' + MAx(isnull([Text2],'')),'') as Bezeichnung, isnull(count(MakroNummer),0) as Anzahl,0,1,0,0 From ArtikelMakros 
                WHERE isnull(HKZ,'')<> '' AND isnull(MakroNummer,'')<> '' AND  Not Exists
                (Select HKZ From ArtikelMakro_Kopf WHERE ArtikelMakro_Kopf.HKZ=ArtikelMakros.HKZ AND ArtikelMakro_Kopf.MakroNummer=ArtikelMakros.MakroNummer) 
                Group by HKZ,MakroNummer"
                SqlConnector.RunSql(strSQL)
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Reloads dt and rebuilds objCol from it. The result is True only when at least one row was
    ''' loaded.
    ''' </summary>
    Public Function GetKopfDaten(Optional ByVal NachMakroNummerSuche As Boolean = False) As Boolean
        Dim rc As Boolean = False
        If NachMakroNummerSuche = False Then
            GetKopf_DT_HKZ()
        Else
            GetKopf_DT_HKZ_MakroNummer()
        End If
        ' The collection is cleared and refilled rather than replaced, so bindings to Rows keep
        ' pointing at the same object.
        objCol.Clear()
        For Each dr In dt.Rows
            objCol.Add(New clsDaten_ArtikelMakro_Kopf_Row(CType(dr, ArtikelMakro_Kopf.ArtikelMakro_KopfRow), objTableAdapter))
            rc = True
        Next

        If Not HandlerGesetzt Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
        Return rc
    End Function

    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As NotifyCollectionChangedEventArgs)
    End Sub


    Public Sub New()
        MyBase.New()
    End Sub

#Region "INotifyPropertyChanged"
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
#End Region
End Class

'============================================================================================
'    Klasse für Anzeige
'============================================================================================

Public Class clsDaten_ArtikelMakro_Kopf_Anzeige
    Inherits clsDaten_ArtikelMakro_Kopf

    '=====================================================
    '   Anzeige am Bildschirm
    '=====================================================

    Private m_objDaten As clsDaten_ArtikelMakro_Kopf_BildschirmAnzeigen
    ''' <summary>
    ''' Created on first use with the form and this instance. A form set later through the
    ''' constructor is not picked up once the object exists.
    ''' </summary>
    Public Property objDaten As clsDaten_ArtikelMakro_Kopf_BildschirmAnzeigen
        Get
            If m_objDaten Is Nothing Then
                m_objDaten = New clsDaten_ArtikelMakro_Kopf_BildschirmAnzeigen(parentForm, Me)
            End If
            Return m_objDaten
        End Get
        Set(value As clsDaten_ArtikelMakro_Kopf_BildschirmAnzeigen)
            m_objDaten = value
        End Set
    End Property

    Private m_AktIndex As Integer
    Public Property AktIndex() As Integer
        Get
            Return m_AktIndex
        End Get
        Set(ByVal value As Integer)
            m_AktIndex = value
            PropertyChanged("AktIndex")
        End Set
    End Property

    ''' <summary>
    ''' Stored untyped. All calls on it are late-bound and resolved at run time.
    ''' </summary>
    Private parentForm
    Private m_AktZeile As clsDaten_ArtikelMakro_Kopf_Row
    ''' <summary>
    ''' Setting the current row shows it in the mask, then recounts its macro lines in ArtikelMakros
    ''' with single quotes doubled. After that it raises AktZeile.
    ''' </summary>
    Public Property AktZeile() As clsDaten_ArtikelMakro_Kopf_Row
        Get
            Return m_AktZeile
        End Get
        Set(ByVal value As clsDaten_ArtikelMakro_Kopf_Row)
            m_AktZeile = value
            objDaten.DateAnzeigen(m_AktZeile)
            AktZeile.AnzahlArtikel = SqlConnector.DCount("MakroNummer", "ArtikelMakros", "HKZ='" & Replace(AktZeile.HKZ, "'", "''") & "' AND MakroNummer='" & Replace(AktZeile.MakroNummer, "'", "''") & "'")
            PropertyChanged("AktZeile")
        End Set
    End Property


    Private m_SelectedItemList
    Public Property SelectedItemList
        Get
            ' If the selection is empty or missing, it defaults to a one-item collection holding
            ' the first row. It stays Nothing while no rows are loaded.
            If m_SelectedItemList Is Nothing OrElse m_SelectedItemList.count = 0 Then
                If rows IsNot Nothing AndAlso Rows.Count > 0 Then
                    Dim Collection As New Collection(Of clsDaten_ArtikelMakro_Kopf_Row)
                    Collection.Add(rows(0))
                    m_SelectedItemList = Collection
                End If
            End If
            Return m_SelectedItemList
        End Get
        Set(value)
            m_SelectedItemList = value
            ' Only with a parent form does a new selection change AktZeile, and so the display.
            ' The first selected item becomes the current row.
            If value IsNot Nothing AndAlso value.count > 0 AndAlso parentForm IsNot Nothing Then
                AktZeile = TryCast(value(0), clsDaten_ArtikelMakro_Kopf_Row)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Selects the first row, in collection order, whose ID is at least the given ID. For example,
    ''' with IDs 3, 7 and 9 and ID 5, the row with ID 7 becomes current. If no row qualifies,
    ''' AktZeile stays as it was.
    ''' </summary>
    Public Sub AktZeileSetzen(ByVal ID As Integer)
        Dim fertig As Boolean = False

        If rows IsNot Nothing AndAlso Rows.Count > 0 Then
            For Each x In Rows
                If x.ID >= ID Then
                    If AktZeile Is Nothing Then AktZeile = New clsDaten_ArtikelMakro_Kopf_Row
                    If AktZeile IsNot Nothing Then
                        AktZeile = x
                        fertig = True
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Replaces the selection with the given row. This only happens when the current selection,
    ''' after the getter's default, is not empty, so nothing changes while no rows are loaded.
    ''' </summary>
    Sub ZeileSelektieren(ByVal Zeile As clsDaten_ArtikelMakro_Kopf_Row)

        If SelectedItemList IsNot Nothing AndAlso SelectedItemList.count > 0 Then
            Dim Collection As New collection(Of clsDaten_ArtikelMakro_Kopf_Row)
            Collection.Add(Zeile)
            SelectedItemList = Collection
        End If

    End Sub
    '========================================================
    '   Neues Makro anlegen
    '========================================================

    Public Sub NeuesMakro()

        Dim Zeile As clsDaten_ArtikelMakro_Kopf_Row = Anlegen()
        ZeileSelektieren(Zeile)

    End Sub

    '========================================================
    '   Makro kopieren
    '========================================================

    Public Sub MakroKopieren(ByVal Von_HKZ As String, ByVal Von_MakroNummer As String)
        Try
            ' Records the current position so the copy can be inserted directly after the current
            ' row. If AktZeile is not in the collection, IndexOf gives -1 and the copy goes to
            ' position 0.
            AktIndex = objCol.IndexOf(AktZeile)

            Dim alleneuenMakros = New clsDaten_ArtikelMakros_Anzeige()
            alleneuenMakros.MakroNummer = Von_MakroNummer
            alleneuenMakros.HKZ = Von_HKZ
            alleneuenMakros.Get_Elemente()

            ' Nothing is created when the source macro has no lines.
            If alleneuenMakros.Rows.Count() > 0 Then

                ' The new number is the source number plus "_Kopie", cut to 15 characters. For
                ' example, "M12345678901" (12 characters) becomes "M12345678901_Ko".
                Dim NeueNr As String = UtilString.Left(Von_MakroNummer & "_Kopie", 15)
                Dim neuerRow = CType(dt.NewRow, ArtikelMakro_Kopf.ArtikelMakro_KopfRow)
                neuerRow.MakroNummer = NeueNr
                ' HKZ, Bezeichnung, Typ and Gruppe come from the current row, while the line count
                ' and the gross sum come from the source macro.
                neuerRow.HKZ = aktZeile.HKZ
                neuerRow.Bezeichnung = AktZeile.Bezeichnung
                neuerRow.AnzahlArtikel = SqlConnector.DCount("MakroNummer", "ArtikelMakros", "HKZ='" & Replace(Von_HKZ, "'", "''") & "' AND MakroNummer='" & Replace(Von_MakroNummer, "'", "''") & "'")
                neuerRow.FuerOnlineZulassen = True
                neuerRow.Gesamtpreis = alleneuenMakros.Summe_Brutto
                neuerRow.Typ = UtilInt.NZ(AktZeile.Typ, 0)
                neuerRow.Gruppe = UtilInt.NZ(AktZeile.Gruppe, 0)

                dt.AddArtikelMakro_KopfRow(neuerRow)
                objTableAdapter.Update(dt)
                Dim neueZeile As New clsDaten_ArtikelMakro_Kopf_Row(neuerRow, objTableAdapter)
                objCol.Insert(AktIndex + 1, neueZeile)
                ' The macro lines are copied only after the header has been saved, and they go
                ' under the same HKZ with the new number.
                Call alleneuenMakros.MakroKopieren(Von_HKZ, Von_MakroNummer, Von_HKZ, NeueNr)
            Else

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    '========================================================
    '   Makro löschen
    '========================================================

    Public Sub MakroLöschen()

        ' Only a current row with a non-empty ID is deleted.
        If AktZeile IsNot Nothing AndAlso Not UtilInt.NumLeer(AktZeile.ID) Then

            Dim akt As Integer = AktIndex

            AktZeile.Löschen()


            ' After the reload the first row is selected. AktIndex then gets the old index minus
            ' one if that lies between 2 and Count−1, otherwise 1. For example, old index 5 with
            ' 10 rows gives 4, and old index 2 gives 1.
            If GetKopfDaten() AndAlso objCol.Count > 0 Then
                ZeileSelektieren(objCol(0))

                akt -= 1
                If akt > 1 AndAlso akt < objCol.Count Then
                    AktIndex = akt
                Else
                    AktIndex = 1
                End If

            End If

        End If
    End Sub

    '========================================================
    '   Makro speichern
    '========================================================
    Public Sub MakroSpeichern(Optional ByVal MakroNummerWurdeGeändert As Boolean = False)
        ' Saving is delegated to the screen object, which copies the mask values into AktZeile.
        ' With the flag set, it rejects a number that already exists under the same HKZ.
        objDaten.DateAusMaskeLesenUndSpeichern(AktZeile, MakroNummerWurdeGeändert)
    End Sub


    ''' <summary>
    ''' Loads the headers for the given HKZ at once. Here the form is known, so selection changes
    ''' update the display.
    ''' </summary>
    Sub New(ByVal HKZ As String, ParentForm As Object)
        MyBase.New()
        Me.HKZ = HKZ
        Me.parentForm = ParentForm
        GetKopfDaten()
    End Sub

    ''' <summary>
    ''' Without a form, SelectedItemList never changes AktZeile.
    ''' </summary>
    Sub New()
        MyBase.New()
    End Sub

#Region "clsFormular_ArtikelMakro_Kopf_BildschirmAnzeigen"
    ''' <summary>
    ''' Holds the mask values of the current header. Setting Bezeichnung, Gruppe, Typ or
    ''' MakroBild_Dateiname saves straight away through the parent class, unless BeimLaden is set.
    ''' </summary>
    Public Class clsDaten_ArtikelMakro_Kopf_BildschirmAnzeigen
        Implements INotifyPropertyChanged
        Private parentForm
        '==========================================================
        '   Eigenschaften für die Anzeige in der Maske
        '==========================================================

        Private m_MakroNummer As String
        ''' <summary>
        ''' Unlike the other fields, changing the number does not save. It only reaches the row when
        ''' MakroSpeichern runs, where the flag triggers the duplicate check.
        ''' </summary>
        Public Property MakroNummer() As String
            Get
                Return m_MakroNummer
            End Get
            Set(ByVal value As String)
                m_MakroNummer = value
                PropertyChanged("MakroNummer")
            End Set
        End Property

        Private m_Bezeichnung As String
        Public Property Bezeichnung() As String
            Get
                Return m_Bezeichnung
            End Get
            Set(ByVal value As String)
                m_Bezeichnung = value
                parentclass.MakroSpeichern()

                PropertyChanged("Bezeichnung")

            End Set
        End Property

        Private m_GruppeBezeichnung As String
        Public Property GruppeBezeichnung() As String
            Get
                Return m_GruppeBezeichnung
            End Get
            Set(ByVal value As String)
                m_GruppeBezeichnung = value
                PropertyChanged("GruppeBezeichnung")
            End Set
        End Property


        Private m_GruppeItem
        Public Property GruppeItem()
            Get
                Return m_GruppeItem
            End Get
            Set(ByVal value)
                m_GruppeItem = value
                PropertyChanged("GruppeItem")
            End Set
        End Property


        Private m_GruppeNachlesen As Boolean = False
        Public Property GruppeNachlesen() As Boolean
            Get
                Return m_GruppeNachlesen
            End Get
            Set(ByVal value As Boolean)
                m_GruppeNachlesen = value
                PropertyChanged("GruppeNachlesen")

            End Set
        End Property


        Private m_Gruppe_Text As String
        ''' <summary>
        ''' Setting the group text checks the group and may create it before the change is raised.
        ''' </summary>
        Public Property Gruppe_Text() As String
            Get
                Return m_Gruppe_Text
            End Get
            Set(ByVal value As String)
                m_Gruppe_Text = value
                GruppePrüfen(value)
                PropertyChanged("m_Gruppe_Text")
            End Set
        End Property

        Private m_Gruppe As Integer
        Public Property Gruppe() As Integer
            Get
                Return UtilInt.NZ(m_Gruppe)
            End Get
            Set(ByVal value As Integer)
                m_Gruppe = value
                parentclass.MakroSpeichern()
                PropertyChanged("Gruppe")
            End Set
        End Property

        Private m_Typ As Integer
        Public Property Typ() As Integer
            Get
                Return UtilInt.NZ(m_Typ)
            End Get
            Set(ByVal value As Integer)
                m_Typ = value
                parentclass.MakroSpeichern()
                PropertyChanged("Typ")
            End Set
        End Property

        Private m_MakroBild_Dateiname As String
        Public Property MakroBild_Dateiname() As String
            Get
                Return m_MakroBild_Dateiname
            End Get
            Set(ByVal value As String)
                m_MakroBild_Dateiname = value
                parentclass.MakroSpeichern()
                PropertyChanged("MakroBild_Dateiname")
            End Set
        End Property

        ''' <summary>
        ''' The row last shown. DateAusMaskeLesenUndSpeichern works on the row passed in, not on
        ''' this field.
        ''' </summary>
        Private AktZeile As clsDaten_ArtikelMakro_Kopf_Row

        ''' <summary>
        ''' While True, the setters still call MakroSpeichern, but DateAusMaskeLesenUndSpeichern
        ''' does nothing. This keeps display from writing back.
        ''' </summary>
        Private BeimLaden As Boolean

        Private parentclass As clsDaten_ArtikelMakro_Kopf_Anzeige
        '==========================================================
        '   Daten in Maske anzeigen
        '==========================================================

        Private Sub GruppePrüfen(ByVal GruppenText As String)

            ' "Alle Gruppen" is accepted without a lookup. Option Compare Text makes this
            ' comparison case-insensitive.
            If GruppenText = "Alle Gruppen" Then

            ElseIf SqlConnector.DCount("Bezeichnung", "ArtikelMakro_Gruppen", "Bezeichnung='" & Replace(GruppenText, "'", "''") & "'") = 0 Then
                Dim antwort As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Diese Gruppe ist nicht vorhanden", EvrovanMsgBoxStyle.YesNo, "Gruppe anlegen", "Abbrechen")
                If antwort = EvrovanMsgBoxResult.Yes Then
                    SqlConnector.RunSql("INSERT INTO ArtikelMakro_Gruppen (Bezeichnung) Values ('" & Replace(GruppenText, "'", "''") & "')")

                    ' Switching the flag to False and then True always raises two changes, so
                    ' listeners reload the group list even if it was already True.
                    GruppeNachlesen = False
                    GruppeNachlesen = True

                    ' Setting Gruppe to the new group's ID also saves the current row.
                    Gruppe = SqlConnector.DLookUp("ID", "ArtikelMakro_Gruppen", "Bezeichnung='" & Replace(GruppenText, "'", "''") & "'")
                End If
            End If

        End Sub

        ''' <summary>
        ''' BeimLaden is set for the whole method, so the setters below do not write the values they
        ''' are loading back to the row.
        ''' </summary>
        Public Sub DateAnzeigen(ByRef AktZeile As clsDaten_ArtikelMakro_Kopf_Row)
            BeimLaden = True

            If AktZeile IsNot Nothing Then
                Me.AktZeile = AktZeile

                MakroNummer = AktZeile.MakroNummer
                Bezeichnung = AktZeile.Bezeichnung
                Gruppe = AktZeile.Gruppe
                Typ = AktZeile.Typ
                MakroBild_Dateiname = AktZeile.MakroBild_Dateiname


                ' The form is told which macro is current and then shows that macro's lines.
                parentForm.AktHKZ = AktZeile.HKZ
                parentForm.AktMakroNummer = AktZeile.MakroNummer
                parentForm.MakroElementeAnzeigen()

            Else
                MakroNummer = ""
                Bezeichnung = ""
                MakroBild_Dateiname = ""
                Gruppe = 0
                Typ = 0
            End If
            BeimLaden = False
        End Sub

        Public Sub DateAusMaskeLesenUndSpeichern(ByVal AktZeile As clsDaten_ArtikelMakro_Kopf_Row, Optional ByVal MakroNummerWurdeGeändert As Boolean = False)

            ' Calls made while loading, or before the first display, are ignored because the
            ' constructor starts with BeimLaden True.
            If Not BeimLaden Then
                If AktZeile IsNot Nothing Then
                    ' When the number has changed, any existing header with the same HKZ and the
                    ' new number blocks the save and shows a message instead.
                    If MakroNummerWurdeGeändert AndAlso
                        Not UtilString.IsStringLeer(SqlConnector.DLookUp("MakroNummer", "ArtikelMakro_Kopf", "HKZ='" & Replace(AktZeile.HKZ, "'", "''") & "' AND MakroNummer='" & Replace(MakroNummer, "'", "''") & "'")) Then
                        EvrovanMsgBox.Show("Es ist bereits ein Makro mit dieser Nummer vorhaden")
                    Else
                        AktZeile.MakroNummer = MakroNummer
                        AktZeile.Bezeichnung = Bezeichnung
                        AktZeile.MakroBild_Dateiname = MakroBild_Dateiname
                        AktZeile.Typ = Typ
                        AktZeile.Gruppe = Gruppe
                        ' After saving, group and type are read again, and the form learns a
                        ' changed number only after the save has gone through.
                        AktZeile.Speichern()
                        AktZeile.GruppeUndTypNachlesen()
                        If MakroNummerWurdeGeändert Then
                            parentForm.KopfNummerUpdate(MakroNummer)
                        End If
                    End If
                Else
                    ' With no row, nothing is saved and the mask is cleared.
                    MakroNummer = ""
                    Bezeichnung = ""
                    MakroBild_Dateiname = ""
                    Gruppe = 0
                    Typ = 0
                End If
            End If
        End Sub

        ''' <summary>
        ''' BeimLaden starts True, so property changes before the first DateAnzeigen do not save.
        ''' </summary>
        Sub New(ByVal parentForm As Object, ByVal parentclass As clsDaten_ArtikelMakro_Kopf_Anzeige)
            BeimLaden = True
            Me.parentForm = parentForm
            Me.parentclass = parentclass
        End Sub

#Region "INotifyChanged"
        Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        Public Sub PropertyChanged(ByVal Name As String)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
        End Sub
#End Region

    End Class

#End Region

End Class
