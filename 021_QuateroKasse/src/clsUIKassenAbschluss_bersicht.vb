' Drives a WPF window that lists cash-register closings for one register and shows the details,
' counted cash and statistics of the selected closing. gridSetzen builds a filter from the
' register number, the date range and up to two optional column conditions, then has Rows load the
' matching closings. When the view assigns SelectedItemList, IDExtrahieren takes the first
' selected row. DatenInFormAktualisieren then resolves the closing's PDF files and sets button
' visibility. GezähltBarGeldPropertiesBesetzen copies the row's cash counts, card amounts and
' dates into the Bargeld, Unbar and AbschlussStatistik helpers. Every setter reports changes
' through one private event, which the helpers can also reach through IAbschlussForm.
Imports Quatero.Basis.Datenbank
Imports Quatero.Kasse.Daten
Imports Quatero.Kasse.Daten.Vorgabewerte
Imports Quatero.Kasse.AbschlussÜbersicht
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF
Imports System.Windows


''' <summary>
''' Bargeld, Unbar and AbschlussStatistik are each constructed with Me. Through the IAbschlussForm
''' members they can see KassenNr, the statistic date range and MitStatistik, and they can raise
''' change notifications on this instance.
''' </summary>
Public Class clsUIKassenAbschlussÜbersicht
    Implements System.ComponentModel.INotifyPropertyChanged, IAbschlussForm

#Region "Members"
    ''' <summary>
    ''' Register number used by the filter, by Rows and by every print call. It stays at 1 until
    ''' KassenNr is assigned.
    ''' </summary>
    Dim intKassenNr As Int32 = 1
    Public Property BeimLaden As Boolean = False
    ''' <summary>
    ''' Fixed at Visible; no state of this class changes the result.
    ''' </summary>
    Public ReadOnly Property Sichtbar_Belletra As Visibility
        Get
            Dim d As Boolean = True
            Return System.Windows.Visibility.Visible
        End Get
    End Property
    ''' <summary>
    ''' Fixed at Hidden; no state of this class changes the result.
    ''' </summary>
    Public ReadOnly Property SichtBar_Evrovan As Visibility
        Get
            Dim d As Boolean = False
            Return System.Windows.Visibility.Hidden
        End Get
    End Property
    ''' <summary>
    ''' Starts as True, but GezähltBarGeldPropertiesBesetzen sets it to False before each statistics
    ''' run.
    ''' </summary>
    Public Property MitStatistik As Boolean = True Implements IAbschlussForm.MitStatistik


#End Region

    Private m_KassenNr_Geändert_Abschluss As Boolean = False
    Public Property KassenNr_Geändert_Abschluss As Boolean
        Get
            Return m_KassenNr_Geändert_Abschluss
        End Get
        Set(value As Boolean)
            m_KassenNr_Geändert_Abschluss = value
            Me.PropertyChanged("KassenNr_Geändert_Abschluss")
        End Set
    End Property

    ''' <summary>
    ''' The setter only stores the value and notifies. The grid keeps the old register's closings
    ''' until gridSetzen runs again.
    ''' </summary>
    Public Property KassenNr As Integer Implements IAbschlussForm.KassenNr
        Get
            Return intKassenNr
        End Get
        Set(value As Integer)
            intKassenNr = value
            Me.PropertyChanged("KassenNr")

        End Set
    End Property

    ''' <summary>
    ''' Together with EingrenzenNach_1 and Operator_1, this forms the first optional condition in
    ''' GetFilterString. AuswahlBis_1 is read only when the operator value is 7.
    ''' </summary>
    Private m_AuswahlVon_1 As String = ""
    Public Property AuswahlVon_1 As String
        Get
            Return m_AuswahlVon_1
        End Get
        Set(Value As String)
            m_AuswahlVon_1 = Value
            Me.PropertyChanged("AuswahlVon_1")
        End Set
    End Property
    Private m_AuswahlBis_1 As String = ""
    Public Property AuswahlBis_1 As String
        Get
            Return m_AuswahlBis_1
        End Get
        Set(Value As String)
            m_AuswahlBis_1 = Value
            Me.PropertyChanged("AuswahlBis_1")
        End Set
    End Property
    Private m_Operator_1 As eVergleichsOperatoren = eVergleichsOperatoren.gleich
    Public Property Operator_1 As eVergleichsOperatoren
        Get
            Return m_Operator_1
        End Get
        Set(Value As eVergleichsOperatoren)
            m_Operator_1 = Value
            Me.PropertyChanged("Operator_1")
        End Set
    End Property
    ''' <summary>
    ''' Second optional condition, built the same way as the first from EingrenzenNach_2, Operator_2
    ''' and these two values.
    ''' </summary>
    Private m_AuswahlVon_2 As String = ""
    Public Property AuswahlVon_2 As String
        Get
            Return m_AuswahlVon_2
        End Get
        Set(Value As String)
            m_AuswahlVon_2 = Value
            Me.PropertyChanged("AuswahlVon_2")
        End Set
    End Property
    Private m_AuswahlBis_2 As String = ""
    Public Property AuswahlBis_2 As String
        Get
            Return m_AuswahlBis_2
        End Get
        Set(Value As String)
            m_AuswahlBis_2 = Value
            Me.PropertyChanged("AuswahlBis_2")
        End Set
    End Property
    Private m_Operator_2 As eVergleichsOperatoren = eVergleichsOperatoren.gleich
    Public Property Operator_2 As eVergleichsOperatoren
        Get
            Return m_Operator_2
        End Get
        Set(Value As eVergleichsOperatoren)
            m_Operator_2 = Value
            Me.PropertyChanged("Operator_2")
        End Set
    End Property
    ''' <summary>
    ''' Placeholder text that the view shows until something assigns tbDetails.
    ''' </summary>
    Private m_tbDetails As String = "Hier werden die Details zum Abschluss angezeigt"
    Public Property tbDetails As String
        Get
            Return m_tbDetails
        End Get
        Set(Value As String)
            m_tbDetails = Value
            Me.PropertyChanged("tbDetails")
        End Set
    End Property

    Private m_tbDetails_Statistik As String = "Statistik zum Abschluss"
    Public Property tbDetails_Statistik As String
        Get
            Return m_tbDetails_Statistik
        End Get
        Set(Value As String)
            m_tbDetails_Statistik = Value
            Me.PropertyChanged("tbDetails_Statistik")
        End Set
    End Property

    ''' <summary>
    ''' Each print method replaces this with a fresh instance. It is separate from Rows, which holds
    ''' the grid data.
    ''' </summary>
    Public Row_AbschlussDaten As clsDaten_AbschlussDaten

    ''' <summary>
    ''' The closing number and both the from and to register come from this instance. The date range
    ''' is taken only from the first selected row.
    ''' </summary>
    Public Sub AbschlussDetailsDrucken()
        Try

            ' AbschlussNr is assigned only in IDExtrahieren, so it keeps its default of 0 until a
            ' row has been selected.
            If UtilInt.NumLeer(Me.AbschlussNr) Then
                EvrovanWpfMsgBox.Show("Kasse", "AbschkussÜbersicht", "Bitte wählen Sie einen Abschluss durch anklicken aus", "Kein Abschluss gewählt", "OK")
                Exit Sub
            End If
            Row_AbschlussDaten = New clsDaten_AbschlussDaten()
            Row_AbschlussDaten.AbschlussNr = Me.AbschlussNr
            Row_AbschlussDaten.KassenNr = Me.KassenNr
            Row_AbschlussDaten.BisKassenNr = Me.KassenNr
            Row_AbschlussDaten.VonDatum = Me.SelectedItemList(0).VonDatum
            Row_AbschlussDaten.BisDatum = Me.SelectedItemList(0).BisDatum
            Dim AbschlussDetailParameter As New clsDaten_AbschlussDetailParameter()
            Dim MyParam = New AbschlussDetailsParameter(AbschlussDetailParameter)
            ' ShowDialog blocks until the parameter window closes, so AbschlussDetailParameter
            ' holds the user's choices before it is passed to the print call.
            MyParam.ShowDialog()

            Row_AbschlussDaten.AbschlussDetailsDrucken(AbschlussDetailParameter)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other print methods there is no Try block, so exceptions reach the command that
    ''' invoked it.
    ''' </summary>
    Public Sub ArtikelAuswertungDrucken()

        If UtilInt.NumLeer(Me.AbschlussNr) Then
            EvrovanWpfMsgBox.Show("Kasse", "AbschkussÜbersicht", "Bitte wählen Sie einen Abschluss durch anklicken aus", "Kein Abschluss gewählt", "OK")
            Exit Sub
        End If

        Dim MyAccess As New EvrovanWpfAccessAufruf
        ' Calls an external function by name. It passes the register, the first selected row's
        ' dates, three zeros, the closing number and 1, in that order.
        MyAccess.RunFunctionWithArgs("AbschlussArtikelSeite3Drucken", Me.KassenNr, Me.SelectedItemList(0).VonDatum, Me.SelectedItemList(0).BisDatum, 0, 0, 0, Me.AbschlussNr, 1)
    End Sub

    ''' <summary>
    ''' Data for the second page is prepared through AbschlussDatenAufbereiten, using -1 as its
    ''' second argument. That runs before Row_AbschlussDaten prints the closing.
    ''' </summary>
    Public Sub AbschlussDrucken()
        Try
            If UtilInt.NumLeer(Me.AbschlussNr) Then
                EvrovanWpfMsgBox.Show("Kasse", "AbschkussÜbersicht", "Bitte wählen Sie einen Abschluss durch anklicken aus", "Kein Abschluss gewählt", "OK")
                Exit Sub
            End If
            Row_AbschlussDaten = New clsDaten_AbschlussDaten()
            Row_AbschlussDaten.AbschlussNr = Me.AbschlussNr
            Row_AbschlussDaten.KassenNr = Me.KassenNr
            Dim ErsteSeite As New AbschlussDatenAufbereiten(Me.KassenNr, -1, Me.SelectedItemList(0).VonDatum, Me.SelectedItemList(0).BisDatum)
            ErsteSeite.KassenAbschlussDatenFuellenZweiteSeite(False)

            Row_AbschlussDaten.AbschlussDrucken(False)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' An empty path does nothing. Otherwise Process.Start opens the file with whatever program is
    ''' associated with it.
    ''' </summary>
    Public Sub AbschlussPDFAnzeigen()
        If Not UtilString.IsStringLeer(Me.Abschluss_PDFDatei) Then
            Process.Start(Me.Abschluss_PDFDatei)
        End If
    End Sub
    ''' <summary>
    ''' Each command is created on first read and cached in its field. Later bindings get the same
    ''' instance, and the command parameter is ignored.
    ''' </summary>
    Public ReadOnly Property dobtnBerechnungStarten As System.Windows.Input.ICommand

        Get
            If cmdBerechnungStarten Is Nothing Then
                cmdBerechnungStarten = New UiDelegateCommand(Sub(a) gridSetzen())
            End If

            Return cmdBerechnungStarten
        End Get
    End Property
    Dim cmdBerechnungStarten As UiDelegateCommand

    Public ReadOnly Property doAbschlussDetailsDrucken As System.Windows.Input.ICommand
        Get
            If cmddoAbschlussDetailsDrucken Is Nothing Then
                cmddoAbschlussDetailsDrucken = New UiDelegateCommand(Sub(a) AbschlussDetailsDrucken())
            End If

            Return cmddoAbschlussDetailsDrucken
        End Get
    End Property
    Dim cmddoAbschlussDetailsDrucken As UiDelegateCommand
    Public ReadOnly Property doAbschlussDrucken As System.Windows.Input.ICommand
        Get
            If cmddoAbschlussDrucken Is Nothing Then
                cmddoAbschlussDrucken = New UiDelegateCommand(Sub(a) AbschlussDrucken())
            End If

            Return cmddoAbschlussDrucken
        End Get
    End Property
    Dim cmddoAbschlussDrucken As UiDelegateCommand
    Public ReadOnly Property doAbschlussAnzeigen As System.Windows.Input.ICommand
        Get
            If cmdAbschlussAnzeigen Is Nothing Then
                cmdAbschlussAnzeigen = New UiDelegateCommand(Sub(a) AbschlussPDFAnzeigen())
            End If

            Return cmdAbschlussAnzeigen
        End Get
    End Property
    Dim cmdAbschlussAnzeigen As UiDelegateCommand

    Public Sub SonderPDFAnzeigen()
        If Not UtilString.IsStringLeer(Me.AbschlussSeite2_PDFDatei) Then
            Process.Start(Me.AbschlussSeite2_PDFDatei)
        End If
    End Sub
    ''' <summary>
    ''' Typed Object rather than ICommand. A WPF binding still accepts it because the value is
    ''' resolved at run time.
    ''' </summary>
    Public ReadOnly Property doArtikelAuswertungDrucken As Object
        Get
            If cmdArtikelAuswertungDrucken Is Nothing Then
                cmdArtikelAuswertungDrucken = New UiDelegateCommand(Sub(a) ArtikelAuswertungDrucken())
            End If

            Return cmdArtikelAuswertungDrucken
        End Get
    End Property
    Dim cmdArtikelAuswertungDrucken As UiDelegateCommand
    Public ReadOnly Property doSonderBelegeAnzeigen As System.Windows.Input.ICommand
        Get
            If cmdSonderAnzeigen Is Nothing Then
                cmdSonderAnzeigen = New UiDelegateCommand(Sub(a) SonderPDFAnzeigen())
            End If

            Return cmdSonderAnzeigen
        End Get
    End Property
    Dim cmdSonderAnzeigen As UiDelegateCommand
    ''' <summary>
    ''' Start sets this to Heute. GetFilterString does not read it; the filter uses AuswahlVonDatum
    ''' and AuswahlBisDatum.
    ''' </summary>
    Private m_Zeitraum As eZeitraum
    Public Property Zeitraum As eZeitraum
        Get
            Return m_Zeitraum
        End Get
        Set(Value As eZeitraum)
            m_Zeitraum = Value
            Me.PropertyChanged("Zeitraum")
        End Set
    End Property
    ''' <summary>
    ''' Kept as the inverse of NurHeute by that property's setter.
    ''' </summary>
    Private m_DatumMitEingabe As Boolean = True
    Public Property DatumMitEingabe As Boolean
        Get
            Return m_DatumMitEingabe
        End Get
        Set(Value As Boolean)
            m_DatumMitEingabe = Value
        End Set
    End Property
    Private m_NurHeute As Boolean = False
    Private m_AktID As Integer = 0
    Public Property AktID As Integer
        Get
            Return m_AktID
        End Get
        Set(Value As Integer)
            m_AktID = Value
            Me.PropertyChanged("AktID")
        End Set
    End Property

    ''' <summary>
    ''' Private, but visible to the helpers through IAbschlussForm.VonDatum. It is filled from the
    ''' selected row and is separate from AuswahlVonDatum, which drives the filter.
    ''' </summary>
    Private Property Statistik_VonDatum As Date Implements IAbschlussForm.VonDatum

    Private Property Statistik_BisDatum As Date Implements IAbschlussForm.BisDatum
    ''' <summary>
    ''' Date.Today has no time part, while the default end uses Date.Now and so includes the current
    ''' time of day.
    ''' </summary>
    Private m_VonDatum As Date = Date.Today
    Public Property AuswahlVonDatum As Date
        Get
            Return m_VonDatum
        End Get
        Set(Value As Date)
            m_VonDatum = Value
            Me.PropertyChanged("AuswahlVonDatum")
        End Set
    End Property
    Private m_BisDatum As Date = Date.Now
    Public Property AuswahlBisDatum As Date
        Get
            Return m_BisDatum
        End Get
        Set(Value As Date)
            m_BisDatum = Value
            Me.PropertyChanged("AuswahlBisDatum")
        End Set
    End Property

    ''' <summary>
    ''' Late-bound object. The code reads Count and indexes element 0, then reads columns such as
    ''' ID, AbschlussNr and the cash fields from that element.
    ''' </summary>
    Private m_SelectedItemList As Object
    Public Property SelectedItemList As Object
        Get
            Return m_SelectedItemList
        End Get
        Set(Value As Object)
            m_SelectedItemList = Value
            Me.PropertyChanged("SeletedItmeList")
            ' Assigning the selection is what loads the detail panes and recomputes the
            ' statistics.
            IDExtrahieren()
        End Set
    End Property


    Private m_DatenAktualisieren As Boolean
    Public Property DatenAktualisieren As Boolean
        Get
            Return m_DatenAktualisieren
        End Get
        Set(ByVal Value As Boolean)
            m_DatenAktualisieren = Value
            Me.PropertyChanged("DatenAktualisieren")
        End Set
    End Property

    Private Property m_lblDatails As String = "Details:"
    ''' <summary>
    ''' Non-empty values get a prefix, so setting "42" stores "Informationen Abschluss: 42". An
    ''' empty value is stored unchanged.
    ''' </summary>
    Public Property lblDatails As String
        Get
            Return m_lblDatails
        End Get
        Set(ByVal value As String)
            If Not UtilString.IsStringLeer(value) Then
                m_lblDatails = "Informationen Abschluss: " & value
            Else
                m_lblDatails = value
            End If

            Me.PropertyChanged("lblDatails")
        End Set
    End Property


    ''' <summary>
    ''' Names the column for the first condition. "Bemerkung" is compared as text; any other name is
    ''' treated as a numeric column.
    ''' </summary>
    Private Property m_EingrenzenNach_1 As String = ""
    Public Property EingrenzenNach_1 As String
        Get
            Return m_EingrenzenNach_1
        End Get
        Set(Value As String)
            m_EingrenzenNach_1 = Value
            Me.PropertyChanged("EingrenzenNach_1")
        End Set
    End Property
    Private Property m_EingrenzenNach_2 As String = ""
    Public Property EingrenzenNach_2 As String
        Get
            Return m_EingrenzenNach_2
        End Get
        Set(Value As String)
            m_EingrenzenNach_2 = Value
            Me.PropertyChanged("EingrenzenNach_2")
        End Set
    End Property

    ''' <summary>
    ''' Fixed at Visible.
    ''' </summary>
    Public ReadOnly Property ArtikelFuerAuswertungSichtbar As Visibility
        Get
            Dim d As Boolean = True
            Return System.Windows.Visibility.Visible
        End Get
    End Property


    Private m_AbschlussSeite2PDFSichtbar As Visibility

    Public Property AbschlussSeite2PDFSichtbar As Visibility
        Get
            Return m_AbschlussSeite2PDFSichtbar
        End Get
        Set(value As Visibility)
            m_AbschlussSeite2PDFSichtbar = value
            Me.PropertyChanged("AbschlussSeite2PDFSichtbar")
        End Set
    End Property

    Private m_AbschlussErzeugenSichtbar As Visibility
    Public Property AbschlussErzeugenSichtbar As Visibility
        Get
            Return m_AbschlussErzeugenSichtbar
        End Get
        Set(value As Visibility)
            m_AbschlussErzeugenSichtbar = value
            Me.PropertyChanged("AbschlussErzeugenSichtbar")
        End Set
    End Property
    Private m_AbschlussPDFSichtbar As Visibility
    Public Property AbschlussPDFSichtbar As Visibility
        Get
            Return m_AbschlussPDFSichtbar
        End Get
        Set(value As Visibility)
            m_AbschlussPDFSichtbar = value
            Me.PropertyChanged("AbschlussPDFSichtbar")
        End Set
    End Property


    ''' <summary>
    ''' Also drives AbschlussErzeugenSichtbar: True shows the create button, False hides it. Hidden
    ''' still keeps the button's layout space.
    ''' </summary>
    Private m_Abschluss_NochNicht_Erzeugt As Boolean = False
    Public Property Abschluss_NochNicht_Erzeugt As Boolean
        Get
            Return m_Abschluss_NochNicht_Erzeugt
        End Get
        Set(value As Boolean)
            m_Abschluss_NochNicht_Erzeugt = value
            Me.PropertyChanged("Abschluss_NochNicht_Erzeugt")
            If value = True Then
                Me.AbschlussErzeugenSichtbar = System.Windows.Visibility.Visible
            Else
                Me.AbschlussErzeugenSichtbar = System.Windows.Visibility.Hidden
            End If
        End Set
    End Property

    ''' <summary>
    ''' Also drives AbschlussPDFSichtbar, using the same True-to-Visible, False-to-Hidden mapping.
    ''' </summary>
    Private m_Abschluss_PDF_Vorhanden As Boolean = False
    Public Property Abschluss_PDF_Vorhanden As Boolean
        Get
            Return m_Abschluss_PDF_Vorhanden
        End Get
        Set(value As Boolean)
            m_Abschluss_PDF_Vorhanden = value
            Me.PropertyChanged("Abschluss_PDF_Vorhanden")
            If value = True Then
                Me.AbschlussPDFSichtbar = System.Windows.Visibility.Visible
            Else
                Me.AbschlussPDFSichtbar = System.Windows.Visibility.Hidden
            End If
        End Set
    End Property


    ''' <summary>
    ''' Also drives AbschlussSeite2PDFSichtbar, using the same mapping as the other PDF flags.
    ''' </summary>
    Private m_AbschlussSeite2_PDF_Vorhanden As Boolean = False
    Public Property AbschlussSeite2_PDF_Vorhanden As Boolean
        Get
            Return m_AbschlussSeite2_PDF_Vorhanden
        End Get
        Set(value As Boolean)
            m_AbschlussSeite2_PDF_Vorhanden = value
            Me.PropertyChanged("AbschlussSeite2_PDF_Vorhanden")
            If value = True Then
                Me.AbschlussSeite2PDFSichtbar = System.Windows.Visibility.Visible
            Else
                Me.AbschlussSeite2PDFSichtbar = System.Windows.Visibility.Hidden
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting True turns off date entry by clearing DatumMitEingabe. It does not change the
    ''' selected dates.
    ''' </summary>
    Public Property NurHeute As Boolean
        Get
            Return m_NurHeute
        End Get
        Set(Value As Boolean)
            m_NurHeute = Value
            Me.DatumMitEingabe = Not Value
        End Set
    End Property
    ''' <summary>
    ''' Set only by IDExtrahieren. The print guards test it to decide whether a closing has been
    ''' chosen.
    ''' </summary>
    Private Property AbschlussNr As Integer
    Private Property Abschluss_PDFDatei As String

    ''' <summary>
    ''' No line in this class assigns this except through its use as an argument to
    ''' GetAbschlussPDFDateiName, after which its file is tested.
    ''' </summary>
    Private Property AbschlussSeite2_PDFDatei As String

    ''' <summary>
    ''' Actual card and voucher amounts of the selected closing live here. The matching target
    ''' amounts and counts are stored on objUnbar instead.
    ''' </summary>
    Private m_Ist_Betrag_Telecash As Double
    Public Property Ist_Betrag_Telecash As Double
        Get
            Return UtilDouble.NZ(m_Ist_Betrag_Telecash, 0)
        End Get
        Set(Value As Double)
            m_Ist_Betrag_Telecash = Value
            Me.PropertyChanged("Ist_Betrag_Telecash")
        End Set
    End Property

    Private m_Ist_Betrag_Maestro As Double
    Public Property Ist_Betrag_Maestro As Double
        Get
            Return UtilDouble.NZ(m_Ist_Betrag_Maestro, 0)
        End Get
        Set(Value As Double)
            m_Ist_Betrag_Maestro = Value
            Me.PropertyChanged("Ist_Betrag_Maestro")
        End Set
    End Property

    Private m_Ist_Betrag_Last As Double
    Public Property Ist_Betrag_Last As Double
        Get
            Return UtilDouble.NZ(m_Ist_Betrag_Last, 0)
        End Get
        Set(Value As Double)
            m_Ist_Betrag_Last = Value
            Me.PropertyChanged("Ist_Betrag_Last")
        End Set
    End Property

    Private m_Ist_Betrag_Kredit As Double
    Public Property Ist_Betrag_Kredit As Double
        Get
            Return UtilDouble.NZ(m_Ist_Betrag_Kredit, 0)
        End Get
        Set(Value As Double)
            m_Ist_Betrag_Kredit = Value
            Me.PropertyChanged("Ist_Betrag_Kredit")
        End Set
    End Property

    Private m_Ist_Betrag_BuecherScheck As Double
    Public Property Ist_Betrag_BuecherScheck As Double
        Get
            Return UtilDouble.NZ(m_Ist_Betrag_BuecherScheck, 0)
        End Get
        Set(Value As Double)
            m_Ist_Betrag_BuecherScheck = Value
            Me.PropertyChanged("Ist_Betrag_BuecherScheck")
        End Set
    End Property

    Private m_PruefProtokoll As String

    Public Property PruefProtokoll As String
        Get
            Return UtilString.NZ(m_PruefProtokoll, "")
        End Get
        Set(Value As String)
            m_PruefProtokoll = Value
            Me.PropertyChanged("PruefProtokoll")
        End Set
    End Property

    ''' <summary>
    ''' Returns without changes when no grid data is loaded. Otherwise the helper objects are
    ''' created once and reused, and each selection overwrites their values.
    ''' </summary>
    Private Sub GezähltBarGeldPropertiesBesetzen()
        If Me.Rows Is Nothing Then
            Exit Sub
        End If
        If Me.objGezaehlt Is Nothing Then
            Me.objGezaehlt = New Bargeld(Me)
        End If
        ' Coin counts and coin-roll counts come first, then banknote counts, each taken from the
        ' first selected row.
        Me.objGezaehlt.Anz_10Cent = Me.SelectedItemList(0).Cent_10Anz
        Me.objGezaehlt.Anz_10Cent_Rolle = Me.SelectedItemList(0).Cent_10Anz_Rolle
        Me.objGezaehlt.Anz_Cent = Me.SelectedItemList(0).Cent_1Anz
        Me.objGezaehlt.Anz_Cent_Rolle = Me.SelectedItemList(0).Cent_1Anz_Rolle
        Me.objGezaehlt.Anz_20Cent = Me.SelectedItemList(0).Cent_20Anz
        Me.objGezaehlt.Anz_20Cent_Rolle = Me.SelectedItemList(0).Cent_20Anz_Rolle
        Me.objGezaehlt.Anz_2Cent = Me.SelectedItemList(0).Cent_2Anz
        Me.objGezaehlt.Anz_2Cent_Rolle = Me.SelectedItemList(0).Cent_2Anz_Rolle
        Me.objGezaehlt.Anz_50Cent = Me.SelectedItemList(0).Cent_50Anz
        Me.objGezaehlt.Anz_50Cent_Rolle = Me.SelectedItemList(0).Cent_50Anz_Rolle
        Me.objGezaehlt.Anz_5Cent = Me.SelectedItemList(0).Cent_5Anz
        Me.objGezaehlt.Anz_5Cent_Rolle = Me.SelectedItemList(0).Cent_5Anz_Rolle

        Me.objGezaehlt.Anz_100Euro = Me.SelectedItemList(0).Euro_100Anz
        Me.objGezaehlt.Anz_10Euro = Me.SelectedItemList(0).Euro_10Anz
        Me.objGezaehlt.Anz_Euro = Me.SelectedItemList(0).Euro_1Anz
        Me.objGezaehlt.Anz_Euro_Rolle = Me.SelectedItemList(0).Euro_1Anz_Rolle
        Me.objGezaehlt.Anz_200Euro = Me.SelectedItemList(0).Euro_200Anz
        Me.objGezaehlt.Anz_20Euro = Me.SelectedItemList(0).Euro_20Anz
        Me.objGezaehlt.Anz_2Euro = Me.SelectedItemList(0).Euro_2Anz
        Me.objGezaehlt.Anz_2Euro_Rolle = Me.SelectedItemList(0).Euro_2Anz_Rolle
        Me.objGezaehlt.Anz_50Euro = Me.SelectedItemList(0).Euro_50Anz
        Me.objGezaehlt.Anz_5Euro = Me.SelectedItemList(0).Euro_5Anz

        ' Runs only after every count has been assigned, so the cash total reflects the whole row.
        Me.objGezaehlt.Gesamt_BargeldBerechnen()
        If Me.objUnbar Is Nothing Then
            Me.objUnbar = New Unbar(Me)
        End If
        ' Actual amounts go to this class's properties, and the target amounts and transaction
        ' counts go to objUnbar.
        Me.Ist_Betrag_Last = Me.SelectedItemList(0).Lastschriften_Ist
        Me.Ist_Betrag_Telecash = Me.SelectedItemList(0).Telecash_Ist
        Me.Ist_Betrag_BuecherScheck = Me.SelectedItemList(0).Bücherschecks_Ist
        Me.Ist_Betrag_Kredit = Me.SelectedItemList(0).Kreditkarten_Ist
        Me.Ist_Betrag_Maestro = Me.SelectedItemList(0).Maestro_Ist

        Me.objUnbar.Soll_Betrag_Kredit = Me.SelectedItemList(0).Kreditkarten_Soll
        Me.objUnbar.Soll_Betrag_Last = Me.SelectedItemList(0).Lastschriften_Soll
        Me.objUnbar.Soll_Betrag_Telecash = Me.SelectedItemList(0).Telecash_Soll
        Me.objUnbar.Soll_Betrag_Maestro = Me.SelectedItemList(0).Maestro_Soll
        Me.objUnbar.Soll_Anz_Maestro = Me.SelectedItemList(0).Maestro_Anz
        Me.objUnbar.Soll_Anz_Kredit = Me.SelectedItemList(0).Kreditkarten_Anz
        Me.objUnbar.Soll_Anz_Last = Me.SelectedItemList(0).Lastschriften_Anz
        Me.objUnbar.Soll_Anz_Telecash = Me.SelectedItemList(0).Telecash_Anz
        Dim Merker As Boolean = True
        Me.objUnbar.Soll_Betrag_BuecherScheck = Me.SelectedItemList(0).Bücherschecks_Soll
        Me.objUnbar.Soll_Anz_BuecherScheck = Me.SelectedItemList(0).Bücherschecks_Anz
        If Me.objStatistik Is Nothing Then
            Me.objStatistik = New AbschlussStatistik(Me)
        End If

        ' MitStatistik, the statistic dates and the check log are all set before Werte_Ermitteln
        ' runs, so the statistics use this row's period.
        Me.MitStatistik = False
        Me.Statistik_VonDatum = UtilDate.NZ(Me.SelectedItemList(0).VonDatum)
        Me.Statistik_BisDatum = UtilDate.NZ(Me.SelectedItemList(0).BisDatum)
        Me.PruefProtokoll = UtilString.NZ(Me.SelectedItemList(0).PruefProtokoll)


        objStatistik.Werte_Ermitteln()

    End Sub
    ''' <summary>
    ''' The register number is pushed into Rows before the PDF file name is looked up.
    ''' </summary>
    Private Sub DatenInFormAktualisieren()

        Me.lblDatails = Me.AbschlussNr.ToString
        Me.Rows.KassenNr = Me.KassenNr

        Me.Abschluss_PDFDatei = Rows.GetAbschlussPDFDateiName(Me.AbschlussNr, Me.AbschlussSeite2_PDFDatei, False)

        ' File.Exists returns False for a missing, empty or null path, which then hides the
        ' matching show button.
        Me.Abschluss_PDF_Vorhanden = System.IO.File.Exists(Me.Abschluss_PDFDatei)
        Me.AbschlussSeite2_PDF_Vorhanden = System.IO.File.Exists(Me.AbschlussSeite2_PDFDatei)
        ' Inverse of the PDF flag: one of the create and show buttons is visible and the other
        ' hidden.
        Me.Abschluss_NochNicht_Erzeugt = Not Me.Abschluss_PDF_Vorhanden

        GezähltBarGeldPropertiesBesetzen()

    End Sub

    ''' <summary>
    ''' Only the first selected item is used; other rows in a multi-selection are ignored. If the
    ''' grid is empty or nothing is selected, only AktID is reset to 0. AbschlussNr, the PDF paths
    ''' and the helper values keep the previous selection.
    ''' </summary>
    Private Sub IDExtrahieren()
        If Me.Rows IsNot Nothing Then
            If Me.Rows.Rows.Count > 0 Then
                If Me.SelectedItemList IsNot Nothing Then
                    If Me.SelectedItemList.Count > 0 Then
                        Me.AktID = UtilInt.NZ(Me.SelectedItemList(0).ID)
                        Me.AbschlussNr = UtilInt.NZ(Me.SelectedItemList(0).AbschlussNr)
                        Me.DatenInFormAktualisieren()
                        Exit Sub
                    End If
                End If
            End If
        End If
        Me.AktID = 0
    End Sub

