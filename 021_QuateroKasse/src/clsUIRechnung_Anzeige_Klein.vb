' View model for a small invoice lookup inside the cash register. A search term fills a table of
' invoices, and selecting a row copies that row's fields into properties and loads the
' transactions belonging to it. The OK command books the chosen invoice into the main cash form as
' a single position. Both data objects are created in Init, which the constructor calls, so the
' search methods depend on the constructor having run. Cancel, Escape and a completed booking all
' end through RechnungSuchenEnde, which hides the result panels on the main form and puts it back
' into entry mode.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.Datentypen

Public Class clsUIRechnung_Anzeige_Klein
    Implements INotifyPropertyChanged

    Public Property RechnungNr As String

    Public Property GesamtBetrag As Double
    Private m_VorgangNr As String
    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raises the interface event for one property; a binding refreshes only when the exact
    ''' property name is passed here.
    ''' </summary>
    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Public Property RechnungVon As Integer

    ''' <summary>
    ''' Setting a non-empty number reloads the transactions table right away. Setting it empty, as
    ''' RechnungsDatenLesen does when nothing is selected, only stores the value.
    ''' </summary>
    Public Property VorgangNr As String
        Get
            Return m_VorgangNr
        End Get
        Set(value As String)
            m_VorgangNr = value
            If Not UtilInt.NumLeer(m_VorgangNr) Then
                Call GefundeneRechnungenAnzeigen_Vorgänge()
            End If

        End Set
    End Property
    Private Property AdrName As String
    Private Property AdrGruppe As Integer
    Private Property AdrNummer As Integer
    Private Property Druckdatum As Date
    Public Property Suchbegriff As String
    Private m_HautpForm As clsUiKasseMain
    Private Property objRechnungDaten As Quatero.Kasse.Daten.clsDaten_Rechnungen
    Private Property objRechnungDaten_Vorgänge As Quatero.Kasse.Daten.clsDaten_Rechnungen

    Private m_dtGefundeneRechnungen As DataTable
    Private m_dtGefundeneRechnungen_Vorgänge As DataTable

    Private m_Rechnung_GefundenVisibility As Visibility = Visibility.Visible
    Private m_AktuelleZeile_Rechnung_SchnellSuche As Object

    Public Sub SucheAbbrechen()
        RechnungSuchenEnde()
    End Sub

    Public ReadOnly Property TextGroesse As Integer
        Get
            ' Font size follows the row height, starting from the main form's size minus two. For
            ' example, a row height of 40 gives (40-30)/5 = 2 and therefore two points more; a
            ' height of 30 adds nothing, and anything below 30 makes the text smaller.
            Return m_HautpForm.TextGroesse_Positionen_MinusZwei + ((UtilInt.NZ(Me.ZeilenHöhe) - 30) / 5)
        End Get
    End Property
    ''' <summary>
    ''' The row height is stored in the global defaults, so every reader of that setting sees the
    ''' change. TextGroesse is notified as well because it is derived from this value.
    ''' </summary>
    Public Property ZeilenHöhe As Integer
        Get
            Return VorgabenVerwalten.globalVorgaben.ZeilenHöhe_FakturaVorgangSuchen
        End Get
        Set(value As Integer)
            VorgabenVerwalten.globalVorgaben.ZeilenHöhe_FakturaVorgangSuchen = value
            PropertyChanged("TextGroesse")
            PropertyChanged("ZeilenHöhe")
        End Set
    End Property
    Private m_btnOK_Text As String = "OK"
    Public Property btnOK_Text As String
        Get
            Return m_btnOK_Text
        End Get
        Set(value As String)
            ' Any value other than "OK" is treated as an invoice number and wrapped. For example,
            ' "4711" becomes "Rechnung: 4711 übernehmen". An empty invoice number is wrapped too.
            If value <> "OK" Then
                m_btnOK_Text = "Rechnung: " & value & " übernehmen"
            Else
                m_btnOK_Text = value
            End If
            PropertyChanged("btnOK_Text")
        End Set
    End Property
    Public ReadOnly Property TextGroesse_Positionen As Double
        Get
            Return m_HautpForm.TextGroesse_Positionen
        End Get
    End Property
    Private m_SelectedItemList As Object
    Public Property SelectedItemList As Object
        Get
            Return m_SelectedItemList
        End Get
        Set(value As Object)
            ' Assigning the grid's selection immediately reads the selected invoice's data.
            m_SelectedItemList = value
            PropertyChanged("SeletedItmeList")
            RechnungsDatenLesen()
        End Set
    End Property
    Private m_SuchbegriffFocusSetzen_RGSuche As Boolean
    Public Property SuchbegriffFocusSetzen_RGSuche As Boolean
        Get
            Return m_SuchbegriffFocusSetzen_RGSuche
        End Get
        Set(value As Boolean)
            m_SuchbegriffFocusSetzen_RGSuche = value
            PropertyChanged("SuchbegriffFocusSetzen_RGSuche")
        End Set
    End Property


    Public Property dtGefundeneRechnungen As DataTable
        Get
            Return m_dtGefundeneRechnungen
        End Get
        Set(value As DataTable)
            m_dtGefundeneRechnungen = value
            PropertyChanged("dtGefundeneRechnungen")
        End Set
    End Property

    Public Property dtGefundeneRechnungen_Vorgänge As DataTable
        Get
            Return m_dtGefundeneRechnungen_Vorgänge
        End Get
        Set(value As DataTable)
            m_dtGefundeneRechnungen_Vorgänge = value
            PropertyChanged("dtGefundeneRechnungen_Vorgänge")
        End Set
    End Property

    Public Property Rechnung_GefundenVisibility As Visibility
        Get
            Return m_Rechnung_GefundenVisibility
        End Get
        Set(value As Visibility)
            m_Rechnung_GefundenVisibility = value
            PropertyChanged("Rechnung_GefundenVisibility")
        End Set
    End Property

    Public ReadOnly Property doBtnAbbrechen As System.Windows.Input.ICommand
        Get
            If cmddoBtnAbbrechen Is Nothing Then
                cmddoBtnAbbrechen = New UiDelegateCommand(AddressOf Me.RechnungSuchenEnde)
            End If
            Return cmddoBtnAbbrechen

        End Get
    End Property

    Private cmddoBtnAbbrechen As Quatero.Basis.WPF.UiDelegateCommand

    Public ReadOnly Property doBtnOK As System.Windows.Input.ICommand
        Get
            If cmddoBtnOK Is Nothing Then
                cmddoBtnOK = New UiDelegateCommand(AddressOf Me.RechnungInKassenVorgangBuchen)
            End If
            Return cmddoBtnOK

        End Get
    End Property

    Private cmddoBtnOK As Quatero.Basis.WPF.UiDelegateCommand

    Private Property RechDatum As Date

    Private Sub RechnungsDatenLesen()

        ' Only the first selected row is used. It is read late-bound by column name, and missing
        ' values fall back to the NZ defaults. The customer group is always 1.
        If Me.SelectedItemList IsNot Nothing AndAlso Me.SelectedItemList.Count > 0 AndAlso Me.dtGefundeneRechnungen IsNot Nothing AndAlso Me.dtGefundeneRechnungen.Rows.Count > 0 Then
            Me.VorgangNr = Me.SelectedItemList(0).Item("Vorgang")
            Me.RechnungNr = UtilString.NZ(Me.SelectedItemList(0).Item("RechnungNummer"), "")
            Me.GesamtBetrag = UtilDouble.NZ(Me.SelectedItemList(0).Item("GesamtBetrag"), 0)
            Me.RechnungVon = UtilInt.NZ(Me.SelectedItemList(0).Item("RechnungVon"), 0)
            Me.AdrNummer = UtilInt.NZ(Me.SelectedItemList(0).Item("KundenNummer"), 0)
            Me.AdrGruppe = 1
            Me.AdrName = UtilString.NZ(Me.SelectedItemList(0).Item("Name"), "")
            Me.RechDatum = UtilDate.NZ(Me.SelectedItemList(0).Item("RechDatum"))

            btnOK_Text = RechnungNr

            ' VorgangNr was assigned before RechnungVon, so the reload triggered by its setter
            ' used the old RechnungVon. This call repeats the load with the new value.
            Call GefundeneRechnungenAnzeigen_Vorgänge()
        Else
            ' With no selection the button goes back to OK and the transaction number is cleared,
            ' which makes the OK command do nothing.
            btnOK_Text = "OK"

            VorgangNr = ""

        End If
    End Sub

    ''' <summary>
    ''' Books only when a transaction number is present. Customer info goes into the receipt only
    ''' when a customer number exists. The invoice then becomes one article: quantity 1, tax code 3,
    ''' the transaction number as article number, and the invoice total as both list and surcharge
    ''' price.
    ''' </summary>
    Public Sub RechnungInKassenVorgangBuchen()

        If Not UtilString.IsStringLeer(VorgangNr) Then

            'INFORMATIONSZEILE ERZEUGEN UND IN OBJPOSITIONEN STELLEN
            If Not UtilInt.NumLeer(AdrNummer) Then
                m_HautpForm.KundenInfosInBeleg(AdrNummer, AdrGruppe, True, True, False)
            End If

            Dim objArtikel As New Daten.ArtikelSatz_Evrovan

            objArtikel.Matchcode = "Vorgang: " & VorgangNr & ", Rechnung: " & RechnungNr & " vom: " & RechDatum.ToShortDateString

            Dim blnRLGefunden As Boolean = False
            Dim strRechnung_Kontonummer As String = ""

            ' The ledger account is looked up in Adressen by customer number and group. If none is
            ' found the customer number is used, so customer 1234 without an account shows "Kto:
            ' 1234".
            strRechnung_Kontonummer = UtilString.NZ(Vorgabewerte.SqlConnector.DLookUp("FibuKontonummer", "Adressen", "Nummer=" & AdrNummer & " AND Gruppe=" & AdrGruppe), "")
            If UtilString.IsStringLeer(strRechnung_Kontonummer) Then
                strRechnung_Kontonummer = AdrNummer
            End If

            objArtikel.Text1 = RechnungNr & " vom: " & RechDatum.ToShortDateString & ", Kto: " & strRechnung_Kontonummer & ", " & UtilString.NZ(AdrName)
            objArtikel.Menge = 1
            objArtikel.MwstKz = 3
            Dim blnWarenBuchung As Boolean = True

            objArtikel.ArtikelNummer = VorgangNr


            objArtikel.ListenVk = UtilDouble.NZ(GesamtBetrag, 0)
            objArtikel.ZuschlagVk = UtilDouble.NZ(GesamtBetrag, 0)


            ' Order matters here: the position is added, the main form's flag is set, positions
            ' are refreshed, the current row goes back to the first, and only then is the search
            ' closed.
            m_HautpForm.objPositionen.NeuerVorgang_Rechnung(objArtikel)
            m_HautpForm.RGWurdeEingefügt = True
            m_HautpForm.PositionenSetzen()
            m_HautpForm.AktuelleZeile = 0

            RechnungSuchenEnde()

        End If
    End Sub

    ''' <summary>
    ''' Re-enables the main form's function buttons, hides both result panels and returns the main
    ''' form to entry mode.
    ''' </summary>
    Private Sub RechnungSuchenEnde()

        m_HautpForm.FunktionsButtonsEnabled = True

        m_HautpForm.Rechnung_GefundenVisibility = Visibility.Hidden
        m_HautpForm.Rechnung_Vorgänge_GefundenVisibility = Visibility.Hidden

        m_HautpForm.KasseAufErfassenModusSetzen()

    End Sub

    Public Sub RechnungSucheKeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)

        If e.Key = Key.Escape Then
            ' Marking the key as handled keeps Escape from also reaching other handlers.
            e.Handled = True
            RechnungSuchenEnde()
        End If
    End Sub


    Public Sub GefundeneRechnungenAnzeigen()

        ' A Nothing search term becomes empty through NZ. Afterwards the focus flag is raised, and
        ' the setter notifies even when the flag is already True.
        dtGefundeneRechnungen = objRechnungDaten.GetRechnungen_DT(UtilString.NZ(Suchbegriff), True)

        SuchbegriffFocusSetzen_RGSuche = True

    End Sub

    ''' <summary>
    ''' The transaction number is set on the second data object before the query. The query runs
    ''' with an empty search text, False and the current RechnungVon.
    ''' </summary>
    Public Sub GefundeneRechnungenAnzeigen_Vorgänge()

        objRechnungDaten_Vorgänge.VorgangNummer = VorgangNr

        dtGefundeneRechnungen_Vorgänge = objRechnungDaten_Vorgänge.GetRechnungen_Vorgänge_DT("", False, RechnungVon)

    End Sub

    Private Sub Init()


        ' Two separate instances are used, so the VorgangNummer set for the transactions query
        ' does not touch the object that serves the invoice search.
        objRechnungDaten = New clsDaten_Rechnungen
        objRechnungDaten_Vorgänge = New clsDaten_Rechnungen

        Rechnung_GefundenVisibility = Visibility.Hidden

    End Sub

    Public Sub New(hauptForm As clsUiKasseMain)
        Me.m_HautpForm = hauptForm
        Init()
    End Sub

End Class
