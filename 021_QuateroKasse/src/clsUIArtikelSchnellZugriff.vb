' View model for the till's quick-access article list, bound by a WPF view through its properties,
' commands and the INotifyPropertyChanged event. It keeps the main till object given to the
' constructor, reads the till number and base text size from it, and calls it to look up an
' article, reset focus and return the till to entry mode. A selection in the list flows through
' SelectedItemList into HKZ, BestellNr, ArtikelIdent and the OK button text, and removal and
' taking an article over then use those cached values. The list data in Rows is loaded by
' SchnellZugriffArtikelAnzeigen, which rebuilds it only when it is missing, forced, or belongs to
' another till under the per-till setting.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten

#Region "Liste von Artikel die zum schnellen zugriff dient"
Public Class clsUIArtikelSchnellZugriff


    Implements INotifyPropertyChanged

#Region "Formular-Instanzierung"
    ''' <summary>
    ''' Late-bound Object: the code reads Count and indexes (0) on it, so it must hold a list whose
    ''' items expose KassenNr, HKZ, BestellNr, ArtikelIdent and ISBN.
    ''' </summary>
    Private m_SelectedItemList As Object

    Public Property SelectedItemList As Object
        Get
            Return m_SelectedItemList
        End Get
        Set(value As Object)
            m_SelectedItemList = value
            PropertyChanged("SelectedItemList")
            ' Each new selection copies the first selected row's key fields at once, so the
            ' commands act on the latest selection rather than reading the list again.
            ArtikelInfoLesen()
        End Set
    End Property

#End Region

#Region "Parentform Instanz"
    Public ReadOnly Property KassenNr As Integer
        Get
            ' Depends on the main object passed to the constructor; it is read when the list
            ' decides whether to reload for this till.
            Return m_HautpForm.KassenNr
        End Get
    End Property
    Private m_HautpForm As clsUiKasseMain
#End Region