#Region "Properties"

    ''' <summary>
    ''' Holds the grid rows and the current filter. gridSetzen creates it on first use and keeps the
    ''' same instance afterwards.
    ''' </summary>
    Private m_Rows As clsDaten_AbschlussDaten
    Public Property Rows As clsDaten_AbschlussDaten
        Get
            Return m_Rows
        End Get
        Set(ByVal Value As clsDaten_AbschlussDaten)
            m_Rows = Value
            Me.PropertyChanged("Rows")
        End Set
    End Property


    Private m_objGezählt As Bargeld
    Public Property objGezaehlt As Bargeld
        Get
            Return m_objGezählt
        End Get
        Set(ByVal Value As Bargeld)
            m_objGezählt = Value
            Me.PropertyChanged("objGezaehlt")
        End Set
    End Property


    Private m_objUnbar As Unbar
    Public Property objUnbar As Unbar
        Get
            Return m_objUnbar
        End Get
        Set(ByVal Value As Unbar)
            m_objUnbar = Value
            Me.PropertyChanged("objUnbar")
        End Set
    End Property

    Private m_objStatistik As AbschlussStatistik
    Public Property objStatistik As AbschlussStatistik
        Get
            Return m_objStatistik
        End Get
        Set(ByVal Value As AbschlussStatistik)
            m_objStatistik = Value
            Me.PropertyChanged("objStatistik")
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Implements INotifyPropertyChanged under another name, which frees the name PropertyChanged
    ''' for the helper Sub that every setter calls.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
    ''' <summary>
    ''' Lets the helpers raise notifications for this instance's properties through the interface.
    ''' </summary>
    Private Sub IAbschlussForm_PropertyChanged(ByVal Name As String) Implements IAbschlussForm.PropertyChanged
        Me.PropertyChanged(Name)
    End Sub
    ''' <summary>
    ''' The result is more than a WHERE clause, because it ends with ORDER BY. Example: register 2,
    ''' EingrenzenNach_1 "Summe", operator 7, from "10,5" and to "20". That yields "Kasse=2 AND
    ''' VonDatum &gt;='…' AND VonDatum&lt;='…' AND (Summe &gt;= 10.5 AND Summe &lt;= 20) ORDER BY
    ''' VonDatum DESC".
    ''' </summary>
    Private Function GetFilterString() As String
        Dim RueckGabe As String = "1=1"

        RueckGabe = "Kasse=" & Me.KassenNr
        Dim VonDatumString = UtilDate.DateToSQLFormat(Me.AuswahlVonDatum)
        Dim BisDatumString = UtilDate.DateToSQLFormat(Me.AuswahlBisDatum)

        ' Both ends of the range test the VonDatum column, so a closing matches by its start date
        ' only.
        RueckGabe &= " AND VonDatum >='" & VonDatumString & "' AND VonDatum<='" & BisDatumString & "'"

        Dim Sub1 = ""
        Dim Sub2 = ""

        If Not UtilString.IsStringLeer(Me.EingrenzenNach_1) Then
            Select Case Me.Operator_1
                ' Any operator value except 0 and 7 gives a single comparison, using the operator
                ' text from GetMathOperatorFromOperatoreneNum. Value 7 builds an inclusive range.
                ' Value 0 matches neither branch, so it adds no condition.
                Case Is < 0, 1 To 6, Is > 7

                    Select Case Me.EingrenzenNach_1
                        ' The column name is written as is, and the value is quoted with its
                        ' single quotes doubled by SqlText.
                        Case "Bemerkung"
                            Sub1 = "(" & Me.EingrenzenNach_1 & DiverseFunktionen.GetMathOperatorFromOperatoreneNum(Me.Operator_1) & " '" & SqlText(Me.AuswahlVon_1) & "')"
                        Case Else
                            If InStr(Me.AuswahlVon_1, ",") > 0 Then
                                Me.AuswahlVon_1.Replace(",", ".")
                            End If
                            ' The column name is reduced to letters, digits and underscores, and
                            ' the value is parsed by SqlZahl. An unparseable value such as "abc"
                            ' becomes the literal NULL.
                            Sub1 = "(" & SqlSpalte(Me.EingrenzenNach_1) & DiverseFunktionen.GetMathOperatorFromOperatoreneNum(Me.Operator_1) & " " & SqlZahl(Me.AuswahlVon_1) & ")"
                    End Select
                Case 7

                    Select Case Me.EingrenzenNach_1
                        Case "Bemerkung"
                            ' For text, both bounds are inclusive and compare as strings.
                            Sub1 = "(" & Me.EingrenzenNach_1 & " >= '" & SqlText(Me.AuswahlVon_1) & "' AND " & Me.EingrenzenNach_1 & " <= '" & SqlText(Me.AuswahlBis_1) & "')"
                        Case Else
                            If InStr(Me.AuswahlVon_1, ",") > 0 Then
                                Me.AuswahlVon_1.Replace(",", ".")
                            End If
                            If InStr(Me.AuswahlBis_1, ",") > 0 Then
                                Me.AuswahlBis_1.Replace(",", ".")
                            End If
                            Sub1 = "(" & SqlSpalte(Me.EingrenzenNach_1) & " >= " & SqlZahl(Me.AuswahlVon_1) & " AND " & SqlSpalte(Me.EingrenzenNach_1) & " <= " & SqlZahl(Me.AuswahlBis_1) & ")"
                    End Select

            End Select
        End If
        ' Built by the same rules as the first condition, independently of it.
        If Not UtilString.IsStringLeer(Me.EingrenzenNach_2) Then
            Select Case Me.Operator_2
                Case Is < 0, 1 To 6, Is > 7

                    Select Case Me.EingrenzenNach_2
                        Case "Bemerkung"
                            Sub2 = "(" & Me.EingrenzenNach_2 & DiverseFunktionen.GetMathOperatorFromOperatoreneNum(Me.Operator_2) & " '" & SqlText(Me.AuswahlVon_2) & "')"
                        Case Else
                            If InStr(Me.AuswahlVon_2, ",") > 0 Then
                                Me.AuswahlVon_2.Replace(",", ".")
                            End If
                            Sub2 = "(" & SqlSpalte(Me.EingrenzenNach_2) & DiverseFunktionen.GetMathOperatorFromOperatoreneNum(Me.Operator_2) & " " & SqlZahl(Me.AuswahlVon_2) & ")"
                    End Select
                Case 7

                    Select Case Me.EingrenzenNach_2
                        Case "Bemerkung"
                            Sub2 = "(" & Me.EingrenzenNach_2 & " >= '" & SqlText(Me.AuswahlVon_2) & "' AND " & Me.EingrenzenNach_2 & " <= '" & SqlText(Me.AuswahlBis_2) & "')"
                        Case Else
                            If InStr(Me.AuswahlVon_2, ",") > 0 Then
                                Me.AuswahlVon_2.Replace(",", ".")
                            End If
                            If InStr(Me.AuswahlBis_2, ",") > 0 Then
                                Me.AuswahlBis_2.Replace(",", ".")
                            End If
                            Sub2 = "(" & SqlSpalte(Me.EingrenzenNach_2) & " >= " & SqlZahl(Me.AuswahlVon_2) & " AND " & SqlSpalte(Me.EingrenzenNach_2) & " <= " & SqlZahl(Me.AuswahlBis_2) & ")"
                    End Select

            End Select
        End If

        ' Each condition is appended with AND only when it produced text.
        If Not UtilString.IsStringLeer(Sub1) Then
            RueckGabe &= " AND " & Sub1
        End If
        If Not UtilString.IsStringLeer(Sub2) Then
            RueckGabe &= " AND " & Sub2
        End If

        RueckGabe &= " ORDER BY VonDatum DESC"
        Return RueckGabe
    End Function

    ''' <summary>
    ''' Doubling quotes keeps the value inside its literal: "Kasse's" becomes "Kasse''s".
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function

    ''' <summary>
    ''' The comma is replaced before parsing, so "1,5" gives "1.5". Thousands separators are not
    ''' allowed, so "1.234,5" turns into "1.234.5", fails to parse and gives "NULL". An empty string
    ''' also gives "NULL".
    ''' </summary>
    Private Shared Function SqlZahl(ByVal Wert As String) As String
        Dim Zahl As Double
        If Double.TryParse(Replace(Wert, ",", "."), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, Zahl) Then
            Return Zahl.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    ''' <summary>
    ''' Keeps only letters (including umlauts), digits and underscores, so "Betrag Netto" becomes
    ''' "BetragNetto". A name made only of symbols becomes an empty string.
    ''' </summary>
    Private Shared Function SqlSpalte(ByVal Name As String) As String
        Return New String(Name.Where(Function(c) Char.IsLetterOrDigit(c) OrElse c = "_"c).ToArray())
    End Function

    ''' <summary>
    ''' Bound to dobtnBerechnungStarten. The register and filter must be assigned before
    ''' GetAbschlüsseByFilter runs, because that call reads them from Rows.
    ''' </summary>
    Public Sub gridSetzen()

        If Me.Rows Is Nothing Then
            Me.Rows = New clsDaten_AbschlussDaten()
        End If
        Me.Rows.KassenNr = Me.KassenNr
        Me.Rows.Filter = Me.GetFilterString
        Me.Rows.GetAbschlüsseByFilter()

    End Sub
    ''' <summary>
    ''' Show is non-modal, so the grid is loaded after the window appears. The first load uses the
    ''' default dates, and register 1 unless KassenNr was set before Start.
    ''' </summary>
    Public Sub Start()
        Dim FormAbschlussÜbersicht As New AbschlussÜbersicht
        FormAbschlussÜbersicht.DataContext = Me
        FormAbschlussÜbersicht.Show()


        Me.Zeitraum = eZeitraum.Heute
        Me.gridSetzen()
    End Sub

    Private Sub Init()

    End Sub

    ''' <summary>
    ''' Init contains no statements, so construction only applies the field defaults.
    ''' </summary>
    Public Sub New()
        Me.Init()
    End Sub

End Class
