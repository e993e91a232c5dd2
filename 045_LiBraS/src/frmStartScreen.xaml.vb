' Runs as a start screen that sets up program, registry and database settings, then reads the
' command-line switches to decide what the launch does. A switch can open the import window or the
' order book, run an import configuration, run a PBS import, or import a file directly. Otherwise
' the web-order editor opens. The start screen then closes. Option Compare Text makes every string
' comparison case-insensitive, so "/sweimport" matches "/SWEImport". The file also holds small
' binding classes that raise PropertyChanged through a public method. It also holds a stock-age
' model that loads its article positions lazily on first access.
Option Compare Text

Imports System.ComponentModel
Imports System.Globalization
Imports System.Timers
Imports System.Windows
Imports System.Windows.Markup
Imports LiBraS.Artikel.Datenzugriff
Imports Quatero.Basis
Imports Quatero.Basis.CommBase
Imports Quatero.Basis.Registry
Imports Belletra.Basis.Variables


Public Class frmStartScreen

    Private WithEvents objTimer As Timers.Timer = Nothing

    ''' <summary>
    ''' Shared, so the ProgInit object outlives this window after it closes.
    ''' </summary>
    Private Shared objPI As ProgInit

#Region "Events Window"

    Private Sub frmStartScreen_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded

        objPI = New ProgInit(Environment.GetCommandLineArgs)
        objPI.Softwarehaus = Quatero.Basis.Datentypen.BaseSoftwarehausOption.Bratavan
        RegistryStr.RegistryFirma = objPI.RegistryFirma
        objPI.Init()

        ' This reads the connection string before SqlConnect.ConnectionString is rebuilt from the
        ' registry below. clsDBConnect therefore gets the earlier value.
        clsDBConnect.ConnectString = Quatero.Basis.Datenbank.SqlConnect.GetConnectionString
        Registry.RegistryStr.RegistryFirma = objPI.RegistryFirma
        Quatero.Basis.App.Softwarehaus = Quatero.Basis.Datentypen.BaseSoftwarehausOption.Bratavan
        ' A network mode that is already set is kept. In every other case, including Nothing, the
        ' program falls back to Einzelplatz with an undefined module mode.
        If App.ProgrammModus Is Nothing OrElse App.ProgrammModus.ProgrammNetModus <> ProgrammNetModusTyp.Netzwerk Then
            App.ProgrammModus = New ProgrammModus(ProgrammNetModusTyp.Einzelplatz, ProgrammModulModusTyp.Undefiniert)
        End If
        Quatero.Basis.Datenbank.SqlConnect.ConnectionString = Quatero.Basis.Datenbank.SqlHilf.GetSQLADOString(RegistryStr.GetSetting(RegistrySection.Datenanbindung, "ODBC_Connect"), False)
        App.Init()
        Belletra.Basis.Variables.GlobalVar.GetCustomProperty("xxx")

        Try
            ' Makes the current culture the default Language of every FrameworkElement, so WPF
            ' formats bound numbers and dates in that culture. OverrideMetadata throws if the
            ' metadata for this type was already overridden. The message box reports that and
            ' startup continues.
            FrameworkElement.LanguageProperty.OverrideMetadata(GetType(FrameworkElement), New FrameworkPropertyMetadata(XmlLanguage.GetLanguage(CultureInfo.CurrentCulture.IetfLanguageTag)))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        Dim strParams() As String = Environment.GetCommandLineArgs

        Dim objSWEImportierenModel As clsSWEImportierenModel = Nothing
        Dim objfrmSWEImportieren As frmSWEImportieren = Nothing


        ' A small state machine reads values that follow "/SWEImportDatei". The first argument
        ' after the switch is the setting ID, and the second is the file name. For example,
        ' "/SWEImportDatei 5 C:\a.xls" selects the option whose Row.ID is 5 and sets Dateiname to
        ' "C:\a.xls".
        Dim bEinstellungGewaehlt As Boolean = False
        Dim bNextParams As Boolean = False
        Dim bNextEinstellungGewaehlt As Boolean = False
        For Each P As String In strParams
            If bNextEinstellungGewaehlt Then
                bEinstellungGewaehlt = True
                bNextEinstellungGewaehlt = False
                ' CDbl throws on a non-numeric ID. If no option matches,
                ' GewaehlteImportEinstellung stays Nothing and the web-order editor opens instead
                ' of the import.
                For Each BestellPosOption As clsExcelImport.ImportBestellPosOption In objSWEImportierenModel.ListeBestellPosOptionen
                    If BestellPosOption.Row.ID = CDbl(P) Then
                        objSWEImportierenModel.GewaehlteImportEinstellung = BestellPosOption
                        Exit For
                    End If
                Next
            ElseIf bEinstellungGewaehlt Then
                objSWEImportierenModel.Dateiname = P
                bEinstellungGewaehlt = False
            ElseIf P = "/SWEImport" Then
                Dim objfrmImport As New frmSWEImportieren
                Dim objImportModel As New clsSWEImportierenModel(Nothing)
                objfrmImport.DataContext = objImportModel

                objfrmImport.Show()
                Me.Close()
                Return
            ElseIf P = "/SWEImportKonfig" Then
                Dim objKonfigModel As New clsSWEImportierenModel(Nothing)
                Me.Hide()
                objKonfigModel.Exec_CmdOptionen(Nothing)
                Me.Close()
                Return
            ElseIf P = "/SWEImportDatei" Then
                ' The model must exist before the loop continues, because the next two arguments
                ' are written into it.
                objSWEImportierenModel = New clsSWEImportierenModel(Nothing)
                Me.Hide()

                bNextEinstellungGewaehlt = True

            ElseIf P = "/Bestellbuch" Then
                Dim frmMain As New MainWindow
                frmMain.Show()
                Me.Close()
                Return
            ElseIf P = "/PBSEasy" Then
                LiBraSArtikelImport.PBSEasyImport(613930)
                Me.Close()
                Return
            ElseIf P = "/BratavanWebBest" Then
                ' This only sets a flag; the loop keeps reading, and the flag is used when the
                ' web-order editor opens.
                bNextParams = True
            End If
        Next

        ' The direct import runs only when a matching setting ID was found. It runs without
        ' showing an import window.
        If Not objSWEImportierenModel Is Nothing AndAlso Not objSWEImportierenModel.GewaehlteImportEinstellung Is Nothing Then
            objSWEImportierenModel.Exec_CmdStartImport(Nothing)
            If Not objfrmSWEImportieren Is Nothing Then
                objfrmSWEImportieren.Close()
            End If
        Else

            Dim objWebBestWin As New frmWebBestBearbeiten

            If bNextParams Then
                ' The DataContext is converted to clsWebBestellungenModel without a check. The
                ' conversion fails at run time if it holds another type.
                Dim objModel As clsWebBestellungenModel = objWebBestWin.DataContext
                ' "/BratavanWebBest" opens the editor with tab 1 selected.
                objModel.SelectedTabItem = 1
            End If
            objWebBestWin.Show()
            ' The handler clears GlobalVar.LiBraSRegistierung when the editor closes.
            AddHandler objWebBestWin.Closed, AddressOf WebBestClosed
        End If

        Me.Close()

    End Sub

    Private Sub WebBestClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        GlobalVar.LiBraSRegistierung = Nothing
    End Sub

    Private Sub CloseTimer(ByVal Sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles objTimer.Elapsed

    End Sub

#End Region

    Private Sub frmStartScreen_Activated(sender As Object, e As EventArgs) Handles Me.Activated


    End Sub
End Class

#Region "Bestellungen"



Public Class BestellungSchnellwareneingang
    Implements INotifyPropertyChanged
    Private strProgID As String = ""


    Private objDaten As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungDataTable

    Public ReadOnly Property Daten As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungDataTable
        Get
            Return objDaten
        End Get
    End Property

    ''' <summary>
    ''' The interface event has a private name so that the public method can be called
    ''' PropertyChanged. Callers pass it the name of the property that changed.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)
        ' RaiseEvent does nothing when no handler is attached, for example before a binding
        ' exists.
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class

