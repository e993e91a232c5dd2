Imports Quatero.Basis.WPF
Imports System.Windows
Imports System.ComponentModel

''' <summary>
''' View model for the order-export settings of one wholesaler, chosen by Zielformat. Values
''' come from three stores: the VorgabewerteBestellExport table row, per-format Vorgabe keys,
''' and GlobalVar flags. LoadData and SaveData must read and write matching keys in each.
''' </summary>
Public Class ModemBestViewModel
    Inherits ViewModelNotifyPropertyChanged
    '
    ' Datenbereich
    Private objVorgabewerteBestellExportAdapter As Basis.tblVorgabewerteBestellExportTableAdapters.VorgabewerteBestellExportTableAdapter
    ''' <summary>
    ''' Holds the rows GetDataByZielFormat returns for the current Zielformat. LoadData copies
    ''' every row in turn, so with several rows the last one wins, while SaveData writes back
    ''' only row 0.
    ''' </summary>
    Private dtVorgabewerteBestellExportTable As Basis.tblVorgabewerteBestellExport.VorgabewerteBestellExportDataTable
    '
    Private _Telefonnummer As List(Of TestObjekt)
    '
    Private _BwaFormatVisibility As Visibility = Visibility.Visible
    '
    Private _BwaFormatVerwenden As Boolean
    '
    Private _EtikettenDruckFeldVisibility As Visibility = Visibility.Collapsed
    '
    Private _AbteilungErmittelnEinblenden As Boolean
    '
    Private _MailboxEinstellungenFelderEinblenden As Boolean
    '
    Private _StationsnameEinblenden As Boolean
    '
    Private _Zielformat As String
    '
    Private _FormatAktiv As Integer
    '
    Private _BestellDatei As String
    '
    Private _BestellDateiEncoding As String
    '
    Private objListeEncodings As List(Of Quatero.Basis.Datentypen.clsKeyValue)
    '
    Private _Passwort As String
    Private _VN_Eigen As String
    Private _VN_Empfaenger As String
    Private _VN_Empf_VerlagBest As String
    '
    Private _SofortanfrageVerwenden As Boolean
    '
    Private _SofortanfrageVisibility As Visibility = Visibility.Collapsed
    '
    Private _BratavanAPIVerwenden As Boolean
    '
    Private _Uebermittlung As String
    '
    Private _Dateifilter As String
    '
    Private _TelefonNr As String
    '
    Private _BenutzerKennung As String
    '
    Private _MailboxPasswort As String
    '
    Private _AbteilungInBwaSatz As Boolean
    '
    Private _Station As String
    '
    Public EtikettenDruckOption_KeineEtiketten As String = "Keine"
    ''' <summary>
    ''' These texts are both the shown options and the values ApplyEtikettenOptionString
    ''' matches. The options array copies them when the object is built, so a text assigned to
    ''' one of these fields later no longer matches any listed option and falls to Case Else.
    ''' </summary>
    Public EtikettenDruckOption_LagerArtikelEtiketten As String = "für in das Lager gebuchte Positionen"
    Public EtikettenDruckOption_AlleArtikelEtiketten As String = "für alle Positionen"
    '
    Dim _EtikettenDruckOptionen As String() = New String() {EtikettenDruckOption_KeineEtiketten, EtikettenDruckOption_LagerArtikelEtiketten, EtikettenDruckOption_AlleArtikelEtiketten}
    '
    Dim _SelectedEtikettenDruckOption As String
    '
    Dim _EtikettenDrucken As Boolean
    '
    Dim _EtikettenFuerReservierteArtikel As Boolean
    '
    Private _CmdStandardwerteModemSetzen As UiDelegateCommand

    ' Methodenbereich
    Public Sub SaveData()
        '
        If dtVorgabewerteBestellExportTable.Rows.Count > 0 Then
            '
            Dim dtRow As Basis.tblVorgabewerteBestellExport.VorgabewerteBestellExportRow
            ' Only the first row is written back. With no row for this Zielformat the table
            ' part is skipped silently, but the Vorgabe keys and global flags below are still
            ' saved.
            dtRow = CType(dtVorgabewerteBestellExportTable.Rows(0), Basis.tblVorgabewerteBestellExport.VorgabewerteBestellExportRow)
            '
            dtRow.FormatAktiv = CBool(FormatAktiv)
            dtRow.BestellDatei = BestellDatei
            dtRow.Passwort = Passwort
            dtRow.VN_Eigen = VN_Eigen
            dtRow.VN_Empfänger = VN_Empfaenger
            dtRow.VN_Empf_VerlagBest = VN_Empf_VerlagBest
            dtRow.Übermittlung = Uebermittlung
            dtRow.Dateifilter = Dateifilter
            dtRow.TelefonNr = TelefonNr
            dtRow.BenutzerKennung = BenutzerKennung
            dtRow.MailboxPasswort = MailboxPasswort
            dtRow.Station = Station
            dtRow.EtikettenDrucken = EtikettenDrucken
            dtRow.EtikettenFuerReservierteArtikel = EtikettenFuerReservierteArtikel
            '
            objVorgabewerteBestellExportAdapter.Update(dtRow)
            '
        End If
        '
        If BratavanAPIVisibility = Visibility.Visible Then Basis.Variables.GlobalVar.Bratavan_SofortbestellungAPI_Aktiv = BratavanAPIVerwenden
        '
        'Umbreit
        If Zielformat = "Umbreit" Then
            ' Instant-request and department flags are stored under per-wholesaler keys.
            ' Umbreit has no department key and Anabel no instant-request key; any other
            ' Zielformat stores neither.
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("Sofortanfrage_Umbreit", SofortanfrageVerwenden)
            '
        ElseIf Zielformat = "K&V/KNO" Then
            '
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("Sofortanfrage_KNV", SofortanfrageVerwenden)
            '
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("AbteilungInBWASatzKNO", AbteilungInBwaSatz)
            '
        ElseIf Zielformat = "Bratavan" Then
            '
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("Sofortanfrage_Bratavan", SofortanfrageVerwenden)
            '
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("AbteilungInBWASatzBratavan", AbteilungInBwaSatz)
            '
        ElseIf Zielformat = "Anabel" Then
            '
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("AbteilungInBWASatzAnabel", AbteilungInBwaSatz)
            '
        End If
        '
        If Zielformat = "K&V/KNO" Then
            ' K&V/KNO uses the key BestDateiEncoding_KNO, matching LoadData. CInt needs a code
            ' page number in text form such as "1252". Text that is not a number makes it
            ' throw, after the row above has already been written.
            Quatero.Basis.Vorgaben.VorgabeInt.SaveVorgabewert("BestDateiEncoding_KNO", CInt(BestellDateiEncoding))
        Else
            ' For other formats the key is built from the name, e.g. Zielformat "Bratavan" gives
            ' BestDateiEncoding_Bratavan. Renaming a format leaves its stored encoding under the
            ' old key.
            Quatero.Basis.Vorgaben.VorgabeInt.SaveVorgabewert("BestDateiEncoding_" & Zielformat, CInt(BestellDateiEncoding))
        End If
        '
        If BwaFormatVisibility = Visibility.Visible Then Basis.Variables.GlobalVar.IBUSenden_BWAFormat = BwaFormatVerwenden

    End Sub
    '
    Public Sub LoadData()
        '
        If objVorgabewerteBestellExportAdapter Is Nothing Then objVorgabewerteBestellExportAdapter = New Basis.tblVorgabewerteBestellExportTableAdapters.VorgabewerteBestellExportTableAdapter
        '
        dtVorgabewerteBestellExportTable = objVorgabewerteBestellExportAdapter.GetDataByZielFormat(Zielformat)
        '
        For Each dr As Basis.tblVorgabewerteBestellExport.VorgabewerteBestellExportRow In dtVorgabewerteBestellExportTable.Rows
            '
            FormatAktiv = CInt(dr.FormatAktiv)
            BestellDatei = dr.BestellDatei
            Passwort = dr.Passwort
            VN_Eigen = dr.VN_Eigen
            VN_Empfaenger = dr.VN_Empfänger
            VN_Empf_VerlagBest = dr.VN_Empf_VerlagBest
            Uebermittlung = dr.Übermittlung
            Dateifilter = dr.Dateifilter
            TelefonNr = dr.TelefonNr
            BenutzerKennung = dr.BenutzerKennung
            MailboxPasswort = dr.MailboxPasswort
            Station = dr.Station
            EtikettenDrucken = dr.EtikettenDrucken
            EtikettenFuerReservierteArtikel = dr.EtikettenFuerReservierteArtikel
            '
        Next
        '
        BratavanAPIVerwenden = Belletra.Basis.Variables.GlobalVar.Bratavan_SofortbestellungAPI_Aktiv
        '
        BwaFormatVerwenden = Belletra.Basis.Variables.GlobalVar.IBUSenden_BWAFormat
        '
        Dim TelefonnummerList As New List(Of TestObjekt)
        '
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "FTPDLL:KOE"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "----"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "FTPDLL:BRATAVAN"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "----"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "FTPDLL:KNO"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "----"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "FTPDLL:Umbreit"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "----"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "FTPDLL:Anabel"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = ""})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "----"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "FILIALFTP"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "----"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "FTPDLL:IBU"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "----"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "FTPDLL:ICM"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "----"})
        TelefonnummerList.Add(New TestObjekt With {.Bezeichnung = "FTPDLL:BridaVio"})
        ' A new list on every load, so the reference check in the setter never holds back the
        ' notice.
        Telefonnummer = TelefonnummerList
        '
        If Zielformat = "K&V/KNO" Then
            ' Falls back to code page 1252 when nothing is stored. The reset command uses the
            ' same value.
            BestellDateiEncoding = CStr(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("BestDateiEncoding_KNO", 1252))
        Else
            BestellDateiEncoding = CStr(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("BestDateiEncoding_" & Zielformat, 1252))
        End If
        ' Only these formats turn the label-printing fields on. Other formats leave
        ' EtikettenDruckVisibility as it is.
        Select Case Zielformat
            '
            Case "ICM", "SCM", "Umbreit", "Anabel", "KOE", "Zeitfracht", "K&V/KNO", "Bratavan"
                EtikettenDruckVisibility = Visibility.Visible
            Case Else
                '
        End Select
        '
        SelectedEtikettenDruckOption = EtikettenDruckOptionToOptionString()
        '
    End Sub


    '
    Public Property Telefonnummer As List(Of TestObjekt)
        Get
            Return _Telefonnummer
        End Get
        Set(value As List(Of TestObjekt))
            If _Telefonnummer Is value Then Return
            SetAndNotify(_Telefonnummer, value, Function() Telefonnummer)
        End Set
    End Property
    '
    Public Property BwaFormatVisibility As Visibility
        Get
            Return _BwaFormatVisibility
        End Get
        Set(value As Visibility)
            ' SaveData writes BwaFormatVerwenden to GlobalVar.IBUSenden_BWAFormat only while
            ' this is Visible, which is also the start value.
            If value = _BwaFormatVisibility Then Return
            SetAndNotify(_BwaFormatVisibility, value, Function() BwaFormatVisibility)
        End Set
    End Property
    '
    Public Property BwaFormatVerwenden As Boolean
        Get
            Return _BwaFormatVerwenden
        End Get
        Set(value As Boolean)
            If _BwaFormatVerwenden = value Then Return
            SetAndNotify(_BwaFormatVerwenden, value, Function() BwaFormatVerwenden)
        End Set
    End Property
    '
    Public Property EtikettenDruckVisibility As Visibility
        Get
            Return _EtikettenDruckFeldVisibility
        End Get
        Set(value As Visibility)
            _EtikettenDruckFeldVisibility = value
            SetAndNotify(_EtikettenDruckFeldVisibility, value, Function() EtikettenDruckVisibility)
        End Set
    End Property
    '
    Public Property AbteilungErmittelnEinblenden As Boolean
        Get
            Return _AbteilungErmittelnEinblenden
        End Get
        Set(value As Boolean)
            If _AbteilungErmittelnEinblenden = value Then Return
            SetAndNotify(_AbteilungErmittelnEinblenden, value, Function() AbteilungErmittelnEinblenden)
        End Set
    End Property
    '
    Public Property MailboxEinstellungenFelderEinblenden As Boolean
        Get
            Return _MailboxEinstellungenFelderEinblenden
        End Get
        Set(value As Boolean)
            If _MailboxEinstellungenFelderEinblenden = value Then Return
            SetAndNotify(_MailboxEinstellungenFelderEinblenden, value, Function() MailboxEinstellungenFelderEinblenden)
        End Set
    End Property
    '
    Public Property StationsnameEinblenden As Boolean
        Get
            Return _StationsnameEinblenden
        End Get
        Set(value As Boolean)
            If _StationsnameEinblenden = value Then Return
            SetAndNotify(_StationsnameEinblenden, value, Function() StationsnameEinblenden)
        End Set
    End Property
    '
    ''' <summary>
    ''' Eigenschaft verwaltet Namen des aktuell angezeigten Bestellformats
    ''' </summary>
    Public Property Zielformat As String
        Get
            Return _Zielformat
        End Get
        Set(value As String)
            ' LoadData queries the table by this name and builds every Vorgabe key from it, so
            ' set it before LoadData and SaveData.
            If _Zielformat = value Then Return
            SetAndNotify(_Zielformat, value, Function() Zielformat)
            ' These read-only properties are computed from Zielformat and have no setter of
            ' their own to raise the notice.
            RaisePropertyChanged("BestellDateiEncodingAnzeigen")
            RaisePropertyChanged("BratavanAPIVisibility")
        End Set
    End Property
    '
    Public Property FormatAktiv As Integer
        Get
            Return _FormatAktiv
        End Get
        Set(value As Integer)
            ' LoadData fills this with CInt of a Boolean column, so True arrives as -1, not 1.
            ' SaveData uses CBool, which turns any nonzero value, 1 or -1, back into True.
            If _FormatAktiv = value Then Return
            SetAndNotify(_FormatAktiv, value, Function() FormatAktiv)
        End Set
    End Property
    '
    Public Property BestellDatei As String
        Get
            Return _BestellDatei
        End Get
        Set(value As String)
            If _BestellDatei = value Then Return
            SetAndNotify(_BestellDatei, value, Function() BestellDatei)
        End Set
    End Property
    '
    Public Property BestellDateiEncoding As String
        Get
            Return _BestellDateiEncoding
        End Get
        Set(value As String)
            ' Holds a code page number as text, e.g. "1252", matching the keys of
            ' ListeEncodings. SaveData converts it with CInt.
            If _BestellDateiEncoding = value Then Return
            SetAndNotify(_BestellDateiEncoding, value, Function() BestellDateiEncoding)
        End Set
    End Property
    '
    Public ReadOnly Property BestellDateiEncodingAnzeigen As Boolean
        Get
            ' Only "Zentrale" hides the encoding choice. SaveData and LoadData still write and
            ' read BestDateiEncoding_Zentrale.
            Return Zielformat <> "Zentrale"
        End Get
    End Property
    '
    Public ReadOnly Property ListeEncodings As List(Of Quatero.Basis.Datentypen.clsKeyValue)
        Get
            If objListeEncodings Is Nothing Then
                ' Built once from the encodings the framework reports. The key is the numeric
                ' code page, the value the display name.
                Dim objEncodingList = System.Text.Encoding.GetEncodings
                '
                objListeEncodings = New List(Of Quatero.Basis.Datentypen.clsKeyValue)
                '
                For Each objEncode In objEncodingList
                    objListeEncodings.Add(New Quatero.Basis.Datentypen.clsKeyValue(objEncode.CodePage, objEncode.DisplayName))
                Next
            End If
            ' Sorted by display name and returned as a new list on every read, so the cached
            ' list itself keeps the framework's order.
            Return objListeEncodings.Select(Function(s) s).OrderBy(Function(s) s.Value).ToList
        End Get
    End Property
    '
    Public Property Passwort As String
        Get
            Return _Passwort
        End Get
        Set(value As String)
            If _Passwort = value Then Return
            SetAndNotify(_Passwort, value, Function() Passwort)
        End Set
    End Property
    '
    Public Property VN_Eigen As String
        Get
            Return _VN_Eigen
        End Get
        Set(value As String)
            If _VN_Eigen = value Then Return
            SetAndNotify(_VN_Eigen, value, Function() VN_Eigen)
        End Set
    End Property
    '
    Public Property VN_Empfaenger As String
        Get
            Return _VN_Empfaenger
        End Get
        Set(value As String)
            If _VN_Empfaenger = value Then Return
            SetAndNotify(_VN_Empfaenger, value, Function() VN_Empfaenger)
        End Set
    End Property
    '
    Public Property VN_Empf_VerlagBest As String
        Get
            Return _VN_Empf_VerlagBest
        End Get
        Set(value As String)
            If _VN_Empf_VerlagBest = value Then Return
            SetAndNotify(_VN_Empf_VerlagBest, value, Function() VN_Empf_VerlagBest)
        End Set
    End Property
    '
    Public Property SofortanfrageVerwenden As Boolean
        Get
            Return _SofortanfrageVerwenden
        End Get
        Set(value As Boolean)
            If _SofortanfrageVerwenden = value Then Return
            SetAndNotify(_SofortanfrageVerwenden, value, Function() SofortanfrageVerwenden)
        End Set
    End Property
    '
    Public Property SofortanfrageVisibility As Visibility
        Get
            Return _SofortanfrageVisibility
        End Get
        Set(value As Visibility)
            If value = _SofortanfrageVisibility Then Return
            SetAndNotify(_SofortanfrageVisibility, value, Function() SofortanfrageVisibility)
        End Set
    End Property
    '
    Public ReadOnly Property BratavanAPIVisibility As Visibility
        Get
            ' SaveData writes BratavanAPIVerwenden to the global Bratavan flag only for these two
            ' formats. For any other format the flag keeps its stored value.
            If Zielformat = "KOE" OrElse Zielformat = "Bratavan" Then
                Return Visibility.Visible
            Else
                Return Visibility.Collapsed
            End If
        End Get
    End Property
    '
    Public Property BratavanAPIVerwenden As Boolean
        Get
            Return _BratavanAPIVerwenden
        End Get
        Set(value As Boolean)
            If _BratavanAPIVerwenden = value Then Return
            SetAndNotify(_BratavanAPIVerwenden, value, Function() BratavanAPIVerwenden)
        End Set
    End Property
    '
    Public Property Uebermittlung As String
        Get
            Return _Uebermittlung
        End Get
        Set(value As String)
            If _Uebermittlung = value Then Return
            SetAndNotify(_Uebermittlung, value, Function() Uebermittlung)
        End Set
    End Property
    '
    Public Property Dateifilter As String
        Get
            Return _Dateifilter
        End Get
        Set(value As String)
            If _Dateifilter = value Then Return
            SetAndNotify(_Dateifilter, value, Function() Dateifilter)
        End Set
    End Property
    '
    Public Property TelefonNr As String
        Get
            Return _TelefonNr
        End Get
        Set(value As String)
            If _TelefonNr = value Then Return
            SetAndNotify(_TelefonNr, value, Function() TelefonNr)
        End Set
    End Property
    '
    Public Property BenutzerKennung As String
        Get
            Return _BenutzerKennung
        End Get
        Set(value As String)
            If _BenutzerKennung = value Then Return
            SetAndNotify(_BenutzerKennung, value, Function() BenutzerKennung)
        End Set
    End Property
    '
    Public Property MailboxPasswort As String
        Get
            Return _MailboxPasswort
        End Get
        Set(value As String)
            If _MailboxPasswort = value Then Return
            SetAndNotify(_MailboxPasswort, value, Function() MailboxPasswort)
        End Set
    End Property
    '
    Public Property AbteilungInBwaSatz As Boolean
        Get
            Return _AbteilungInBwaSatz
        End Get
        Set(value As Boolean)
            If _AbteilungInBwaSatz = value Then Return
            SetAndNotify(_AbteilungInBwaSatz, value, Function() AbteilungInBwaSatz)
        End Set
    End Property
    '
    Public Property Station As String
        Get
            Return _Station
        End Get
        Set(value As String)
            If _Station = value Then Return
            SetAndNotify(_Station, value, Function() Station)
        End Set
    End Property
    '
    Public ReadOnly Property EtikettenDruckOptionen() As String()
        Get
            Return _EtikettenDruckOptionen
        End Get
    End Property
    '
    Public Property SelectedEtikettenDruckOption As String
        Get
            Return _SelectedEtikettenDruckOption
        End Get
        Set(value As String)
            ' Assigning a value also sets EtikettenDrucken and EtikettenFuerReservierteArtikel
            ' through ApplyEtikettenOptionString, even when the text is unchanged.
            _SelectedEtikettenDruckOption = value
            ApplyEtikettenOptionString(value)
            SetAndNotify(_SelectedEtikettenDruckOption, value, Function() SelectedEtikettenDruckOption)
            ' Raised again explicitly, so listeners hear of the change whatever SetAndNotify
            ' does with a value already in the field.
            RaisePropertyChanged("SelectedEtikettenDruckOption")
        End Set
    End Property
    '
    Public Property EtikettenDrucken As Boolean
        Get
            Return _EtikettenDrucken
        End Get
        Set(value As Boolean)
            If _EtikettenDrucken = value Then Return
            SetAndNotify(_EtikettenDrucken, value, Function() EtikettenDrucken)
        End Set
    End Property
    '
    Public Property EtikettenFuerReservierteArtikel As Boolean
        Get
            Return _EtikettenFuerReservierteArtikel
        End Get
        Set(value As Boolean)
            If _EtikettenFuerReservierteArtikel = value Then Return
            SetAndNotify(_EtikettenFuerReservierteArtikel, value, Function() EtikettenFuerReservierteArtikel)
        End Set
    End Property
    '
    '
    Private Function EtikettenDruckOptionToOptionString() As String
        ' Maps the two row flags to one option text. Reserved-only labels
        ' (EtikettenFuerReservierteArtikel without EtikettenDrucken) have no option and yield
        ' "ungültig". Assigning that through SelectedEtikettenDruckOption falls to Case Else
        ' and clears both flags, so the next SaveData stores False for both.
        Dim SelectedOption = "ungültig"
        If _EtikettenDrucken AndAlso _EtikettenFuerReservierteArtikel Then
            SelectedOption = EtikettenDruckOption_AlleArtikelEtiketten
        ElseIf _EtikettenDrucken Then
            SelectedOption = EtikettenDruckOption_LagerArtikelEtiketten
        ElseIf _EtikettenFuerReservierteArtikel Then
            '
        Else
            SelectedOption = EtikettenDruckOption_KeineEtiketten
        End If
        Return SelectedOption
    End Function
    '
    Private Sub ApplyEtikettenOptionString(SelectedOption As String)
        ' The Case labels are the public fields, compared at run time rather than fixed
        ' constants.
        Select Case SelectedOption
            Case EtikettenDruckOption_AlleArtikelEtiketten
                EtikettenDrucken = True
                EtikettenFuerReservierteArtikel = True
            Case EtikettenDruckOption_LagerArtikelEtiketten
                EtikettenDrucken = True
                EtikettenFuerReservierteArtikel = False
            Case EtikettenDruckOption_KeineEtiketten
                EtikettenDrucken = False
                EtikettenFuerReservierteArtikel = False
            ' Any unknown text, including Nothing, is treated like Keine: both flags False.
            Case Else
                EtikettenDrucken = False
                EtikettenFuerReservierteArtikel = False
        End Select
    End Sub


    '
    Public ReadOnly Property CmdStandardwerteModemSetzen() As System.Windows.Input.ICommand
        Get
            ' In the designer no command is built, so the confirmation box cannot open there.
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then
                Return Nothing
            Else
                ' Built on first read and reused afterwards. The command only changes
                ' view-model properties; nothing reaches the table, the Vorgabe keys or the
                ' global flags until SaveData runs.
                If _CmdStandardwerteModemSetzen Is Nothing Then _CmdStandardwerteModemSetzen = New UiDelegateCommand(Sub(parameter As String)
                                                                                                                         '
                                                                                                                         If Quatero.Basis.Forms.EvrovanMsgBox.Show("Sind Sie sicher, dass die Standardwerte gesetzt werden sollen? Die bisherige Konfiguration wird dadurch eventuell überschrieben und ist nicht wiederherstellbar.", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Standardwerte wiederherstellen", "Abbrechen", "ProgEinstellungen", "Modem.Best", "Standardwerte setzen") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                                                                                                                             '
                                                                                                                             Uebermittlung = "Abholername"
                                                                                                                             '
                                                                                                                             Select Case Zielformat
                                                                                                                                 ' Runs only after the user answers Yes.
                                                                                                                                 ' Uebermittlung and BestellDateiEncoding (1252) are
                                                                                                                                 ' reset for every format. Per format only the fields
                                                                                                                                 ' listed in its branch change; every other field
                                                                                                                                 ' keeps its current value.
                                                                                                                                 Case "BAG", "IBU"
                                                                                                                                     ' In every branch that sets it, VN_Eigen comes from
                                                                                                                                     ' the stored value FirmaVN.
                                                                                                                                     VN_Eigen = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FirmaVN", "")
                                                                                                                                     '
                                                                                                                                 Case "KNO", "K&V/KNO"
                                                                                                                                     VN_Eigen = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FirmaVN", "")
                                                                                                                                     VN_Empfaenger = "13540"
                                                                                                                                     VN_Empf_VerlagBest = "75269"
                                                                                                                                 Case "K&V"
                                                                                                                                     VN_Eigen = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FirmaVN", "")
                                                                                                                                     VN_Empfaenger = "13550"
                                                                                                                                     VN_Empf_VerlagBest = "75270"
                                                                                                                                 Case "Könemann"
                                                                                                                                     VN_Eigen = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FirmaVN", "")
                                                                                                                                     VN_Empfaenger = "13993"
                                                                                                                                 Case "Umbreit"
                                                                                                                                     VN_Eigen = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FirmaVN", "")
                                                                                                                                     VN_Empfaenger = "13540"
                                                                                                                                 ' Wehling, like any unlisted format, gets only the
                                                                                                                                 ' common Uebermittlung and encoding reset.
                                                                                                                                 Case "Wehling"
                                                                                                                                     '
                                                                                                                                 Case "Bratavan"
                                                                                                                                     VN_Eigen = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FirmaVN", "")
                                                                                                                                     VN_Empfaenger = "13931"
                                                                                                                                 ' Anabel sets VN_Empf_VerlagBest but leaves
                                                                                                                                 ' VN_Empfaenger as it was.
                                                                                                                                 Case "Anabel"
                                                                                                                                     VN_Eigen = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FirmaVN", "")
                                                                                                                                     VN_Empf_VerlagBest = "99999"
                                                                                                                                 Case "BAG+Umb.", "IBU+Umb."
                                                                                                                                     VN_Eigen = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FirmaVN", "")
                                                                                                                                 Case "Asaph"
                                                                                                                                     VN_Eigen = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FirmaVN", "")
                                                                                                                                     BestellDatei = "C:\TEMP\LiBraS_[TS].BWA"
                                                                                                                                 Case "ICM"
                                                                                                                                     VN_Eigen = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FirmaVN", "")
                                                                                                                                     BestellDatei = "C:\TEMP\BWA_[TS].txt"
                                                                                                                                 Case Else
                                                                                                                                     '
                                                                                                                             End Select
                                                                                                                             '
                                                                                                                             BestellDateiEncoding = CStr(1252)
                                                                                                                             '
                                                                                                                         End If
                                                                                                                     End Sub)
                Return _CmdStandardwerteModemSetzen
            End If
        End Get
    End Property


End Class