#Region "Readonly()"
    ''' <summary>
    ''' Starts as True, so the list stays read-only until BearbeitenAktivieren toggles it.
    ''' </summary>
    Private m_IsReadOnly As Boolean = True
    Public Property IsReadOnly As Boolean
        Get
            Return m_IsReadOnly
        End Get
        Set(value As Boolean)
            m_IsReadOnly = value
            PropertyChanged("IsReadOnly")
        End Set
    End Property
#End Region

#Region "Ausgeblendete Spalten"
    Public ReadOnly Property SpaltenAusblenden As String()
        Get
            ' Column names the view hides; a new array is built on every read.
            Dim Tabellen As String() = {"BestellNummer", "HKZ"}
            Return Tabellen
        End Get
    End Property
#End Region 'NOTE: Diese Texteigenschsahft wird von der Oberfläche aufgerufen um die Textgröße von mehreren Oberflächenelementen dynambisch festzulegen

#Region "TextGröße() Eigenschaft"
    Public ReadOnly Property TextGroesse As Integer
        Get
            ' Base size plus one point per 5 pixels of row height above 30; for example, height 40
            ' gives (40 - 30) / 5 = 2 and height 20 gives -2, and CInt rounds the Double result,
            ' so height 37 adds 1.
            Return CInt(m_HautpForm.TextGroesse_Positionen_MinusZwei + ((UtilInt.NZ(ZeilenHöhe) - 30) / 5))
        End Get
    End Property
#End Region

#Region "ZeilenHöhe() Eigenschaft"
    Public Property ZeilenHöhe As Integer
        Get
            ' The row height lives in the global settings, so it is shared rather than kept per
            ' instance.
            Return VorgabenVerwalten.globalVorgaben.ZeilenHöhe_SchnellAuswahl
        End Get
        Set(value As Integer)
            VorgabenVerwalten.globalVorgaben.ZeilenHöhe_SchnellAuswahl = value
            ' TextGroesse is derived from the row height, so its notification must go out too or
            ' bound text sizes would not refresh.
            PropertyChanged("TextGroesse")
            PropertyChanged("ZeilenHöhe")
            PropertyChanged("objSchnellZugriff")
        End Set
    End Property
#End Region

#Region "Suchbegriff Eigenschaft"
    Public Property SuchbegriffArtikel As String
#End Region

#Region "ArtikelSchnellZugriffDaten() Eigenschaft"
    ''' <summary>
    ''' Created in Init unless the test-mode setting disables the bar; the displayed data is held in
    ''' Rows.
    ''' </summary>
    Private Property objArtikelSchnellZugriffDaten As clsDaten_Artikel_SchnellZugriff_Anzeige
#End Region

#Region "Suche abbrechen Methode"
    ''' <summary>
    ''' Public way for other code to close the quick access, the same path the cancel button and
    ''' Escape use.
    ''' </summary>
    Public Sub SucheAbbrechen()
        ArtikelSchnellZugriffEnde()
    End Sub
#End Region

#Region "SuchbegriffFocusSetzen_SchnellZugriffSuche Eigenschaft"

    Private m_SuchbegriffFocusSetzen_GSSuche As Boolean

    Private m_SuchbegriffFocusSetzen_SchnellZugriffSuche As Boolean
    ''' <summary>
    ''' The dtArtikelSchnellZugriff setter sets this to False and then True so that a change is
    ''' raised on every call.
    ''' </summary>
    Public Property SuchbegriffFocusSetzen_SchnellZugriffSuche As Boolean

        Get
            Return m_SuchbegriffFocusSetzen_SchnellZugriffSuche
        End Get
        Set(value As Boolean)
            m_SuchbegriffFocusSetzen_SchnellZugriffSuche = value
            PropertyChanged("SuchbegriffFocusSetzen_SchnellZugriffSuche")
            PropertyChanged("objSchnellZugriff")
        End Set
    End Property
#End Region

#Region "btnOK Text()"
    Private m_btnOK_Text As String = "OK"
    Public Property btnOK_Text As String
        Get
            Return m_btnOK_Text
        End Get
        Set(value As String)
            ' Any text other than "OK" is wrapped, so an ISBN X becomes "Artikel: X übernehmen";
            ' passing "OK" restores the plain caption.
            If value <> "OK" Then
                m_btnOK_Text = "Artikel: " & value & " übernehmen"
            Else
                m_btnOK_Text = value
            End If

            PropertyChanged("btnOK_Text")
            PropertyChanged("objSchnellZugriff")
        End Set
    End Property
#End Region

#Region "doBtnAbbrechen Command"
    Private cmddoBtnAbbrechen As UiDelegateCommand
    Public ReadOnly Property doBtnAbbrechen As ICommand
        Get
            ' Commands are created on first read and cached, so every binding gets the same
            ' instance.
            If cmddoBtnAbbrechen Is Nothing Then
                cmddoBtnAbbrechen = New UiDelegateCommand(AddressOf ArtikelSchnellZugriffEnde)
            End If
            Return cmddoBtnAbbrechen
        End Get
    End Property
#End Region

#Region "doBtnOK Command"
    Private cmddoBtnOK As UiDelegateCommand
    Public ReadOnly Property doBtnOK As ICommand
        Get
            If cmddoBtnOK Is Nothing Then
                cmddoBtnOK = New UiDelegateCommand(AddressOf ArtikelInVorgangÜbernehemen)
            End If
            Return cmddoBtnOK
        End Get
    End Property
#End Region

#Region "Reset Command"
    Private cmddoBtnSortierungReset As UiDelegateCommand
    Public ReadOnly Property doBtnSortierungReset As ICommand
        Get
            If cmddoBtnSortierungReset Is Nothing Then
                cmddoBtnSortierungReset = New UiDelegateCommand(AddressOf SortierungReset)
            End If
            Return cmddoBtnSortierungReset
        End Get
    End Property
#End Region

#Region "Artikel Schnell Zugriff Entfernen Command "
    Private cmdBtnEntfernen As UiDelegateCommand
    Public ReadOnly Property doBtnEntfernen As ICommand
        Get
            If cmdBtnEntfernen Is Nothing Then
                cmdBtnEntfernen = New UiDelegateCommand(AddressOf ArtikelAusListeEntfernen)
            End If
            Return cmdBtnEntfernen
        End Get
    End Property
#End Region

#Region "Artikel Schnell Zugriff Dazu Command "
    Private cmdBtnDazu As UiDelegateCommand
    Public ReadOnly Property doBtnDazu As ICommand
        Get
            If cmdBtnDazu Is Nothing Then
                cmdBtnDazu = New UiDelegateCommand(AddressOf ArtikelzuListeDazu)
            End If
            Return cmdBtnDazu
        End Get
    End Property
#End Region

#Region "Bearbeitung aktivieren Command"
    Private cmddoBearbeitenAktivieren As UiDelegateCommand
    Public ReadOnly Property doBearbeitenAktivieren As ICommand
        Get
            If cmddoBearbeitenAktivieren Is Nothing Then
                cmddoBearbeitenAktivieren = New UiDelegateCommand(AddressOf BearbeitenAktivieren)
            End If
            Return cmddoBearbeitenAktivieren
        End Get
    End Property
#End Region

#Region "Row() Eigenschaft"
    ''' <summary>
    ''' Replaced wholesale by SchnellZugriffArtikelAnzeigen; its inner Rows collection is what the
    ''' guards count, and it also carries the key fields for adding and removing.
    ''' </summary>
    Private m_Rows As clsDaten_Artikel_SchnellZugriff_Anzeige
    Public Property Rows As clsDaten_Artikel_SchnellZugriff_Anzeige
        Get
            Return m_Rows
        End Get
        Set(value As clsDaten_Artikel_SchnellZugriff_Anzeige)
            m_Rows = value
            PropertyChanged("Rows")
        End Set
    End Property
#End Region

#Region "AktuelleZeileProperty"
    Private m_AktuelleZeile_Artikel_SchnellZugriff As Integer
    Public Property AktuelleZeile_Artikel_SchnellZugriff As Integer
        Get
            Return m_AktuelleZeile_Artikel_SchnellZugriff
        End Get
        Set(value As Integer)
            m_AktuelleZeile_Artikel_SchnellZugriff = value
            PropertyChanged("AktuelleZeile_Artikel_SchnellZugriff")
        End Set
    End Property
#End Region

#Region "ArtikelSchnellZugriff_Visible"

    Private m_dtArtikelSchnellZugriff As DataTable
    Public Property dtArtikelSchnellZugriff As DataTable
        Get
            Return m_dtArtikelSchnellZugriff
        End Get
        Set(value As DataTable)
            m_dtArtikelSchnellZugriff = value
            PropertyChanged("dtArtikelSchnellZugriff")
            PropertyChanged("objSchnellZugriff")

            SuchbegriffFocusSetzen_SchnellZugriffSuche = False ' Damit das SchnellZugriffSuchfeld auch das Fokus kriegt auch beim zweiten Aufruf der Artikelsuche ohne Kasse zu verlassen 
            SuchbegriffFocusSetzen_SchnellZugriffSuche = True
        End Set
    End Property

    ''' <summary>
    ''' Starts as Visible, but Init sets it to Hidden during construction.
    ''' </summary>
    Private m_ArtikelSchnellZugriff_Visibility As Visibility = Visibility.Visible
    Public Property ArtikelSchnellZugriff_Visibility As Visibility
        Get
            Return m_ArtikelSchnellZugriff_Visibility
        End Get
        Set(value As Visibility)
            m_ArtikelSchnellZugriff_Visibility = value
            PropertyChanged("ArtikelSchnellZugriff_Visibility")
            PropertyChanged("objSchnellZugriff")

        End Set
    End Property