#End Region

#Region "Schnellwareneingang"


Public Class SchnellwareneingangPos
    Implements INotifyPropertyChanged

    Private objRow As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungRow = Nothing

    Public Sub New(ByVal R As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungRow)
        ' The row reference is stored as given, so changes to the DataTable row stay visible
        ' through this position.
        objRow = R
    End Sub

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class

#End Region

#Region "Controller"

#Region "Lageralterübersicht"

Public Class clsLageralterUebersichtModel

    Private objPositionen As ObjectModel.ObservableCollection(Of clsUiLageralterPosition)

    Public ReadOnly Property Positionen As ObjectModel.ObservableCollection(Of clsUiLageralterPosition)
        Get

            ' The query runs only on the first read. Later reads return the same collection and do
            ' not reflect database changes made afterwards.
            If objPositionen Is Nothing Then
                objPositionen = New ObjectModel.ObservableCollection(Of clsUiLageralterPosition)

                Dim mTA As New tblArtikelTableAdapters.ArtikelTableAdapter
                Dim mDT As tblArtikel.ArtikelDataTable = mTA.GetDataByBestandGroesser0
                mTA = Nothing
                ' Each article row is wrapped in clsUiArtikel and then in a position, in the order
                ' the query returns the rows.
                For Each Z As tblArtikel.ArtikelRow In mDT.Rows
                    objPositionen.Add(New clsUiLageralterPosition(New clsUiArtikel(Z)))
                Next
            End If

            Return objPositionen
        End Get
    End Property

End Class

Public Class clsRemissionDatenErzeugenModel
    Implements INotifyPropertyChanged

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Same notification pattern as the classes above: callers pass the name of the changed
    ''' property.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
End Class

#End Region

#End Region

#Region "UiModels"

#Region "Lageralterübersicht"

Public Class clsUiLageralterPosition
    Public Property Artikel As clsUiArtikel

    Public Sub New(ByVal AArtikel As clsUiArtikel)
        Artikel = AArtikel
    End Sub

End Class

#End Region

#End Region
