' Keeps the access settings for five external catalogues, each in its own typed DataTable with one
' editable row per program ID. The constructor loads these rows and copies the first row's columns
' into bindable properties. The property setters then write each change back into that row through
' EditRowForDataTable. A second table of external bibliography entries is mirrored into an
' ExterneBiblioCollection, whose add, delete and change events edit the matching DataRows. Nothing
' reaches the database until Unload_VorgabewerteSaveValues saves all tables and then deletes
' credential rows with a blank login and password. Commands add or remove entries, reload stored
' settings, and test credentials against each catalogue's API class.
Imports System.ComponentModel
Imports System.Linq.Expressions
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Belletra.Basis.Variables
Imports Quatero.Basis.WPF

''' <summary>
''' Derives from ViewModelNotifyPropertyChanged. The property setters below call its SetAndNotify
''' with the backing field, the new value and a lambda that names the property.
''' </summary>
Public Class ExterneBibliographieViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Only chooses the branch in AddBiblioSettings. The numbers serve as distinct case labels and
    ''' are neither stored nor compared anywhere else in this class.
    ''' </summary>
    Private Enum AddBiblioType
        KOE = 1
        KNV = 2
        Bratavan = 3
        VLB = 4
        Umbreit = 5
    End Enum

    ''' <summary>
    ''' Read once when the view model is built. The per-program queries, new placeholder rows and
    ''' key lookups in EditRowForDataTable all use this copy, so a later change of GlobalVar.ProgID
    ''' does not reach this instance.
    ''' </summary>
    Private ProgID As String = GlobalVar.ProgID

    ''' <summary>
    ''' Each catalogue has an adapter and DataTable pair. The table holds the current program's rows
    ''' and is the in-memory copy that the property setters edit and SaveZugangsdaten writes back.
    ''' </summary>
    Private objArtikel_KNV_BiblioAdapter As tblArtikel_KNV_BiblioTableAdapters.Artikel_KNV_BiblioTableAdapter
    Private dtKNVBiblioTable As tblArtikel_KNV_Biblio.Artikel_KNV_BiblioDataTable

    Private objArtikel_KOE_BiblioAdapter As tblArtikel_KOE_BiblioTableAdapters.Artikel_KOE_BiblioTableAdapter
    Private dtKOEBiblioTable As tblArtikel_KOE_Biblio.Artikel_KOE_BiblioDataTable

    Private objArtikel_Bratavan_BiblioAdapter As tblArtikel_Bratavan_BiblioTableAdapters.Artikel_Bratavan_BiblioTableAdapter
    Private dtBratavanBiblioTable As tblArtikel_Bratavan_Biblio.Artikel_Bratavan_BiblioDataTable

    Private objArtikel_Umbreit_BiblioAdapter As tblArtikel_Umbreit_BiblioTableAdapters.Artikel_UMBREIT_BiblioTableAdapter
    Private dtUmbreitBiblioTable As tblArtikel_Umbreit_Biblio.Artikel_UMBREIT_BiblioDataTable

    Private objArtikel_VLB_BiblioAdapter As tblArtikel_VLB_BiblioTableAdapters.Artikel_VLB_BiblioTableAdapter
    Private dtVLBBiblioTable As tblArtikel_VLB_Biblio.Artikel_VLB_BiblioDataTable

    ''' <summary>
    ''' Backs ExterneBiblioList. Unlike the catalogue tables it is filled with GetData and no ProgID
    ''' filter, so entries of every program ID appear in the list.
    ''' </summary>
    Private objArtikel_Externe_BiblioAdapter As tblArtikel_Externe_BiblioTableAdapters.Artikel_Externe_BiblioTableAdapter
    Private dtArtikelExterneBiblioTable As tblArtikel_Externe_Biblio.Artikel_Externe_BiblioDataTable


    Private _Titelsuche As TitelSucheCollection
    Private _SelectedValueTitelsucheKNV As Integer
    Private _SelectedValueTitelsucheUmbreit As Integer
    Private _SelectedValueTitelsucheBratavan As Integer
    Private _SelectedValueTitelsucheKoe As Integer
    Private _SelectedValueTitelsucheVLB As Integer
    Private _DatenbankList As DatenbankCollection
    Private _BiblioTypList As BiblioTypCollection
    Private _ExterneBiblioList As ExterneBiblioCollection
    Private _ListSelectedItem As Artikel_Externe_BiblioUIModel

    ''' <summary>
    ''' Supplier addresses offered for selection, filled once in the constructor.
    ''' </summary>
    Private _LieferantenList As Collections.IEnumerable

    ''' <summary>
    ''' These fields start at 0 and become 1 on the first assignment. The public getters ignore them
    ''' and return 1, so the fields only record whether that first assignment has happened.
    ''' </summary>
    Private _LfdNrKNV As Integer
    Private _LfdNrKOE As Integer
    Private _LfdNrBratavan As Integer
    Private _LfdNrUmbreit As Integer
    Private _LfdNrVLB As Integer

    Private _VKNrKNV As String ' Verkehrsnummer beim KNV
    Private _VKNrKOE As String ' Verkehrsnummer beim KOE
    Private _VKNrBratavan As String ' Verkehrsnummer beim Bratavan
    Private _VKNrUmbreit As String ' Verkehrsnummer beim Umbreit
    Private _VKNrVLB As String ' Verkehrsnummer beim VLB

    Private _VKNrAnabel As String ' Verkehrsnummer beim Anabel

    Private _UserKNV As String
    Private _UserKOE As String
    Private _UserBratavan As String
    Private _UserUmbreit As String
    Private _UserVLB As String

    Private _UserAnabel As String

    Private _PasswortKNV As String
    Private _PasswortKOE As String
    Private _PasswortBratavan As String
    Private _PasswortUmbreit As String
    Private _PasswortVLB As String

    Private _PasswortAnabel As String

    Private _LieferantenNrKOE As Integer
    Private _LieferantenNrBratavan As Integer
    Private _LieferantenNrUmbreit As Integer
    Private _LieferantenNrVLB As Integer

    ''' <summary>
    ''' The surcharges are kept as fractions, because the setters divide any input above 1 by 100.
    ''' </summary>
    Private _VKImportProzZuschlagKNV As Double
    Private _VKImportProzZuschlagKOE As Double
    Private _VKImportProzZuschlagBratavan As Double
    Private _VKImportProzZuschlagUmbreit As Double
    Private _VKImportProzZuschlagVLB As Double

    ''' <summary>
    ''' The getters of the matching properties return constants. These fields only let the setters
    ''' tell the first assignment from later ones.
    ''' </summary>
    Private _DatenbankKNV As String
    Private _DatenbankVLB As String
    Private _PfadZurDatenbankVLB As String

    ''' <summary>
    ''' Used as the row key for the Anabel setters. Nothing in this class assigns it.
    ''' </summary>
    Private _IDAnabel As Double
    Private _URLAnabel As String
    Private _Galrivik_Startpfad

    Private _CoverAbrufenAnabel As String

    Private _CoversAbrufenAnabel As CoversAbrufenCollection

    ''' <summary>
    ''' Starting state: the masked password box is visible and the plain-text box is hidden.
    ''' PasswortSichtbar switches the two.
    ''' </summary>
    Private _PasswordTextBoxVisible As Visibility = Visibility.Hidden
    Private _PasswortSichtbar As Boolean = False
    Private _PasswordBoxVisible As Visibility = Visibility.Visible

    ' Online Suche Bratavan
    Private _OnlineSuche_BratavanLoginURL As String
    Private _OnlineSuche_BratavanBaseURL As String
    Private _OnlineBib_UseBratavanRestApi As Boolean


    ''' <summary>
    ''' Derived from SelectedValueTitelsucheKNV: it is True exactly when that selection is 2.
    ''' </summary>
    Private _KNVTitelsuche As Boolean


    ''' <summary>
    ''' Creates the adapters, loads each catalogue table for ProgID and assigns the first row's
    ''' columns through the properties, whose setters write them back into that same row. When a
    ''' table comes back empty, an in-memory row with SortID 1 is added instead, so later setters
    ''' find a row under the key (ProgID, 1). Such a row reaches the database only through
    ''' SaveZugangsdaten. CleanUp removes it again if its login and password stay blank.
    ''' </summary>
    Public Sub New()
        ' None of these fields is initialised in its declaration, so for a new instance each check
        ' passes and a fresh adapter is created.
        If (objArtikel_KNV_BiblioAdapter Is Nothing) Then
            objArtikel_KNV_BiblioAdapter = New tblArtikel_KNV_BiblioTableAdapters.Artikel_KNV_BiblioTableAdapter
        End If
        If (objArtikel_KOE_BiblioAdapter Is Nothing) Then
            objArtikel_KOE_BiblioAdapter = New tblArtikel_KOE_BiblioTableAdapters.Artikel_KOE_BiblioTableAdapter
        End If
        If (objArtikel_Bratavan_BiblioAdapter Is Nothing) Then
            objArtikel_Bratavan_BiblioAdapter = New tblArtikel_Bratavan_BiblioTableAdapters.Artikel_Bratavan_BiblioTableAdapter
        End If
        If (objArtikel_Umbreit_BiblioAdapter Is Nothing) Then
            objArtikel_Umbreit_BiblioAdapter = New tblArtikel_Umbreit_BiblioTableAdapters.Artikel_UMBREIT_BiblioTableAdapter
        End If
        If (objArtikel_VLB_BiblioAdapter Is Nothing) Then
            objArtikel_VLB_BiblioAdapter = New tblArtikel_VLB_BiblioTableAdapters.Artikel_VLB_BiblioTableAdapter
        End If

        If (objArtikel_Externe_BiblioAdapter Is Nothing) Then
            objArtikel_Externe_BiblioAdapter = New tblArtikel_Externe_BiblioTableAdapters.Artikel_Externe_BiblioTableAdapter
        End If


        ' Only this program's rows are loaded, which is why EditRowForDataTable can find a row by
        ' ProgID plus SortID alone.
        dtKNVBiblioTable = objArtikel_KNV_BiblioAdapter.GetDataByProgID(ProgID)

        dtKOEBiblioTable = objArtikel_KOE_BiblioAdapter.GetDataByProgID(ProgID)

        dtBratavanBiblioTable = objArtikel_Bratavan_BiblioAdapter.GetDataByProgID(ProgID)

        dtUmbreitBiblioTable = objArtikel_Umbreit_BiblioAdapter.GetDataByProgID(ProgID)

        dtVLBBiblioTable = objArtikel_VLB_BiblioAdapter.GetDataByProgID(ProgID)

        dtArtikelExterneBiblioTable = objArtikel_Externe_BiblioAdapter.GetData()

        ' Only row 0 is read; any further rows for the same ProgID stay in the table but are
        ' neither shown nor edited. Assigning through the properties instead of the fields runs
        ' each setter, so each value also goes back into the row via EditRowForDataTable.
        If Not dtKNVBiblioTable Is Nothing AndAlso dtKNVBiblioTable.Rows.Count > 0 Then

            ' The stored SortID is passed in, but the setter replaces it with 1.
            LfdNrKNV = dtKNVBiblioTable.Rows(0)("SortID")
            VKNrKNV = UtilString.NZ(dtKNVBiblioTable.Rows(0)("VKN"), "")
            UserKNV = UtilString.NZ(dtKNVBiblioTable.Rows(0)("Login"), "")
            PasswortKNV = dtKNVBiblioTable.Rows(0)("Pwd")
            ' DatenbankKNV's setter discards this CDDB value and writes its own constant back into
            ' CDDB.
            DatenbankKNV = dtKNVBiblioTable.Rows(0)("CDDB")
            ' Goes through the surcharge setter, so a stored 12 becomes 0.12 and is written back
            ' to the row.
            VKImportProzZuschlagKNV = UtilDouble.NZ(dtKNVBiblioTable.Rows(0)("VKImportProzZuschlag"), 0)

        Else
            ' Empty result: the new row gets SortID 1, ProgID and the supplier address number from
            ' GlobalVar, and the other columns keep their defaults. No property setter runs here,
            ' so the backing fields keep their initial values.
            Dim dr As tblArtikel_KNV_Biblio.Artikel_KNV_BiblioRow = dtKNVBiblioTable.NewRow
            dr.SortID = 1
            dr.ProgID = ProgID
            dr.LieferantNr = GlobalVar.KNV_AdressNr
            dtKNVBiblioTable.AddArtikel_KNV_BiblioRow(dr)
        End If

        ' Same pattern as KNV. LieferantNr is read into its own property because the KOE supplier
        ' is selectable.
        If Not dtKOEBiblioTable Is Nothing AndAlso dtKOEBiblioTable.Rows.Count > 0 Then

            LfdNrKOE = dtKOEBiblioTable.Rows(0)("SortID")
            VKNrKOE = UtilString.NZ(dtKOEBiblioTable.Rows(0)("VKN"), "")
            UserKOE = UtilString.NZ(dtKOEBiblioTable.Rows(0)("Login"), "")
            PasswortKOE = UtilString.NZ(dtKOEBiblioTable.Rows(0)("Pwd"), "")
            LieferantenNrKOE = dtKOEBiblioTable.Rows(0)("LieferantNr")
            VKImportProzZuschlagKOE = UtilDouble.NZ(dtKOEBiblioTable.Rows(0)("VKImportProzZuschlag"), 0)

        Else
            Dim dr As tblArtikel_KOE_Biblio.Artikel_KOE_BiblioRow = dtKOEBiblioTable.NewRow
            dr.SortID = 1
            dr.ProgID = ProgID
            dr.LieferantNr = GlobalVar.KOE_AdressNr
            dtKOEBiblioTable.AddArtikel_KOE_BiblioRow(dr)

        End If

        'Bratavan
        If Not dtBratavanBiblioTable Is Nothing AndAlso dtBratavanBiblioTable.Rows.Count > 0 Then

            ' Same pattern for Bratavan: the first row's values go through the setters, and the
            ' Pwd column is read without a fallback.
            LfdNrBratavan = dtBratavanBiblioTable.Rows(0)("SortID")
            VKNrBratavan = UtilString.NZ(dtBratavanBiblioTable.Rows(0)("VKN"), "")
            UserBratavan = UtilString.NZ(dtBratavanBiblioTable.Rows(0)("Login"), "")
            PasswortBratavan = dtBratavanBiblioTable.Rows(0)("Pwd")
            LieferantenNrBratavan = dtBratavanBiblioTable.Rows(0)("LieferantNr")
            VKImportProzZuschlagBratavan = UtilDouble.NZ(dtBratavanBiblioTable.Rows(0)("VKImportProzZuschlag"), 0)

        Else
            Dim dr As tblArtikel_Bratavan_Biblio.Artikel_Bratavan_BiblioRow = dtBratavanBiblioTable.NewRow
            dr.SortID = 1
            dr.ProgID = ProgID
            dr.LieferantNr = GlobalVar.Bratavan_AdressNr
            dtBratavanBiblioTable.AddArtikel_Bratavan_BiblioRow(dr)
        End If


        ' Umbreit follows the Bratavan pattern, including the selectable supplier number.
        If Not dtUmbreitBiblioTable Is Nothing AndAlso dtUmbreitBiblioTable.Rows.Count > 0 Then

            LfdNrUmbreit = dtUmbreitBiblioTable.Rows(0)("SortID")
            VKNrUmbreit = UtilString.NZ(dtUmbreitBiblioTable.Rows(0)("VKN"), "")
            UserUmbreit = UtilString.NZ(dtUmbreitBiblioTable.Rows(0)("Login"), "")
            PasswortUmbreit = dtUmbreitBiblioTable.Rows(0)("Pwd")
            LieferantenNrUmbreit = dtUmbreitBiblioTable.Rows(0)("LieferantNr")
            VKImportProzZuschlagUmbreit = UtilDouble.NZ(dtUmbreitBiblioTable.Rows(0)("VKImportProzZuschlag"), 0)

        Else
            Dim dr As tblArtikel_Umbreit_Biblio.Artikel_UMBREIT_BiblioRow = dtUmbreitBiblioTable.NewRow
            dr.SortID = 1
            dr.ProgID = ProgID
            dr.LieferantNr = GlobalVar.Umbreit_AdressNr
            ' Unlike the KNV, KOE and Bratavan branches, this branch also assigns the running
            ' number. Because of the fixed value of 1, the result is the same.
            LfdNrUmbreit = 1
            dtUmbreitBiblioTable.AddArtikel_UMBREIT_BiblioRow(dr)
        End If

        ' VLB reads no VKN. The database name and path are not taken from the row.
        If Not dtVLBBiblioTable Is Nothing AndAlso dtVLBBiblioTable.Rows.Count > 0 Then

            LfdNrVLB = dtVLBBiblioTable.Rows(0)("SortID")
            UserVLB = UtilString.NZ(dtVLBBiblioTable.Rows(0)("Login"), "")
            PasswortVLB = UtilString.NZ(dtVLBBiblioTable.Rows(0)("Pwd"), "")
            ' Both constants match what the VLB setters force, and the setters write them into the
            ' CDDB and PfadZuCD columns on the first assignment.
            DatenbankVLB = "VLB_TI"
            PfadZurDatenbankVLB = "online"
            LieferantenNrVLB = dtVLBBiblioTable.Rows(0)("LieferantNr")
            VKImportProzZuschlagVLB = UtilDouble.NZ(dtVLBBiblioTable.Rows(0)("VKImportProzZuschlag"), 0)

        Else
            ' Unlike the other empty-table branches, no LieferantNr is set on the new VLB row.
            Dim dr As tblArtikel_VLB_Biblio.Artikel_VLB_BiblioRow = dtVLBBiblioTable.NewRow
            dr.SortID = 1
            dr.ProgID = ProgID
            LfdNrVLB = 1
            dtVLBBiblioTable.AddArtikel_VLB_BiblioRow(dr)
        End If


        ' Supplier choices come from address group 3 of clsLieferantenAuswahl.
        Dim objClsLieferantenAuswahl As New Schnittstellen.clsLieferantenAuswahl()
        LieferantenList = objClsLieferantenAuswahl.GetAdressenByGruppe(3)
        ' Each entry row becomes a UI model that holds a reference to its list and carries the
        ' three key columns plus SortID.
        Dim aliste As New ExterneBiblioCollection
        For Each row As tblArtikel_Externe_Biblio.Artikel_Externe_BiblioRow In dtArtikelExterneBiblioTable.Rows
            Dim item As Artikel_Externe_BiblioUIModel
            item = New Artikel_Externe_BiblioUIModel With {.EvrovanUIModelList = aliste, .ProgID = row.ProgID, .BiblioTyp = row.BiblioTyp, .BiblioSortID = row.BiblioSortID, .SortID = row.SortID}
            aliste.Add(item)
        Next

        ' The handlers are attached only after the loop, so any ItemAdded raised while the loaded
        ' items were added had no handler yet and created no extra rows. A new item gets a
        ' matching row with this ProgID and the item's two sort numbers. If adding fails, for
        ' example on a key already in the table, the empty Catch leaves the list item without a
        ' row.
        AddHandler aliste.ItemAdded, Sub(newItem As Artikel_Externe_BiblioUIModel)
                                         Try
                                             Dim artikelrowExterneBiblio As tblArtikel_Externe_Biblio.Artikel_Externe_BiblioRow
                                             artikelrowExterneBiblio = dtArtikelExterneBiblioTable.NewRow()
                                             artikelrowExterneBiblio.ProgID = ProgID
                                             ' BiblioTyp is fixed at 0 here rather than taken from
                                             ' newItem. CmdAdd also creates items with BiblioTyp
                                             ' 0, so later lookups by the item's key still match.
                                             artikelrowExterneBiblio.BiblioTyp = 0
                                             artikelrowExterneBiblio.BiblioSortID = newItem.BiblioSortID
                                             artikelrowExterneBiblio.SortID = newItem.SortID

                                             dtArtikelExterneBiblioTable.AddArtikel_Externe_BiblioRow(artikelrowExterneBiblio)
                                         Catch ex As Exception

                                         End Try

                                     End Sub

        ' Finds the row by the deleted item's key. Delete marks a loaded row for a DELETE on the
        ' next adapter Update, and removes a row added since loading from the table at once. If no
        ' row matches, nothing happens.
        AddHandler aliste.ItemDeleted, Sub(deletedItem As Artikel_Externe_BiblioUIModel)

                                           Dim rowschnittstelle As tblArtikel_Externe_Biblio.Artikel_Externe_BiblioRow = _
                                           dtArtikelExterneBiblioTable.FindByProgIDBiblioTypBiblioSortID(deletedItem.ProgID, deletedItem.BiblioTyp, deletedItem.BiblioSortID)
                                           If rowschnittstelle IsNot Nothing Then
                                               rowschnittstelle.Delete()
                                           End If

                                       End Sub

        ' The handler receives the item's key properties by name and the name of the changed
        ' column. The column is set between BeginEdit and EndEdit. If no row matches, row is
        ' Nothing, the call throws and the empty Catch discards the change. A value the column
        ' cannot hold is discarded the same way.
        AddHandler aliste.ItemChanged, Sub(itemChanged As Artikel_Externe_BiblioUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                           Try
                                               Dim row As tblArtikel_Externe_Biblio.Artikel_Externe_BiblioRow = _
                                                   dtArtikelExterneBiblioTable.FindByProgIDBiblioTypBiblioSortID(keys("ProgID").PropertyValue, keys("BiblioTyp").PropertyValue, keys("BiblioSortID").PropertyValue)
                                               row.BeginEdit()
                                               row.Item(dataField) = value
                                               row.EndEdit()

                                           Catch ex As Exception

                                           End Try
                                       End Sub

        ' Assigned after the handlers are attached, so the view receives the list already wired to
        ' the entry table.
        ExterneBiblioList = aliste

    End Sub

    ''' <summary>
    ''' Switches between the masked box and a plain-text box: True hides the PasswordBox and shows
    ''' the TextBox, and False does the reverse, so one of the two is visible at a time. Hidden,
    ''' unlike Collapsed, keeps each control's layout space, so switching does not shift the
    ''' surrounding controls.
    ''' </summary>
    Public Property PasswortSichtbar As Boolean
        Get
            Return _PasswortSichtbar
        End Get
        Set(value As Boolean)
            _PasswortSichtbar = value
            SetAndNotify(_PasswortSichtbar, value, Function() PasswortSichtbar)
            If value Then
                PasswordBoxVisible = Visibility.Hidden
                PasswordTextBoxVisible = Visibility.Visible
            Else
                PasswordBoxVisible = Visibility.Visible
                PasswordTextBoxVisible = Visibility.Hidden
            End If
        End Set
    End Property

    Public Property PasswordBoxVisible As Visibility
        Get
            Return _PasswordBoxVisible
        End Get
        Set(value As Visibility)
            _PasswordBoxVisible = value
            SetAndNotify(_PasswordBoxVisible, value, Function() PasswordBoxVisible)
        End Set
    End Property

    Public Property PasswordTextBoxVisible As Visibility
        Get
            Return _PasswordTextBoxVisible
        End Get
        Set(value As Visibility)
            _PasswordTextBoxVisible = value
            SetAndNotify(_PasswordTextBoxVisible, value, Function() PasswordTextBoxVisible)
        End Set
    End Property

    ''' <summary>
    ''' A fixed value: the getter returns "KNV" whatever was set, and the setter discards its
    ''' argument. Only the first assignment differs from the initial Nothing field. That assignment
    ''' notifies and writes "KNV" into the CDDB column of the KNV row with SortID 1. Later
    ''' assignments do nothing.
    ''' </summary>
    Public Property DatenbankKNV As String
        Get
            Return "KNV"
        End Get
        Set(value As String)
            value = "KNV"
            If Not Equals(_DatenbankKNV, value) Then
                SetAndNotify(_DatenbankKNV, value, Function() DatenbankKNV)
                EditRowForDataTable("KNV", "CDDB", DatenbankKNV, LfdNrKNV)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same scheme as DatenbankKNV: the first assignment writes "VLB_TI" into CDDB of the VLB row
    ''' with SortID 1.
    ''' </summary>
    Public Property DatenbankVLB As String
        Get
            Return "VLB_TI"
        End Get
        Set(value As String)
            value = "VLB_TI"
            If Not Equals(_DatenbankVLB, value) Then
                SetAndNotify(_DatenbankVLB, value, Function() DatenbankVLB)
                EditRowForDataTable("VLB", "CDDB", DatenbankVLB, LfdNrVLB)
            End If
        End Set
    End Property


    ''' <summary>
    ''' The first assignment writes "online" into the PfadZuCD column. Any value read from the row
    ''' is replaced.
    ''' </summary>
    Public Property PfadZurDatenbankVLB As String
        Get
            Return "online"
        End Get
        Set(value As String)
            value = "online"
            If Not Equals(_PfadZurDatenbankVLB, value) Then
                SetAndNotify(_PfadZurDatenbankVLB, value, Function() PfadZurDatenbankVLB)
                EditRowForDataTable("VLB", "PfadZuCD", PfadZurDatenbankVLB, LfdNrVLB)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only stored. The Anabel setters pass it as the row key, and VB converts it to the String key
    ''' parameter of EditRowForDataTable.
    ''' </summary>
    Public Property IDAnabel As Double
        Get
            Return _IDAnabel
        End Get
        Set(value As Double)
            If Not Equals(_IDAnabel, value) Then
                SetAndNotify(_IDAnabel, value, Function() IDAnabel)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The property is read after SetAndNotify, so the new URL is what reaches column Feld6.
    ''' Swapping the two calls would pass the previous value.
    ''' </summary>
    Public Property URLAnabel As String
        Get
            Return _URLAnabel
        End Get
        Set(value As String)
            If Not Equals(_URLAnabel, value) Then
                SetAndNotify(_URLAnabel, value, Function() URLAnabel)
                EditRowForDataTable("Anabel", "Feld6", URLAnabel, IDAnabel)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same order as URLAnabel: the field is updated first, and the property value then goes to
    ''' column Feld7.
    ''' </summary>
    Public Property CoverAbrufenAnabel As String
        Get
            Return _CoverAbrufenAnabel
        End Get
        Set(value As String)
            If Not Equals(_CoverAbrufenAnabel, value) Then
                SetAndNotify(_CoverAbrufenAnabel, value, Function() CoverAbrufenAnabel)
                EditRowForDataTable("Anabel", "Feld7", CoverAbrufenAnabel, IDAnabel)
            End If
        End Set
    End Property

    ''' <summary>
    ''' These URLs have no equality check and are neither loaded nor saved by this class.
    ''' CmdCheckKoe copies the backing fields into GlobalVar.
    ''' </summary>
    Public Property OnlineSuche_BratavanLoginURL As String
        Get
            Return _OnlineSuche_BratavanLoginURL
        End Get
        Set(value As String)
            SetAndNotify(_OnlineSuche_BratavanLoginURL, value, Function() OnlineSuche_BratavanLoginURL)
        End Set
    End Property

    Public Property OnlineSuche_BratavanBaseURL As String
        Get
            Return _OnlineSuche_BratavanBaseURL
        End Get
        Set(value As String)
            SetAndNotify(_OnlineSuche_BratavanBaseURL, value, Function() OnlineSuche_BratavanBaseURL)
        End Set
    End Property

    ''' <summary>
    ''' Picks the API class in CmdCheckKoe and CmdCheckBratavan: True selects clsLIBRIKOEAPI_V2 and
    ''' False selects clsLIBRIKOEAPI.
    ''' </summary>
    Public Property OnlineBib_UseBratavanRestApi As Boolean
        Get
            Return _OnlineBib_UseBratavanRestApi
        End Get
        Set(value As Boolean)
            _OnlineBib_UseBratavanRestApi = value
            SetAndNotify(_OnlineBib_UseBratavanRestApi, value, Function() OnlineBib_UseBratavanRestApi)
        End Set
    End Property

    ''' <summary>
    ''' The getter returns 1, so every KNV edit looks up the row with SortID 1. The setter also
    ''' forces 1, and because the field starts at 0, only the first assignment passes the check.
    ''' Example: a stored SortID of 3 becomes 1, the lookup under the old key 0 finds no row unless
    ''' one has SortID 0, and later edits under key 1 do not reach the row with SortID 3 either.
    ''' </summary>
    Public Property LfdNrKNV As Integer
        Get
            Return 1
        End Get
        Set(value As Integer)
            value = 1
            If Not Equals(_LfdNrKNV, value) Then
                ' The row edit runs before SetAndNotify, so the key passed is still the previous
                ' field value.
                EditRowForDataTable("KNV", "SortID", value, _LfdNrKNV)
                SetAndNotify(_LfdNrKNV, value, Function() LfdNrKNV)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same fixed-1 scheme as LfdNrKNV, applied to the KOE table.
    ''' </summary>
    Public Property LfdNrKOE As Integer
        Get
            Return 1
        End Get
        Set(value As Integer)
            value = 1
            If Not Equals(_LfdNrKOE, value) Then
                EditRowForDataTable("KOE", "SortID", value, _LfdNrKOE)
                SetAndNotify(_LfdNrKOE, value, Function() LfdNrKOE)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same fixed-1 scheme as LfdNrKNV, applied to the Bratavan table.
    ''' </summary>
    Public Property LfdNrBratavan As Integer
        Get
            Return 1
        End Get
        Set(value As Integer)
            value = 1
            If Not Equals(_LfdNrBratavan, value) Then
                EditRowForDataTable("Bratavan", "SortID", value, _LfdNrBratavan)
                SetAndNotify(_LfdNrBratavan, value, Function() LfdNrBratavan)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same fixed-1 scheme, applied to the Umbreit table. An empty Umbreit table triggers its first
    ''' assignment in the constructor.
    ''' </summary>
    Public Property LfdNrUmbreit As Integer
        Get
            Return 1
        End Get
        Set(value As Integer)
            value = 1
            If Not Equals(_LfdNrUmbreit, value) Then
                EditRowForDataTable("Umbreit", "SortID", value, _LfdNrUmbreit)
                SetAndNotify(_LfdNrUmbreit, value, Function() LfdNrUmbreit)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same fixed-1 scheme, applied to the VLB table. The constructor assigns it in both of its
    ''' branches.
    ''' </summary>
    Public Property LfdNrVLB As Integer
        Get
            Return 1
        End Get
        Set(value As Integer)
            value = 1
            If Not Equals(_LfdNrVLB, value) Then
                EditRowForDataTable("VLB", "SortID", value, _LfdNrVLB)
                SetAndNotify(_LfdNrVLB, value, Function() LfdNrVLB)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes the VKN column first and then updates the field. The row is found under ProgID and
    ''' LfdNrKNV, which is 1.
    ''' </summary>
    Public Property VKNrKNV As String
        Get
            Return _VKNrKNV
        End Get

        Set(value As String)
            If Not Equals(_VKNrKNV, value) Then
                EditRowForDataTable("KNV", "VKN", value, LfdNrKNV)
                SetAndNotify(_VKNrKNV, value, Function() VKNrKNV)
            End If
        End Set
    End Property

    Public Property VKNrKOE As String
        Get
            Return _VKNrKOE
        End Get

        Set(value As String)
            If Not Equals(_VKNrKOE, value) Then
                EditRowForDataTable("KOE", "VKN", value, LfdNrKOE)
                SetAndNotify(_VKNrKOE, value, Function() VKNrKOE)
            End If
        End Set
    End Property


    Public Property VKNrBratavan As String
        Get
            Return _VKNrBratavan
        End Get

        Set(value As String)
            If Not Equals(_VKNrBratavan, value) Then
                EditRowForDataTable("Bratavan", "VKN", value, LfdNrBratavan)
                SetAndNotify(_VKNrBratavan, value, Function() VKNrBratavan)
            End If
        End Set
    End Property


    Public Property VKNrUmbreit As String
        Get
            Return _VKNrUmbreit
        End Get

        Set(value As String)
            If Not Equals(_VKNrUmbreit, value) Then
                EditRowForDataTable("Umbreit", "VKN", value, LfdNrUmbreit)
                SetAndNotify(_VKNrUmbreit, value, Function() VKNrUmbreit)
            End If
        End Set
    End Property


    Public Property VKNrVLB As String
        Get
            Return _VKNrVLB
        End Get

        Set(value As String)
            If Not Equals(_VKNrVLB, value) Then
                EditRowForDataTable("VLB", "VKN", value, LfdNrVLB)
                SetAndNotify(_VKNrVLB, value, Function() VKNrVLB)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sent to EditRowForDataTable under the table name "Anabel", column Feld5, with IDAnabel as
    ''' the key.
    ''' </summary>
    Public Property VKNrAnabel As String
        Get
            Return _VKNrAnabel
        End Get

        Set(value As String)
            If Not Equals(_VKNrAnabel, value) Then
                EditRowForDataTable("Anabel", "Feld5", value, IDAnabel)
                SetAndNotify(_VKNrAnabel, value, Function() VKNrAnabel)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Object.Equals treats Nothing and Nothing as equal, so clearing an already empty login skips
    ''' both the row edit and the notification.
    ''' </summary>
    Public Property UserKNV As String
        Get
            Return _UserKNV
        End Get
        Set(value As String)
            If Not Equals(_UserKNV, value) Then
                EditRowForDataTable("KNV", "Login", value, LfdNrKNV)
                SetAndNotify(_UserKNV, value, Function() UserKNV)
            End If
        End Set
    End Property

    Public Property UserKOE As String
        Get
            Return _UserKOE
        End Get
        Set(value As String)
            If Not Equals(_UserKOE, value) Then
                EditRowForDataTable("KOE", "Login", value, LfdNrKOE)
                SetAndNotify(_UserKOE, value, Function() UserKOE)
            End If
        End Set
    End Property


    Public Property UserBratavan As String
        Get
            Return _UserBratavan
        End Get
        Set(value As String)
            If Not Equals(_UserBratavan, value) Then
                EditRowForDataTable("Bratavan", "Login", value, LfdNrBratavan)
                SetAndNotify(_UserBratavan, value, Function() UserBratavan)
            End If
        End Set
    End Property


    Public Property UserUmbreit As String
        Get
            Return _UserUmbreit
        End Get
        Set(value As String)
            If Not Equals(_UserUmbreit, value) Then
                EditRowForDataTable("Umbreit", "Login", value, LfdNrUmbreit)
                SetAndNotify(_UserUmbreit, value, Function() UserUmbreit)
            End If
        End Set
    End Property


    Public Property UserVLB As String
        Get
            Return _UserVLB
        End Get
        Set(value As String)
            If Not Equals(_UserVLB, value) Then
                EditRowForDataTable("VLB", "Login", value, LfdNrVLB)
                SetAndNotify(_UserVLB, value, Function() UserVLB)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Sent under the table name "Anabel", column Feld3, keyed by IDAnabel.
    ''' </summary>
    Public Property UserAnabel As String
        Get
            Return _UserAnabel
        End Get
        Set(value As String)
            If Not Equals(_UserAnabel, value) Then
                EditRowForDataTable("Anabel", "Feld3", value, IDAnabel)
                SetAndNotify(_UserAnabel, value, Function() UserAnabel)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Edits the Pwd column in memory. The database sees the value only when SaveZugangsdaten runs.
    ''' </summary>
    Public Property PasswortKNV As String
        Get
            Return _PasswortKNV
        End Get
        Set(value As String)
            If Not Equals(_PasswortKNV, value) Then
                EditRowForDataTable("KNV", "Pwd", value, LfdNrKNV)
                SetAndNotify(_PasswortKNV, value, Function() PasswortKNV)
            End If
        End Set
    End Property

    Public Property PasswortKOE As String
        Get
            Return _PasswortKOE
        End Get
        Set(value As String)
            If Not Equals(_PasswortKOE, value) Then
                EditRowForDataTable("KOE", "Pwd", value, LfdNrKOE)
                SetAndNotify(_PasswortKOE, value, Function() PasswortKOE)
            End If
        End Set
    End Property

    Public Property PasswortBratavan As String
        Get
            Return _PasswortBratavan
        End Get
        Set(value As String)
            If Not Equals(_PasswortBratavan, value) Then
                EditRowForDataTable("Bratavan", "Pwd", value, LfdNrBratavan)
                SetAndNotify(_PasswortBratavan, value, Function() PasswortBratavan)
            End If
        End Set
    End Property

    Public Property PasswortUmbreit As String
        Get
            Return _PasswortUmbreit
        End Get
        Set(value As String)
            If Not Equals(_PasswortUmbreit, value) Then
                EditRowForDataTable("Umbreit", "Pwd", value, LfdNrUmbreit)
                SetAndNotify(_PasswortUmbreit, value, Function() PasswortUmbreit)
            End If
        End Set
    End Property

    Public Property PasswortVLB As String
        Get
            Return _PasswortVLB
        End Get
        Set(value As String)
            If Not Equals(_PasswortVLB, value) Then
                EditRowForDataTable("VLB", "Pwd", value, LfdNrVLB)
                SetAndNotify(_PasswortVLB, value, Function() PasswortVLB)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sent under the table name "Anabel", column Feld4, keyed by IDAnabel.
    ''' </summary>
    Public Property PasswortAnabel As String
        Get
            Return _PasswortAnabel
        End Get
        Set(value As String)
            If Not Equals(_PasswortAnabel, value) Then
                EditRowForDataTable("Anabel", "Feld4", value, IDAnabel)
                SetAndNotify(_PasswortAnabel, value, Function() PasswortAnabel)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the login setters, this one updates the field before the row edit. The order does not
    ''' change the row value, because value is passed rather than the property.
    ''' </summary>
    Public Property LieferantenNrKOE As Integer
        Get
            Return _LieferantenNrKOE
        End Get
        Set(value As Integer)
            If Not Equals(_LieferantenNrKOE, value) Then
                SetAndNotify(_LieferantenNrKOE, value, Function() _LieferantenNrKOE)
                EditRowForDataTable("KOE", "LieferantNr", value, LfdNrKOE)
            End If
        End Set
    End Property

    Public Property LieferantenNrBratavan As Integer
        Get
            Return _LieferantenNrBratavan
        End Get
        Set(value As Integer)
            If Not Equals(_LieferantenNrBratavan, value) Then
                SetAndNotify(_LieferantenNrBratavan, value, Function() LieferantenNrBratavan)
                EditRowForDataTable("Bratavan", "LieferantNr", value, LfdNrBratavan)
            End If
        End Set
    End Property

    Public Property LieferantenNrUmbreit As Integer
        Get
            Return _LieferantenNrUmbreit
        End Get
        Set(value As Integer)
            If Not Equals(_LieferantenNrUmbreit, value) Then
                SetAndNotify(_LieferantenNrUmbreit, value, Function() LieferantenNrUmbreit)
                EditRowForDataTable("Umbreit", "LieferantNr", value, LfdNrUmbreit)
            End If
        End Set
    End Property

    Public Property LieferantenNrVLB As Integer
        Get
            Return _LieferantenNrVLB
        End Get
        Set(value As Integer)
            If Not Equals(_LieferantenNrVLB, value) Then
                SetAndNotify(_LieferantenNrVLB, value, Function() LieferantenNrVLB)
                EditRowForDataTable("VLB", "LieferantNr", value, LfdNrVLB)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Converts percentages to fractions: a value above 1 is divided by 100, so 15 becomes 0.15,
    ''' while 0.15 and exactly 1 stay unchanged. The equality test uses the raw input, so entering
    ''' 15 while 0.15 is stored still runs the setter, which stores the same 0.15 again. Of the five
    ''' surcharge setters, only this one writes the result into the row's VKImportProzZuschlag
    ''' column.
    ''' </summary>
    Public Property VKImportProzZuschlagKNV As Double
        Get
            Return _VKImportProzZuschlagKNV
        End Get
        Set(value As Double)
            If Not Equals(_VKImportProzZuschlagKNV, value) Then
                If value > 1 Then value = value / 100
                EditRowForDataTable("KNV", "VKImportProzZuschlag", value, LfdNrKNV)
                SetAndNotify(_VKImportProzZuschlagKNV, value, Function() VKImportProzZuschlagKNV)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same conversion as the KNV setter, but the result stays in the view model. No column of the
    ''' KOE row is edited.
    ''' </summary>
    Public Property VKImportProzZuschlagKOE As Double
        Get
            Return _VKImportProzZuschlagKOE
        End Get
        Set(value As Double)
            If Not Equals(_VKImportProzZuschlagKOE, value) Then
                If value > 1 Then value = value / 100
                SetAndNotify(_VKImportProzZuschlagKOE, value, Function() VKImportProzZuschlagKOE)
            End If
        End Set
    End Property

    Public Property VKImportProzZuschlagBratavan As Double
        Get
            Return _VKImportProzZuschlagBratavan
        End Get
        Set(value As Double)
            ' Same as the KOE setter: the value is converted and kept in the view model but
            ' not written into the Bratavan data table.
            If Not Equals(_VKImportProzZuschlagBratavan, value) Then
                If value > 1 Then value = value / 100
                SetAndNotify(_VKImportProzZuschlagBratavan, value, Function() VKImportProzZuschlagBratavan)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same conversion, kept only in the view model. The Umbreit row is not edited.
    ''' </summary>
    Public Property VKImportProzZuschlagUmbreit As Double
        Get
            Return _VKImportProzZuschlagUmbreit
        End Get
        Set(value As Double)
            If Not Equals(_VKImportProzZuschlagUmbreit, value) Then
                If value > 1 Then value = value / 100
                SetAndNotify(_VKImportProzZuschlagUmbreit, value, Function() VKImportProzZuschlagUmbreit)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same conversion, kept only in the view model. The VLB row is not edited.
    ''' </summary>
    Public Property VKImportProzZuschlagVLB As Double
        Get
            Return _VKImportProzZuschlagVLB
        End Get
        Set(value As Double)
            If Not Equals(_VKImportProzZuschlagVLB, value) Then
                If value > 1 Then value = value / 100
                SetAndNotify(_VKImportProzZuschlagVLB, value, Function() VKImportProzZuschlagVLB)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Besides storing the selection, this sets KNVTitelsuche to True for 2 and False for any other
    ''' value. AddBiblioSettings picks 2 when login and password are both filled. SaveLocalSettings
    ''' writes the value to the registry as KNV_DirektSuche.
    ''' </summary>
    Public Property SelectedValueTitelsucheKNV As Integer
        Get
            Return _SelectedValueTitelsucheKNV
        End Get
        Set(value As Integer)
            If Not Equals(_SelectedValueTitelsucheKNV, value) Then
                If value = 2 Then
                    KNVTitelsuche = True
                Else

                    KNVTitelsuche = False
                End If

                SetAndNotify(_SelectedValueTitelsucheKNV, value, Function() SelectedValueTitelsucheKNV)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored here and saved by SaveLocalSettings as KOE_DirektSuche. Unlike the KNV selection, it
    ''' drives no other property.
    ''' </summary>
    Public Property SelectedValueTitelsucheKoe As Integer
        Get
            Return _SelectedValueTitelsucheKoe
        End Get
        Set(value As Integer)
            If Not Equals(_SelectedValueTitelsucheKoe, value) Then
                SetAndNotify(_SelectedValueTitelsucheKoe, value, Function() SelectedValueTitelsucheKoe)
            End If
        End Set
    End Property

    Public Property SelectedValueTitelsucheUmbreit As Integer
        Get
            Return _SelectedValueTitelsucheUmbreit
        End Get
        Set(value As Integer)
            If Not Equals(_SelectedValueTitelsucheUmbreit, value) Then
                SetAndNotify(_SelectedValueTitelsucheUmbreit, value, Function() SelectedValueTitelsucheUmbreit)
            End If
        End Set
    End Property

    Public Property SelectedValueTitelsucheBratavan As Integer
        Get
            Return _SelectedValueTitelsucheBratavan
        End Get
        Set(value As Integer)
            If Not Equals(_SelectedValueTitelsucheBratavan, value) Then
                SetAndNotify(_SelectedValueTitelsucheBratavan, value, Function() SelectedValueTitelsucheBratavan)
            End If
        End Set
    End Property

    Public Property SelectedValueTitelsucheVlb As Integer
        Get
            Return _SelectedValueTitelsucheVLB
        End Get
        Set(value As Integer)
            If Not Equals(_SelectedValueTitelsucheVLB, value) Then
                SetAndNotify(_SelectedValueTitelsucheVLB, value, Function() SelectedValueTitelsucheVlb)
            End If
        End Set
    End Property

    Public Property KNVTitelsuche As Boolean
        Get
            Return _KNVTitelsuche
        End Get
        Set(value As Boolean)
            If Not Equals(_KNVTitelsuche, value) Then
                SetAndNotify(_KNVTitelsuche, value, Function() KNVTitelsuche)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Compared by reference, so assigning the same collection again raises no notification.
    ''' </summary>
    Public Property ExterneBiblioList As ExterneBiblioCollection
        Get
            Return _ExterneBiblioList
        End Get
        Set(value As ExterneBiblioCollection)
            If Not ReferenceEquals(_ExterneBiblioList, value) Then
                SetAndNotify(_ExterneBiblioList, value, Function() ExterneBiblioList)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CmdAdd sets this to the new item, and CmdRemove reads it as the entry to delete.
    ''' </summary>
    Public Property ListSelectedItem As Artikel_Externe_BiblioUIModel
        Get
            Return _ListSelectedItem
        End Get
        Set(value As Artikel_Externe_BiblioUIModel)
            If Not ReferenceEquals(_ListSelectedItem, value) Then
                SetAndNotify(_ListSelectedItem, value, Function() ListSelectedItem)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Filled once in the constructor. A new enumerable instance is needed to raise a notification.
    ''' </summary>
    Public Property LieferantenList As Collections.IEnumerable
        Get
            Return _LieferantenList
        End Get
        Set(value As Collections.IEnumerable)
            If Not ReferenceEquals(_LieferantenList, value) Then
                SetAndNotify(_LieferantenList, value, Function() LieferantenList)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Calls are made in the order KNV, KOE, Bratavan, Umbreit, VLB. An aborted or empty catalogue
    ''' does not stop the ones after it.
    ''' </summary>
    Public Sub AddAllBiblioSettings(MitMeldung As Boolean)
        ' MitMeldung is passed through unchanged. With False, no empty-record message appears and
        ' a row with ProgID 0 is loaded like any other.
        AddBiblioSettings(AddBiblioType.KNV, MitMeldung)
        AddBiblioSettings(AddBiblioType.KOE, MitMeldung)
        AddBiblioSettings(AddBiblioType.Bratavan, MitMeldung)
        AddBiblioSettings(AddBiblioType.Umbreit, MitMeldung)
        AddBiblioSettings(AddBiblioType.VLB, MitMeldung)
    End Sub

    ''' <summary>
    ''' Reloads one catalogue's settings with the adapter's GetData, which has no ProgID filter, and
    ''' takes the first row. Its columns are assigned through the properties, so the setters write
    ''' them into the current program's row. If that row has ProgID 0 and MitMeldung is True, a
    ''' message is shown and the case ends without changes. An empty result changes nothing.
    ''' </summary>
    Private Sub AddBiblioSettings(Parameter As AddBiblioType, MitMeldung As Boolean)

        Select Case Parameter
            Case AddBiblioType.KNV
                Dim artikelRoot = objArtikel_KNV_BiblioAdapter.GetData
                If artikelRoot IsNot Nothing AndAlso artikelRoot.Rows.Count > 0 Then
                    ' And evaluates both operands. The abort needs both a ProgID of 0 and
                    ' MitMeldung set to True.
                    If artikelRoot.Rows(0)("ProgID") = 0 And MitMeldung Then
                        EvrovanMsgBox.Show("Es sind keine Zugangsdaten eingetragen. Vorgang wird abgebrochen.", EvrovanMsgBoxStyle.ButtonOKOnly, "Leerer Datensatz")
                        Exit Select
                    End If
                    LfdNrKNV = artikelRoot.Rows(0)("SortID")

                    ' VKN, Login and Pwd are assigned without the UtilString.NZ fallback that the
                    ' constructor uses.
                    VKNrKNV = artikelRoot.Rows(0)("VKN")
                    UserKNV = artikelRoot.Rows(0)("Login")
                    PasswortKNV = artikelRoot.Rows(0)("Pwd")
                    ' DatenbankKNV's setter discards this CDDB value.
                    DatenbankKNV = artikelRoot.Rows(0)("CDDB")
                    VKImportProzZuschlagKNV = UtilDouble.NZ(artikelRoot.Rows(0)("VKImportProzZuschlag"), 0)

                    ' Tests the property values just assigned. For KNV, the selection setter also
                    ' switches KNVTitelsuche on.
                    If Not UtilString.IsStringLeer(UserKNV) AndAlso Not UtilString.IsStringLeer(PasswortKNV) Then
                        SelectedValueTitelsucheKNV = 2
                    End If
                End If

            Case AddBiblioType.KOE
                Dim artikelRoot = objArtikel_KOE_BiblioAdapter.GetData
                If artikelRoot IsNot Nothing AndAlso artikelRoot.Rows.Count > 0 Then
                    If artikelRoot.Rows(0)("ProgID") = 0 And MitMeldung Then
                        EvrovanMsgBox.Show("Es sind keine Zugangsdaten eingetragen. Vorgang wird abgebrochen.", EvrovanMsgBoxStyle.ButtonOKOnly, "Leerer Datensatz")
                        Exit Select
                    End If
                    LfdNrKOE = artikelRoot.Rows(0)("SortID")
                    VKNrKOE = artikelRoot.Rows(0)("VKN")
                    UserKOE = artikelRoot.Rows(0)("Login")
                    PasswortKOE = artikelRoot.Rows(0)("Pwd")
                    LieferantenNrKOE = artikelRoot.Rows(0)("LieferantNr")
                    ' The surcharge is converted in the view model but, as in the KOE setter, not
                    ' written to the row.
                    VKImportProzZuschlagKOE = UtilDouble.NZ(artikelRoot.Rows(0)("VKImportProzZuschlag"), 0)
                    ' Replaces the LieferantNr assigned two lines above with the UtilInt.NZ
                    ' result, which is given 0 as fallback.
                    LieferantenNrKOE = UtilInt.NZ(artikelRoot.Rows(0)("LieferantNr"), 0)

                    If Not UtilString.IsStringLeer(UserKOE) AndAlso Not UtilString.IsStringLeer(PasswortKOE) Then
                        SelectedValueTitelsucheKoe = 2
                    End If
                End If

            Case AddBiblioType.Bratavan
                Dim artikelRoot = objArtikel_Bratavan_BiblioAdapter.GetData
                If artikelRoot IsNot Nothing AndAlso artikelRoot.Rows.Count > 0 Then
                    If artikelRoot.Rows(0)("ProgID") = 0 And MitMeldung Then
                        EvrovanMsgBox.Show("Es sind keine Zugangsdaten eingetragen. Vorgang wird abgebrochen.", EvrovanMsgBoxStyle.ButtonOKOnly, "Leerer Datensatz")
                        Exit Select
                    End If
                    LfdNrBratavan = artikelRoot.Rows(0)("SortID")
                    VKNrBratavan = artikelRoot.Rows(0)("VKN")
                    UserBratavan = artikelRoot.Rows(0)("Login")
                    PasswortBratavan = artikelRoot.Rows(0)("Pwd")
                    LieferantenNrBratavan = artikelRoot.Rows(0)("LieferantNr")
                    VKImportProzZuschlagBratavan = UtilDouble.NZ(artikelRoot.Rows(0)("VKImportProzZuschlag"), 0)
                    LieferantenNrBratavan = UtilInt.NZ(artikelRoot.Rows(0)("LieferantNr"), 0)

                    ' Only a filled login together with a filled password sets the selection.
                    ' Otherwise the previous selection remains.
                    If Not UtilString.IsStringLeer(UserBratavan) AndAlso Not UtilString.IsStringLeer(PasswortBratavan) Then
                        SelectedValueTitelsucheBratavan = 2

                    End If
                End If


            Case AddBiblioType.Umbreit
                Dim artikelRoot = objArtikel_Umbreit_BiblioAdapter.GetData
                If artikelRoot IsNot Nothing AndAlso artikelRoot.Rows.Count > 0 Then
                    If artikelRoot.Rows(0)("ProgID") = 0 And MitMeldung Then
                        EvrovanMsgBox.Show("Es sind keine Zugangsdaten eingetragen. Vorgang wird abgebrochen.", EvrovanMsgBoxStyle.ButtonOKOnly, "Leerer Datensatz")
                        Exit Select
                    End If
                    LfdNrUmbreit = artikelRoot.Rows(0)("SortID")
                    VKNrUmbreit = artikelRoot.Rows(0)("VKN")
                    UserUmbreit = artikelRoot.Rows(0)("Login")
                    PasswortUmbreit = artikelRoot.Rows(0)("Pwd")
                    LieferantenNrUmbreit = artikelRoot.Rows(0)("LieferantNr")
                    VKImportProzZuschlagUmbreit = UtilDouble.NZ(artikelRoot.Rows(0)("VKImportProzZuschlag"), 0)

                    If Not UtilString.IsStringLeer(UserUmbreit) AndAlso Not UtilString.IsStringLeer(PasswortUmbreit) Then
                        SelectedValueTitelsucheUmbreit = 2

                    End If
                End If


            Case AddBiblioType.VLB
                Dim artikelRoot = objArtikel_VLB_BiblioAdapter.GetData
                If artikelRoot IsNot Nothing AndAlso artikelRoot.Rows.Count > 0 Then
                    If artikelRoot.Rows(0)("ProgID") = 0 And MitMeldung Then
                        EvrovanMsgBox.Show("Es sind keine Zugangsdaten eingetragen. Vorgang wird abgebrochen.", EvrovanMsgBoxStyle.ButtonOKOnly, "Leerer Datensatz")
                        Exit Select
                    End If
                    LfdNrVLB = artikelRoot.Rows(0)("SortID")
                    UserVLB = artikelRoot.Rows(0)("Login")
                    PasswortVLB = artikelRoot.Rows(0)("Pwd")
                    ' Both values are replaced by the constants forced in the VLB setters.
                    DatenbankVLB = artikelRoot.Rows(0)("CDDB")
                    PfadZurDatenbankVLB = artikelRoot.Rows(0)("PfadZuCD")
                    LieferantenNrVLB = artikelRoot.Rows(0)("LieferantNr")
                    VKImportProzZuschlagVLB = UtilDouble.NZ(artikelRoot.Rows(0)("VKImportProzZuschlag"), 0)

                    If Not UtilString.IsStringLeer(UserVLB) AndAlso Not UtilString.IsStringLeer(PasswortVLB) Then
                        SelectedValueTitelsucheVlb = 2

                    End If
                End If


        End Select

    End Sub

    ''' <summary>
    ''' Applies one column edit to the current program's row of the named catalogue table, found by
    ''' FindByProgIDSortID(ProgID, key). key is a String: callers pass Integer or Double values, and
    ''' VB converts them on the way in and again to the Find method's parameter type. editRow is
    ''' typed Object, so BeginEdit and Item are late-bound calls. A lookup that returns Nothing
    ''' leaves the table unchanged.
    ''' </summary>
    Public Sub EditRowForDataTable(dataTable As String, dataField As String, value As Object, key As String)
        Dim editRow = New Object
        Select Case dataTable
            Case "KNV"
                ' Each table holds only this program's rows, so the ProgID part of the key matches
                ' what the constructor loaded.
                editRow = dtKNVBiblioTable.FindByProgIDSortID(ProgID, key)

            Case "KOE"
                editRow = dtKOEBiblioTable.FindByProgIDSortID(ProgID, key)

            Case "Bratavan"
                editRow = dtBratavanBiblioTable.FindByProgIDSortID(ProgID, key)

            Case "Umbreit"
                editRow = dtUmbreitBiblioTable.FindByProgIDSortID(ProgID, key)

            Case "VLB"
                editRow = dtVLBBiblioTable.FindByProgIDSortID(ProgID, key)
        End Select
        If Not editRow Is Nothing Then
            ' Setting the value between BeginEdit and EndEdit leaves the row Modified, or Added
            ' for a placeholder, so the next adapter Update writes it.
            editRow.BeginEdit()
            editRow.Item(dataField) = value
            editRow.EndEdit()
        End If
    End Sub

    ''' <summary>
    ''' Teardown order for the view: save the catalogue tables, then commit pending grid edits
    ''' before updating the entry table, then delete blank credential rows. Returns True whenever
    ''' nothing throws.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Object
        SaveZugangsdaten()
        If Not objArtikel_Externe_BiblioAdapter Is Nothing Then
            ' Commits a cell edit still open in the grid, so it passes through the binding to its
            ' item and row before the entry table is written.
            currentDataGrid.CommitEdit()
            objArtikel_Externe_BiblioAdapter.Update(dtArtikelExterneBiblioTable)
        End If
        CleanUp()
        Return True
    End Function

    ''' <summary>
    ''' Runs directly against the database after saving. In each of the five catalogue tables it
    ''' deletes rows whose Login and PWD are both NULL, empty or only spaces. The statements have no
    ''' ProgID condition, so blank rows of every program are removed. This includes a placeholder
    ''' the constructor added and SaveZugangsdaten inserted if its login and password were never
    ''' filled.
    ''' </summary>
    Public Sub CleanUp()
        SQLConnect.RunSql("DELETE FROM Artikel_KNV_Biblio WHERE LTRIM(RTRIM(isnull(Login,''))) = '' and LTRIM(RTRIM(isnull(PWD,''))) = ''", True, True, 30)
        SQLConnect.RunSql("DELETE FROM Artikel_KOE_Biblio WHERE LTRIM(RTRIM(isnull(Login,''))) = '' and LTRIM(RTRIM(isnull(PWD,''))) = ''", True, True, 30)
        SQLConnect.RunSql("DELETE FROM Artikel_Bratavan_Biblio WHERE LTRIM(RTRIM(isnull(Login,''))) = '' and LTRIM(RTRIM(isnull(PWD,''))) = ''", True, True, 30)
        SQLConnect.RunSql("DELETE FROM Artikel_Umbreit_Biblio WHERE LTRIM(RTRIM(isnull(Login,''))) = '' and LTRIM(RTRIM(isnull(PWD,''))) = ''", True, True, 30)
        SQLConnect.RunSql("DELETE FROM Artikel_VLB_Biblio WHERE LTRIM(RTRIM(isnull(Login,''))) = '' and LTRIM(RTRIM(isnull(PWD,''))) = ''", True, True, 30)
    End Sub

    ''' <summary>
    ''' Writes the five direct-search selections to the ProgEinstellung registry section, separate
    ''' from the catalogue tables. This class itself never calls it.
    ''' </summary>
    Public Sub SaveLocalSettings()
        RegistryInt.SaveSetting(RegistrySection.ProgEinstellung, "KNV_DirektSuche", SelectedValueTitelsucheKNV)
        RegistryInt.SaveSetting(RegistrySection.ProgEinstellung, "KOE_DirektSuche", SelectedValueTitelsucheKoe)
        RegistryInt.SaveSetting(RegistrySection.ProgEinstellung, "Umbreit_DirektSuche", SelectedValueTitelsucheUmbreit)
        RegistryInt.SaveSetting(RegistrySection.ProgEinstellung, "VLB_DirektSuche", SelectedValueTitelsucheVlb)
        RegistryInt.SaveSetting(RegistrySection.ProgEinstellung, "Bratavan_DirektSuche", SelectedValueTitelsucheBratavan)
    End Sub

    ''' <summary>
    ''' Pushes each catalogue table to the database with its adapter's Update, which inserts added
    ''' rows, updates modified ones and deletes deleted ones. The constructor creates every adapter,
    ''' so these checks pass after construction. An exception from one Update stops the catalogues
    ''' after it.
    ''' </summary>
    Public Sub SaveZugangsdaten()
        If Not objArtikel_KNV_BiblioAdapter Is Nothing Then
            objArtikel_KNV_BiblioAdapter.Update(dtKNVBiblioTable)
        End If
        If Not objArtikel_KOE_BiblioAdapter Is Nothing Then
            objArtikel_KOE_BiblioAdapter.Update(dtKOEBiblioTable)
        End If
        If Not objArtikel_Bratavan_BiblioAdapter Is Nothing Then
            objArtikel_Bratavan_BiblioAdapter.Update(dtBratavanBiblioTable)
        End If
        If Not objArtikel_Umbreit_BiblioAdapter Is Nothing Then
            objArtikel_Umbreit_BiblioAdapter.Update(dtUmbreitBiblioTable)
        End If
        If Not objArtikel_VLB_BiblioAdapter Is Nothing Then
            objArtikel_VLB_BiblioAdapter.Update(dtVLBBiblioTable)
        End If
    End Sub


    Private _CmdAdd As UiDelegateCommand
    ''' <summary>
    ''' Built lazily on first read and reused afterwards. Each run creates an entry with BiblioTyp 0
    ''' and two numbers from GetNewSortID, adds it to the list, and selects it. The constructor's
    ''' ItemAdded handler mirrors the added entry into the entry table.
    ''' </summary>
    Public ReadOnly Property CmdAdd As ICommand
        Get
            If _CmdAdd Is Nothing Then
                _CmdAdd = New UiDelegateCommand(Sub()
                                                    Dim item As New Artikel_Externe_BiblioUIModel With
                                                        {.ProgID = ProgID, .BiblioTyp = 0, .BiblioSortID = ExterneBiblioList.GetNewSortID(0), .SortID = ExterneBiblioList.GetNewSortID(1)}
                                                    ExterneBiblioList.Add(item)
                                                    ' Selecting the new entry means an immediate
                                                    ' CmdRemove would target it.
                                                    ListSelectedItem = item
                                                End Sub)
            End If
            Return _CmdAdd
        End Get
    End Property

    Private _CmdRemove As UiDelegateCommand
    ''' <summary>
    ''' Expects the grid as its command parameter. With no selection it only shows a notice.
    ''' Otherwise it asks for confirmation and, on Yes, removes the selected item, which the
    ''' ItemDeleted handler turns into a deleted row. The database row goes away only when
    ''' Unload_VorgabewerteSaveValues runs the entry adapter's Update.
    ''' </summary>
    Public ReadOnly Property CmdRemove As ICommand
        Get
            If _CmdRemove Is Nothing Then
                _CmdRemove = New UiDelegateCommand(Sub(currentDataGrid As EvrovanDataGrid)
                                                       If ListSelectedItem Is Nothing Then
                                                           MsgBox("Sie müssen eine Datensatz auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
                                                           Exit Sub
                                                       Else
                                                           Dim result = EvrovanMsgBox.Show("Soll der Datensatz wirklich gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "ProgEinstellungen", "BiblioListLöschen", "Externe Bibliographie Liste löschen Frage")
                                                           ' Only EvrovanYes removes the entry. Any other
                                                           ' answer keeps it.
                                                           If result = EvrovanMsgBoxResult.EvrovanYes Then
                                                               ExterneBiblioList.Remove(ListSelectedItem)
                                                               ' The grid is optional. With Nothing, the removal
                                                               ' still happens and only the refresh is skipped.
                                                               If currentDataGrid IsNot Nothing Then
                                                                   currentDataGrid.CommitAndRefresh()
                                                               End If

                                                           End If
                                                       End If
                                                   End Sub)
            End If
            Return _CmdRemove
        End Get
    End Property

    Private _CmdAddSettings As UiDelegateCommand
    ''' <summary>
    ''' The parameter names the catalogue as a string, and an unmatched string does nothing. Each
    ''' case runs with MitMeldung set to True, so an empty stored record is reported.
    ''' </summary>
    Public ReadOnly Property CmdAddSettings As ICommand
        Get
            If _CmdAddSettings Is Nothing Then
                _CmdAddSettings = New UiDelegateCommand(Sub(parameter As String)
                                                            Select Case parameter
                                                                Case "KNV"
                                                                    AddBiblioSettings(AddBiblioType.KNV, True)

                                                                Case "KOE"
                                                                    AddBiblioSettings(AddBiblioType.KOE, True)

                                                                Case "Bratavan"
                                                                    AddBiblioSettings(AddBiblioType.Bratavan, True)

                                                                Case "Umbreit"
                                                                    AddBiblioSettings(AddBiblioType.Umbreit, True)

                                                                Case "VLB"
                                                                    AddBiblioSettings(AddBiblioType.VLB, True)

                                                            End Select
                                                        End Sub)
            End If
            Return _CmdAddSettings
        End Get
    End Property

    Private _CmdAddAllSettings As UiDelegateCommand
    ''' <summary>
    ''' Ignores its parameter and reloads all five catalogues with messages on.
    ''' </summary>
    Public ReadOnly Property CmdAddAllSettings As ICommand
        Get
            If _CmdAddAllSettings Is Nothing Then
                _CmdAddAllSettings = New UiDelegateCommand(Sub(parameter)
                                                               AddAllBiblioSettings(True)
                                                           End Sub)
            End If
            Return _CmdAddAllSettings
        End Get
    End Property

    Private _CmdCheckZeifracht As UiDelegateCommand
    ''' <summary>
    ''' Tests the KNV values currently held in the properties, even if unsaved, through
    ''' clsZeitfrachtAPI. The Boolean from OpenDatabase picks the message, and CloseDatabase runs
    ''' after either outcome. An exception from OpenDatabase skips both the message and
    ''' CloseDatabase.
    ''' </summary>
    Public ReadOnly Property CmdCheckZeifracht As ICommand
        Get
            If _CmdCheckZeifracht Is Nothing Then

                _CmdCheckZeifracht = New UiDelegateCommand(Sub()

                          ' Zugangsdaten überprüfen KNV
                          Dim Artikelimport As New LiBraSBiblio.clsZeitfrachtAPI
                          Artikelimport.WebLogin = UserKNV
                          Artikelimport.WebPwd = PasswortKNV
                          ' Only the KNV test passes a VKN along with the login and password.
                          Artikelimport.Verkehrsnummer = VKNrKNV

                          If Artikelimport.OpenDatabase() Then
                              EvrovanWpfMsgBox.ShowSimple("Zugangsdaten erfolgreich getestet", "", "OK")
                          Else
                              EvrovanWpfMsgBox.ShowSimple("Zugangsdaten fehlerhaft", "", "OK")
                          End If
                          Artikelimport.CloseDatabase()
                      End Sub)
            End If
            Return _CmdCheckZeifracht
        End Get
    End Property

    Private _CmdCheckKoe As UiDelegateCommand
    Public ReadOnly Property CmdCheckKoe As ICommand
        Get
            If _CmdCheckKoe Is Nothing Then

                ' Tests the KOE login and password. With the REST flag on, the V2 class is used
                ' and both URL fields are copied into GlobalVar before the test. This changes the
                ' shared global values at once, whether or not anything is saved. With the flag
                ' off, the older class is used and no URL is copied.
                _CmdCheckKoe = New UiDelegateCommand(Sub()

                          ' Zugangsdaten überprüfen KOE

                          Dim Artikelimport As LiBraSBiblio.clsBaseLiBraSArtikelImport
                          ' Wenn in der REST Api ("https://adp.bratavan.de/rest/bibliotheksdaten/v03","https://adp.bratavan.de/oamp/rest/") geprüft werden soll ist die Klasse clsLIBRIKOEAPI_V2 zu wahlen
                          If OnlineBib_UseBratavanRestApi Then
                              Artikelimport = New LiBraSBiblio.clsLIBRIKOEAPI_V2
                              'Die neue API nutzt die URL aus dem Viewmodel
                              GlobalVar.OnlineSuche_BratavanBaseURL = _OnlineSuche_BratavanBaseURL
                              GlobalVar.OnlineSuche_BratavanLoginURL = _OnlineSuche_BratavanLoginURL
                          Else
                              Artikelimport = New LiBraSBiblio.clsLIBRIKOEAPI
                          End If

                          Artikelimport.WebLogin = UserKOE
                          Artikelimport.WebPwd = PasswortKOE
                          If Artikelimport.OpenDatabase() Then
                              EvrovanWpfMsgBox.ShowSimple("Zugangsdaten erfolgreich getestet", "", "OK")
                          Else
                              EvrovanWpfMsgBox.ShowSimple("Zugangsdaten fehlerhaft", "", "OK")
                          End If
                          Artikelimport.CloseDatabase()
                      End Sub)
            End If
            Return _CmdCheckKoe
        End Get
    End Property

    Private _CmdCheckBratavan As UiDelegateCommand
    Public ReadOnly Property CmdCheckBratavan As ICommand
        Get
            If _CmdCheckBratavan Is Nothing Then

                ' Same as the KOE test but with the Bratavan credentials. The URLs are not copied
                ' here, so the V2 class works with whatever GlobalVar already holds, for example
                ' values left by an earlier KOE test.
                _CmdCheckBratavan = New UiDelegateCommand(Sub()

                          Dim Artikelimport As LiBraSBiblio.clsBaseLiBraSArtikelImport
                          ' Wenn in der REST Api ("https://adp.bratavan.de/rest/bibliotheksdaten/v03","https://adp.bratavan.de/oamp/rest/") geprüft werden soll ist die Klasse clsLIBRIKOEAPI_V2 zu wahlen
                          If OnlineBib_UseBratavanRestApi Then
                              Artikelimport = New LiBraSBiblio.clsLIBRIKOEAPI_V2
                          Else
                              Artikelimport = New LiBraSBiblio.clsLIBRIKOEAPI
                          End If

                          Artikelimport.WebLogin = UserBratavan
                          Artikelimport.WebPwd = PasswortBratavan
                          If Artikelimport.OpenDatabase() Then
                              EvrovanWpfMsgBox.ShowSimple("Zugangsdaten erfolgreich getestet", "", "OK")
                          Else
                              EvrovanWpfMsgBox.ShowSimple("Zugangsdaten fehlerhaft", "", "OK")
                          End If
                          Artikelimport.CloseDatabase()
                      End Sub)
            End If
            Return _CmdCheckBratavan
        End Get
    End Property


    Private _CmdCheckUmbreit As UiDelegateCommand
    Public ReadOnly Property CmdCheckUmbreit As ICommand
        Get
            If _CmdCheckUmbreit Is Nothing Then

                ' Tests the Umbreit login and password with clsUmbreitAPI. The message depends
                ' only on the Boolean that OpenDatabase returns.
                _CmdCheckUmbreit = New UiDelegateCommand(Sub()

                          ' Zugangsdaten überprüfen Umbreit
                          Dim Artikelimport As New LiBraSBiblio.clsUmbreitAPI()
                          Artikelimport.WebLogin = UserUmbreit
                          Artikelimport.WebPwd = PasswortUmbreit
                          If Artikelimport.OpenDatabase() Then
                              EvrovanWpfMsgBox.ShowSimple("Zugangsdaten erfolgreich getestet", "", "OK")

                          Else
                              EvrovanWpfMsgBox.ShowSimple("Zugangsdaten fehlerhaft", "", "OK")
                          End If
                          Artikelimport.CloseDatabase()
                      End Sub)
            End If
            Return _CmdCheckUmbreit
        End Get
    End Property

    Private _CmdCheckVlb As UiDelegateCommand
    Public ReadOnly Property CmdCheckVlb As ICommand
        Get
            If _CmdCheckVlb Is Nothing Then

                ' The VLB login and password are given both as web and as CD credentials before
                ' OpenDatabase is called.
                _CmdCheckVlb = New UiDelegateCommand(Sub()
                    ' Zugangsdatenüberprüfen VLB
                    Dim ArtikelimportVLB As New LiBraSBiblio.clsVLBAPI()
                    ArtikelimportVLB.WebLogin = UserVLB
                    ArtikelimportVLB.WebPwd = PasswortVLB
                    ArtikelimportVLB.CDLogin = UserVLB
                    ArtikelimportVLB.CDPwd = PasswortVLB
                    If ArtikelimportVLB.OpenDatabase() Then
                        EvrovanWpfMsgBox.ShowSimple("Zugangsdaten erfolgreich getestet", "", "OK")

                    Else
                        EvrovanWpfMsgBox.ShowSimple("Zugangsdaten fehlerhaft", "", "OK")
                    End If
                    ArtikelimportVLB.CloseDatabase()

                End Sub)
            End If
            Return _CmdCheckVlb
        End Get
    End Property

End Class