#End Region

#Region "Artikel Schnell Zugriff Properties"
    ''' <summary>
    ''' Filled from the selection by ArtikelInfoLesen and used for removal and for taking the
    ''' article over.
    ''' </summary>
    Public Property HKZ As String
    Public Property BestellNr As String
    Public Property ArtikelIdent As Integer
#End Region

    ''' <summary>
    ''' Flips IsReadOnly each time the command runs.
    ''' </summary>
    Public Sub BearbeitenAktivieren()
        If (IsReadOnly = True) Then
            IsReadOnly = False
        Else
            IsReadOnly = True
        End If
    End Sub

    Public Sub ArtikelzuListeDazu()

        ' Rows must already exist here; a chosen article is added with empty BestellNr and HKZ,
        ' and nothing is added when NumLeer reports no ID.
        Dim objSuche As New clsArtikelHandling_DORDEREL
        objSuche.SuchFensterÖffnen()
        If Not UtilInt.NumLeer(objSuche.ArtikelID) Then
            Rows.ArtikelIdent = objSuche.ArtikelID
            Rows.BestellNr = ""
            Rows.HKZ = ""
            Rows.HinzufügenzuListe()
        End If
        PropertyChanged("objSchnellZugriff")
        SchnellZugriffArtikelAnzeigen()
    End Sub

    Public Sub SortierungReset()
        ' Forcing a rebuild reloads the list from its source and replaces the current Rows object.
        SchnellZugriffArtikelAnzeigen(True)
    End Sub

    Public Sub ArtikelAusListeEntfernen()
        If Not Rows Is Nothing Then
            If Rows.Rows.Count > 0 Then
                If Not SelectedItemList Is Nothing Then
                    If SelectedItemList.count > 0 Then
                        ' The till number comes from the selected row, while the article keys come
                        ' from the values ArtikelInfoLesen cached when the selection changed.
                        Rows.KassenNr = SelectedItemList(0).KassenNr
                        Rows.ArtikelIdent = ArtikelIdent
                        Rows.BestellNr = BestellNr
                        Rows.HKZ = HKZ

                        Rows.AusListeLöschen()
                        PropertyChanged("objSchnellZugriff")
                    End If
                End If
            End If
        End If
        ' The refresh runs whether or not anything was removed.
        SchnellZugriffArtikelAnzeigen()
    End Sub

    ''' <summary>
    ''' Reads only the first selected item; with no Rows, empty rows or no selection, the previously
    ''' cached values are left unchanged.
    ''' </summary>
    Private Sub ArtikelInfoLesen()
        If Not Rows Is Nothing Then
            If Rows.Rows.Count > 0 Then
                If Not SelectedItemList Is Nothing Then
                    If SelectedItemList.Count > 0 Then
                        HKZ = SelectedItemList(0).HKZ
                        BestellNr = SelectedItemList(0).BestellNr
                        ArtikelIdent = SelectedItemList(0).ArtikelIdent
                        ' Routed through the btnOK_Text setter, so the button shows the ISBN
                        ' inside the take-over caption.
                        btnOK_Text = SelectedItemList(0).ISBN
                    End If
                End If
            End If
        End If
    End Sub

    Public Sub ArtikelInVorgangÜbernehemen()
        ' The quantity marker is evaluated first, then the article is looked up by the cached
        ' ArtikelIdent (0 if no selection was ever read), then focus is reset before the list
        ' closes.
        m_HautpForm.MengenKennzeichenAuswerten()

        m_HautpForm.ArtikelDatenSuchen(ArtikelIdent)

        m_HautpForm.DoSuchbegriffFocusSetzen(False)
        ArtikelSchnellZugriffEnde()
    End Sub

    Private Sub ArtikelSchnellZugriffEnde()
        ' Every close path (cancel, Escape, take-over, SucheAbbrechen) ends here.
        m_HautpForm.KasseAufErfassenModusSetzen()
    End Sub

    Public Sub SchnellZugriffKeyDown(ByVal sender As Object, ByVal e As Input.KeyEventArgs)
        ' Marked handled so Escape does not propagate further once it has closed the list.
        If e.Key = Key.Escape Then
            e.Handled = True
            ArtikelSchnellZugriffEnde()
        End If
    End Sub

    Public Sub SchnellZugriffArtikelAnzeigen(Optional ByVal NeuAufbauErzwingen As Boolean = False)
        If VorgabenVerwalten.globalVorgaben.ArtikelSchnellAnzeigen Then
            ' Rebuild cases: Rows missing, a forced rebuild, or the per-till setting on with Rows
            ' loaded for another till; for example, a list loaded for till 2 is reloaded when the
            ' current till is 3.
            If (Rows Is Nothing) OrElse NeuAufbauErzwingen = True OrElse (Not Rows Is Nothing And Not Rows.KassenNr = KassenNr And VorgabenVerwalten.globalVorgaben.ArtikelSchnellListeNurAktuelleKasse) Then
                m_HautpForm.KassenTitelSetzen("Neu-006-2", False)
                Rows = New clsDaten_Artikel_SchnellZugriff_Anzeige
                If VorgabenVerwalten.globalVorgaben.ArtikelSchnellListeNurAktuelleKasse Then
                    Rows.KassenNr = KassenNr
                Else
                    ' When the list is not limited to the current till, -1 is passed instead of a
                    ' till number.
                    Rows.KassenNr = -1
                End If
                Rows.Get_Artikel()

            End If
            Me.ArtikelSchnellZugriff_Visibility = Visibility.Visible
        Else
            ' Hidden keeps the element's layout space in WPF, unlike Collapsed.
            Me.ArtikelSchnellZugriff_Visibility = Visibility.Hidden
        End If
    End Sub

    Private Sub Init()

        ' The test-mode setting skips creating the data object.
        If Not VorgabenVerwalten.globalVorgaben.TestModus_OhneSchnelleZugriffLeiste Then
            objArtikelSchnellZugriffDaten = New clsDaten_Artikel_SchnellZugriff_Anzeige
        End If

        ' Stays hidden until SchnellZugriffArtikelAnzeigen finds the quick display enabled.
        Me.ArtikelSchnellZugriff_Visibility = Visibility.Hidden
    End Sub

    Public Sub New(hauptForm As clsUiKasseMain) 'NOTE: Dieser konstruktor wird mit einem hauptform Objekt instanziert

        ' Stored before Init, which shares the instance with everything that calls into the main
        ' object.
        m_HautpForm = hauptForm

        Init()
    End Sub

    ''' <summary>
    ''' Private event that implements the interface; it is raised only through PropertyChanged
    ''' below.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The name passed must match the bound property name exactly, or the view does not refresh.
    ''' </summary>
    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class
#End Region
