' Acts as the view model for web order processing. It holds the list of order sources, tracks the
' selected tab and current source, and exposes commands that query sources, edit their options,
' assign and reload customer addresses, and process marked orders. The source list is built on
' first access, and the constructor makes its first entry current. Customer reload fills the
' order's assigned address table and flags the order for processing, and for QuelleID 1 it also
' applies that address to matching orders. PropertyChanged is a public method that raises the
' interface event by property name.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports LiBraS.Artikel.Datenzugriff
Imports BelleTra.Adressen.Allgemein


''' <summary>
''' clsWebBestellungenModel fasst alle Quellen, Optionen und Funktionen, 
''' die die Verarbeitung der Webbestellungen ermöglichen
''' in einer Klasse zusammen
''' </summary>
''' <remarks></remarks>
Partial Public Class clsWebBestellungenModel
    Implements INotifyPropertyChanged


    ''' <summary>
    ''' The order of Add fixes the indices used by KNV_WebBestQuelle (0), Bratavan_WebBestQuelle (1)
    ''' and SelectedTabItem. The list is built on first access.
    ''' </summary>
    Private objWebBestQuellen As ObservableCollection(Of clsWebBestQuelle)
    Public ReadOnly Property WebBestQuellen As ObservableCollection(Of clsWebBestQuelle)
        Get
            If objWebBestQuellen Is Nothing Then
                objWebBestQuellen = New ObservableCollection(Of clsWebBestQuelle)
                objWebBestQuellen.Add(New clsUiKNVWebBestQuelle)
                objWebBestQuellen.Add(New clsUiBratavanWebBestQuelle_ELS)


            End If
            Return objWebBestQuellen
        End Get
    End Property

    Public ReadOnly Property KNV_WebBestQuelle As clsWebBestQuelle
        Get
            Return WebBestQuellen(0)
        End Get
    End Property

    Public ReadOnly Property Bratavan_WebBestQuelle As clsWebBestQuelle
        Get
            Return WebBestQuellen(1)
        End Get
    End Property

    Private intSelectedTabItem As Integer
    ''' <summary>
    ''' The tab index doubles as the index into WebBestQuellen, so it must stay within 0 to Count-1.
    ''' Setting it also switches AktWebBestQuelle; for example, 1 selects the Bratavan source.
    ''' </summary>
    Property SelectedTabItem() As Integer
        Get
            Return intSelectedTabItem
        End Get
        Set(ByVal value As Integer)
            intSelectedTabItem = value
            PropertyChanged("SelectedTabItem")
            AktWebBestQuelle = WebBestQuellen(value)

        End Set
    End Property

    Private objAktWebBestQuelle As clsWebBestQuelle
    Property AktWebBestQuelle As clsWebBestQuelle
        Get
            Return objAktWebBestQuelle
        End Get
        Set(value As clsWebBestQuelle)
            ' Nothing is stored without touching IsSelected. A non-Nothing source gets IsSelected
            ' set to True before the change is announced.
            objAktWebBestQuelle = value
            If objAktWebBestQuelle IsNot Nothing Then
                objAktWebBestQuelle.IsSelected = True
            End If
            PropertyChanged("AktWebBestQuelle")
        End Set
    End Property

    Property AlleWebBestQuellenAbfragen As Boolean

    Private objCmdWebBestQuelleAbfragen As UiDelegateCommand
    Public ReadOnly Property CmdWebBestQuelleAbfragen As UiDelegateCommand
        Get
            If objCmdWebBestQuelleAbfragen Is Nothing Then
                objCmdWebBestQuelleAbfragen = New UiDelegateCommand(AddressOf Exec_WebBestQuelleAbfragen)

            End If
            Return objCmdWebBestQuelleAbfragen
        End Get
    End Property
    Private Sub Exec_WebBestQuelleAbfragen(o As Object)
        ' A Nothing parameter queries every source. Otherwise the parameter must be a
        ' clsWebBestQuelle, and only that source is queried.
        If o Is Nothing Then
            Dim bDaten As Boolean
            For Each objQuelle As clsWebBestQuelle In WebBestQuellen
                ' Or, unlike OrElse, evaluates both sides, so NeueVorgaengeAbrufen runs for each
                ' source even after one has reported new orders.
                bDaten = (bDaten Or objQuelle.NeueVorgaengeAbrufen > 0)
            Next
        Else
            Dim objQuelle As clsWebBestQuelle = o
            objQuelle.NeueVorgaengeAbrufen()

        End If
    End Sub

    Private objCmdWebBestQuelleShowOptionen As UiDelegateCommand
    Public ReadOnly Property CmdWebBestQuelleShowOptionen As UiDelegateCommand
        Get
            If objCmdWebBestQuelleShowOptionen Is Nothing Then
                objCmdWebBestQuelleShowOptionen = New UiDelegateCommand(AddressOf Exec_WebBestQuelleShowOptionen)

            End If
            Return objCmdWebBestQuelleShowOptionen
        End Get
    End Property

    Private Sub Exec_WebBestQuelleShowOptionen(o As Object)
        If o IsNot Nothing Then
            Dim objQuelle As clsWebBestQuelle = o
            ' clsUiKNVWebBestQuelle and clsUiBratavanWebBestQuelle_ELS derive from these types, so
            ' the UI sources match here. Any other type opens no dialog.
            If TypeOf (o) Is clsKNVWebBestQuelle Then
                Dim objFrm As New frmKNVWebBestOptionen
                objFrm.DataContext = o
                objFrm.ShowDialog()
                ' Options are saved after the modal dialog closes, however it was closed.
                DirectCast(o, clsKNVWebBestQuelle).SaveOptions()
            ElseIf TypeOf (o) Is clsBratavanWebBestQuelle Then
                Dim ObjFrm As New frmBratavanWebBestOptionen
                ObjFrm.DataContext = o
                ObjFrm.ShowDialog()
                DirectCast(o, clsBratavanWebBestQuelle).SaveOptions()
            End If

        End If
    End Sub


    Private objCmdKundeSuchen As UiDelegateCommand
    Public ReadOnly Property CmdKundeSuchen As UiDelegateCommand
        Get
            If objCmdKundeSuchen Is Nothing Then
                objCmdKundeSuchen = New UiDelegateCommand(AddressOf Exec_KundeSuchen)
            End If
            Return objCmdKundeSuchen
        End Get
    End Property

    ''' <summary>
    ''' The customer picked in the address search is assigned to the order's customer, then
    ''' reloaded as the reload command does.
    ''' </summary>
    Private Sub Exec_KundeSuchen(o As Object)
        Dim objKunde As clsWebBestAdresse = TryCast(o, clsWebBestAdresse)
        If objKunde Is Nothing Then Return
        Dim Gefunden = BelleTra.Adressen.Allgemein.Adresse.Suchen(AdrGruppe.Kunde)
        ' A Nothing search result leaves the customer unchanged.
        If Gefunden Is Nothing Then Return
        objKunde.EingabeAdrNummerZugeordnet = Gefunden.Nummer
        Exec_KundeReload(objKunde)
    End Sub

    Private objCmdKundeReload As UiDelegateCommand
    Public ReadOnly Property CmdKundeReload As UiDelegateCommand
        Get
            If objCmdKundeReload Is Nothing Then
                objCmdKundeReload = New UiDelegateCommand(AddressOf Exec_KundeReload)
            End If
            Return objCmdKundeReload
        End Get
    End Property
    Private Sub Exec_KundeReload(o As Object)
        Dim objKunde As clsWebBestAdresse = TryCast(o, clsWebBestAdresse)
        If objKunde IsNot Nothing Then
            ' Requires a positive assigned number that exists in the customer group; otherwise
            ' nothing is loaded or flagged.
            If objKunde.AdrNummerZugeordnet > 0 AndAlso
               BelleTra.Adressen.Allgemein.Adresse.Exists(objKunde.AdrNummerZugeordnet, AdrGruppe.Kunde) Then

                With objKunde
                    Using ada As New Artikel.Datenzugriff.tblAdressenTableAdapters.AdressenTableAdapter
                        ' With ClearBeforeFill off, the rows for this number are added to the
                        ' assigned address table without clearing what it already holds.
                        ada.ClearBeforeFill = False
                        'Daten laden
                        ada.FillByGruppeNummer(objKunde.ZugeordneteAdresse.Table, AdrGruppe.Kunde, objKunde.AdrNummerZugeordnet)
                    End Using
                    'Adressdaten im Vorgang ändern und liste neu anzeigen 
                    .SetZugeordneteAdresse(AdrGruppe.Kunde, objKunde.AdrNummerZugeordnet)
                    ' The owning order is flagged Verarbeiten only after its address has been set.
                    .Parent.Verarbeiten = True
                    ' For Bratavan (QuelleID 1), the reloaded address is also applied to every other
                    ' new order whose customer has the same assigned number. The current order is
                    ' skipped by Equals, and each match is marked for processing.
                    If .Parent.QuelleID = 1 Then 'Bratavan
                        'erste BEstellung aus dieser  Quelle ist refernzial einmalig
                        'Suche nach allen Vorgängen, deren Kunde die Zugeordnete Adresse mit der selben Nummer hat
                        'Es werden auch Doppelte Ergebnisse zurückgegeben!
                        Using ada As New Artikel.Datenzugriff.tblAdressenTableAdapters.AdressenTableAdapter
                            ada.ClearBeforeFill = False
                            For Each obg In Bratavan_WebBestQuelle.NeueBestellvorgaenge
                                ' For example, if three new Bratavan orders share customer number
                                ' 120, the two that are not the reloaded order get the rows loaded
                                ' and the address set.
                                If obg.Kunde.AdrNummerZugeordnet = .AdrNummerZugeordnet AndAlso Not obg.Equals(.Parent) Then
                                    ' ClearBeforeFill is off here too, so each matching order's
                                    ' table receives the rows in addition to its existing ones.
                                    ada.FillByGruppeNummer(obg.Kunde.ZugeordneteAdresse.Table, AdrGruppe.Kunde, obg.Kunde.AdrNummerZugeordnet)
                                    obg.Kunde.SetZugeordneteAdresse(AdrGruppe.Kunde, objKunde.AdrNummerZugeordnet)
                                    obg.Verarbeiten = True
                                End If
                            Next
                        End Using
                    End If

                End With
            End If
        End If
    End Sub
    Private objCmdMarkierteVerarbeiten As UiDelegateCommand
    Public ReadOnly Property CmdMarkierteVerarbeiten As UiDelegateCommand
        Get
            If objCmdMarkierteVerarbeiten Is Nothing Then
                objCmdMarkierteVerarbeiten = New UiDelegateCommand(AddressOf Exec_MarkierteVerarbeiten)
            End If
            Return objCmdMarkierteVerarbeiten
        End Get
    End Property

    Private Sub Exec_MarkierteVerarbeiten(o As Object)
        ' Every source is processed, not only the current tab, and each first receives MAKuerzel,
        ' so that property should be set before running the command.
        For Each objQuelle As clsWebBestQuelle In WebBestQuellen
            objQuelle.MAKuerzel = MAKuerzel
            objQuelle.MarkierteVerarbeiten()
        Next
    End Sub


    Private objDTWebBestKopf As tblWebBest_Kopf.WebBest_KopfDataTable
    Private objBestKopfDaten As ObservableCollection(Of clsUiWebBestKopf)
    ReadOnly Property BestKopfDaten As ObservableCollection(Of clsUiWebBestKopf)
        Get
            Return objBestKopfDaten
        End Get
    End Property

    Property MAKuerzel As String


    ''' <summary>
    ''' Reading WebBestQuellen.First builds the source list. The first source becomes current while
    ''' SelectedTabItem keeps its default 0, so tab and source agree. Failures are only shown in a
    ''' message box.
    ''' </summary>
    Public Sub New()
        Try
            AktWebBestQuelle = WebBestQuellen.First

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' The interface event is private under another name, so the public PropertyChanged method can
    ''' raise it by property name.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class
