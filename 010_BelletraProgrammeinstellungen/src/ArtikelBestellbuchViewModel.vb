' Backs the order-book settings page. It loads the four order-position marker rules and colours,
' the two update-check intervals and the highlight brush for Barsortiment orders, lets the view
' edit them, and writes them back in one go when SaveChanges is called. Edits on the outer class
' only set a modified flag, so nothing reaches storage until SaveChanges runs, and then only if
' something changed. The nested overview-settings class works the other way: each setter persists
' its value at once, then notifies bindings and the first open window whose DataContext implements
' IBelletraBestellbuchAufrufe. Marker rules and colours share index positions 0 to 3 across two
' parallel arrays.
Imports System.ComponentModel
Imports System.Windows.Media
Imports Belletra.Adressen.Allgemein
Imports Belletra.Artikel.Allgemein.Enumerations
Imports Belletra.Artikel.Allgemein.Extensions.StringExtensions
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.Registry
Imports Belletra.Basis.Variables.GlobalVar
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten
Imports Belletra.POS.FiskalyConnector
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class ArtikelBestellbuchViewModel
  Inherits ViewModelNotifyPropertyChanged

  ''' <summary>
  ''' Marker conditions at indexes 0 to 3 for markers 1 to 4. Farbregel1 to Farbregel4, the
  ''' constructor and SaveChanges all use this same mapping.
  ''' </summary>
  Dim strAnzeigeBedingung(5) As String
  ''' <summary>
  ''' Marker colours kept as WPF colours, parallel to strAnzeigeBedingung. The AnzeigeFarbe getters
  ''' build a new brush from these entries on every read.
  ''' </summary>
  Dim objAnzeigeColor(5) As Color
  Private BC As BrushConverter = New BrushConverter

  ''' <summary>
  ''' Set by every editing setter except BarsortimentBestHervorheben. SaveChanges writes nothing
  ''' while it is False.
  ''' </summary>
  Private blnModified As Boolean = False
  Private objAnzeigeFarbeBarsortimentBestellung As Brush

  Private intAOs_UpdateCheckSekunden As Integer
  Private intBestVorgänge_UpdateCheckSekunden As Integer


  ''' <summary>
  ''' The getter reads objAnzeigeColor(0), so the colour must already be in the array before this
  ''' setter runs. Exec_CmdSelectFarbe stores it there first, then assigns the property to raise the
  ''' change and mark the page modified.
  ''' </summary>
  Public Property AnzeigeFarbe1 As Brush
    Get
      Return BC.ConvertFromString(objAnzeigeColor(0).ToString())
    End Get
    Set(value As Brush)
      RaisePropertyChanged("AnzeigeFarbe1")
      blnModified = True
    End Set
  End Property

  Public Property AnzeigeFarbe2 As Brush
    Get
      Return BC.ConvertFromString(objAnzeigeColor(1).ToString())
    End Get
    Set(value As Brush)
      RaisePropertyChanged("AnzeigeFarbe2")
      blnModified = True
    End Set
  End Property

  Public Property AnzeigeFarbe3 As Brush
    Get
      Return BC.ConvertFromString(objAnzeigeColor(2).ToString())
    End Get
    Set(value As Brush)
      RaisePropertyChanged("AnzeigeFarbe3")
      blnModified = True
    End Set
  End Property

  Public Property AnzeigeFarbe4 As Brush
    Get
      Return BC.ConvertFromString(objAnzeigeColor(3).ToString())
    End Get
    Set(value As Brush)
      RaisePropertyChanged("AnzeigeFarbe4")
      blnModified = True
    End Set
  End Property

  ''' <summary>
  ''' Colour-typed bridge for a colour picker. Reading turns the brush's string form back into a
  ''' Color. Writing builds a brush and goes through AnzeigeFarbeBarsortimentBestellung, which
  ''' raises the change and sets blnModified.
  ''' </summary>
  Public Property EingabeAnzeigeFarbeBarsortimentBestellung As Color
    Get
      Return ColorConverter.ConvertFromString(AnzeigeFarbeBarsortimentBestellung.ToString())
    End Get
    Set(value As Color)
      Dim Konverter As BrushConverter = New BrushConverter()
      AnzeigeFarbeBarsortimentBestellung = Konverter.ConvertFromString(value.ToString())
    End Set
  End Property

  ''' <summary>
  ''' Held only in the field until SaveChanges copies it into
  ''' Bestellbuch_BarsortimentAnzeigeBackground.
  ''' </summary>
  Public Property AnzeigeFarbeBarsortimentBestellung As Brush
    Get
      Return objAnzeigeFarbeBarsortimentBestellung
    End Get
    Set(value As Brush)
      objAnzeigeFarbeBarsortimentBestellung = value
      RaisePropertyChanged("AnzeigeFarbeBarsortimentBestellung")
      blnModified = True
    End Set
  End Property

  ''' <summary>
  ''' Condition text for marker 1, which SaveChanges writes under BestPosMarker1BedWPF.
  ''' </summary>
  Public Property Farbregel1 As String
    Get
      Return strAnzeigeBedingung(0)
    End Get
    Set(value As String)
      strAnzeigeBedingung(0) = value
      blnModified = True
    End Set
  End Property

  Public Property Farbregel2 As String
    Get
      Return strAnzeigeBedingung(1)
    End Get
    Set(value As String)
      strAnzeigeBedingung(1) = value
      blnModified = True
    End Set
  End Property

  Public Property Farbregel3 As String
    Get
      Return strAnzeigeBedingung(2)
    End Get
    Set(value As String)
      strAnzeigeBedingung(2) = value
      blnModified = True
    End Set
  End Property

  Public Property Farbregel4 As String
    Get
      Return strAnzeigeBedingung(3)
    End Get
    Set(value As String)
      strAnzeigeBedingung(3) = value
      blnModified = True
    End Set
  End Property

  Public Property AOs_UpdateCheckSekunden As Integer
    Get
      Return intAOs_UpdateCheckSekunden
    End Get
    Set(value As Integer)
      ' Values below 10, negatives included, become 0: 5 gives 0, while 10 and 45 are kept. The
      ' constructor fills the field directly, so a loaded value does not pass through this rule.
      If value < 10 Then
        intAOs_UpdateCheckSekunden = 0
      Else
        intAOs_UpdateCheckSekunden = value
      End If
      blnModified = True
    End Set
  End Property

  Public Property BestVorgänge_UpdateCheckSekunden As Integer
    Get
      Return intBestVorgänge_UpdateCheckSekunden
    End Get
    Set(value As Integer)
      ' Same rule as AOs_UpdateCheckSekunden: 9 becomes 0, while 30 stays 30.
      If value < 10 Then
        intBestVorgänge_UpdateCheckSekunden = 0
      Else
        intBestVorgänge_UpdateCheckSekunden = value
      End If
      blnModified = True
    End Set
  End Property

  ''' <summary>
  ''' Reads and writes the shared Bestellbuch_BarsortimentAnzeigeHervorheben directly and leaves
  ''' blnModified untouched, so a change takes effect without SaveChanges.
  ''' </summary>
  Public Property BarsortimentBestHervorheben As Boolean
    Get
      Return Bestellbuch_BarsortimentAnzeigeHervorheben
    End Get
    Set(value As Boolean)
      Bestellbuch_BarsortimentAnzeigeHervorheben = value
    End Set
  End Property

  ''' <summary>
  ''' The command parameter is the marker number 1 to 4, which obj - 1 turns into the array index.
  ''' </summary>
  Public ReadOnly Property CmdSelectFarbe As UiDelegateCommand = New UiDelegateCommand(AddressOf Exec_CmdSelectFarbe)

  ''' <summary>
  ''' Opens a WinForms colour dialog preset with the chosen marker's colour. VisualTools.ToColor
  ''' converts between WPF and drawing colours in both directions.
  ''' </summary>
  Private Function Exec_CmdSelectFarbe(obj As Object) As Boolean
    Dim Dialog As New System.Windows.Forms.ColorDialog
    Dialog.Color = VisualTools.ToColor(objAnzeigeColor(obj - 1))
    Dialog.AnyColor = True
    ' The array entry is updated before the property assignment below because the AnzeigeFarbe
    ' getters read from the array. Reversing the order would notify with the old colour.
    If Dialog.ShowDialog() Then
      objAnzeigeColor(obj - 1) = VisualTools.ToColor(Dialog.Color)
      Select Case obj
        Case 1
          AnzeigeFarbe1 = BC.ConvertFromString(objAnzeigeColor(0).ToString())
        Case 2
          AnzeigeFarbe2 = BC.ConvertFromString(objAnzeigeColor(1).ToString())
        Case 3
          AnzeigeFarbe3 = BC.ConvertFromString(objAnzeigeColor(2).ToString())
        Case 4
          AnzeigeFarbe4 = BC.ConvertFromString(objAnzeigeColor(3).ToString())
      End Select
    End If
  End Function

  Private Shared Function GetAnzeigefarbeColor(ID As Byte, DefaultWert As Integer) As Color
    Return VisualTools.GetWPFColor(GetAnzeigefarbe(ID, DefaultWert))
  End Function

  ''' <summary>
  ''' The key is built from the marker number, so ID 2 reads BestPosMarker2Farbe. The value is the
  ''' integer that SaveChanges writes with ColorTranslator.ToWin32.
  ''' </summary>
  Public Shared Function GetAnzeigefarbe(ID As Byte, Defaultwert As Integer) As Integer
    Return VorgabeInt.GetVorgabewert("BestPosMarker" & ID & "Farbe", Defaultwert)
  End Function

  ''' <summary>
  ''' The key is built from the marker number, so ID 3 reads BestPosMarker3BedWPF, the text shown in
  ''' Farbregel3.
  ''' </summary>
  Public Shared Function GetAnzeigebedingung(ID As Byte, DefaultwertNeu As String) As String
    Return VorgabeStr.GetVorgabewert("BestPosMarker" & ID & "BedWPF", DefaultwertNeu)
  End Function

#Region "Einstellungen Bestellübersicht"
  ''' <summary>
  ''' Order-overview options that persist each change immediately instead of waiting for the outer
  ''' SaveChanges.
  ''' </summary>
  Class clsBestelluebersichtEinstellungen
    Implements INotifyPropertyChanged

    Private blnPositionenUeberFeldMarkieren As Boolean
    Private objFarbeMeldenummer_Nicht_Vorgemerkt As Brush
    Private objFarbeMeldenummer_Vorgemerkt As Brush
    Private blnAOUmbestButtonAnzeigen As Boolean
    Private blnLiefUmbestButtonAnzeigen As Boolean
    Private blnOLA_NachLiefWechsel As Boolean
    Private blnLagerbestBeiAOAktiv As Boolean

    Public Property PositionenUeberFeldMarkieren As Boolean
      Get
        Return blnPositionenUeberFeldMarkieren
      End Get
      Set(value As Boolean)
        blnPositionenUeberFeldMarkieren = value
        ' Stored under BestBuchÜbersicht_CheckBoxMode, but the constructor always starts this
        ' option at True and does not read it back.
        VorgabeBool.SaveVorgabewert("BestBuchÜbersicht_CheckBoxMode", value)
        PropertyChanged("PositionenUeberFeldMarkieren")
      End Set
    End Property

    Public Property EingabeFarbeMeldenummer_Nicht_Vorgemerkt As Color
      Get
        Return ColorConverter.ConvertFromString(FarbeMeldenummer_Nicht_Vorgemerkt.ToString())
      End Get
      Set(value As Color)
        Dim bc As BrushConverter = New BrushConverter()
        FarbeMeldenummer_Nicht_Vorgemerkt = bc.ConvertFromString(value.ToString())
      End Set
    End Property

    Public Property FarbeMeldenummer_Nicht_Vorgemerkt As Brush
      Get
        Return objFarbeMeldenummer_Nicht_Vorgemerkt
      End Get
      Set(value As Brush)
        objFarbeMeldenummer_Nicht_Vorgemerkt = value
        ' Saved as the brush's string form, which the constructor turns back into a brush with
        ' BrushConverter. Both the Brush and the Color property are notified so either binding
        ' refreshes.
        VorgabeStr.SaveVorgabewert("BestBuch_Farbe_02", value.ToString)
        PropertyChanged("FarbeMeldenummer_Nicht_Vorgemerkt")
        PropertyChanged("EingabeFarbeMeldenummer_Nicht_Vorgemerkt")
      End Set
    End Property

    Public Property EingabeFarbeMeldenummer_Vorgemerkt As Color
      Get
        Return ColorConverter.ConvertFromString(FarbeMeldenummer_Vorgemerkt.ToString())
      End Get
      Set(value As Color)
        Dim bc As BrushConverter = New BrushConverter()
        FarbeMeldenummer_Vorgemerkt = bc.ConvertFromString(value.ToString())
      End Set
    End Property

    Public Property FarbeMeldenummer_Vorgemerkt As Brush
      Get
        Return objFarbeMeldenummer_Vorgemerkt
      End Get
      Set(value As Brush)
        objFarbeMeldenummer_Vorgemerkt = value
        VorgabeStr.SaveVorgabewert("BestBuch_Farbe_01", value.ToString)
        PropertyChanged("FarbeMeldenummer_Vorgemerkt")
        PropertyChanged("EingabeFarbeMeldenummer_Vorgemerkt")
      End Set
    End Property

    Public Property AOUmbestButtonAnzeigen As Boolean
      Get
        Return blnAOUmbestButtonAnzeigen
      End Get
      Set(value As Boolean)
        blnAOUmbestButtonAnzeigen = value
        VorgabeBool.SaveVorgabewert("BestBuch_AOUmbestButton", value)
        PropertyChanged("AOUmbestButtonAnzeigen")
      End Set
    End Property

    Public Property LiefUmbestButtonAnzeigen As Boolean
      Get
        Return blnLiefUmbestButtonAnzeigen
      End Get
      Set(value As Boolean)
        blnLiefUmbestButtonAnzeigen = value
        VorgabeBool.SaveVorgabewert("BestBuch_LiefUmbestButton", value)
        PropertyChanged("LiefUmbestButtonAnzeigen")
      End Set
    End Property

    Public Property OLA_NachLiefWechsel As Boolean
      Get
        Return blnOLA_NachLiefWechsel
      End Get
      Set(value As Boolean)
        blnOLA_NachLiefWechsel = value
        VorgabeBool.SaveVorgabewert("OLA_NachLiefWechsel", value)
        PropertyChanged("OLA_NachLiefWechsel")
      End Set
    End Property

    Public Property LagerbestBeiAOAktiv As Boolean
      Get
        Return blnLagerbestBeiAOAktiv
      End Get
      Set(value As Boolean)
        blnLagerbestBeiAOAktiv = value
        VorgabeBool.SaveVorgabewert("LagerbestBeiAOAktiv", value)
        PropertyChanged("LagerbestBeiAOAktiv")
      End Set
    End Property

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raises the binding event, then passes the same property name on to an open order-book window
    ''' so it can react to the changed option.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
      RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
      NotifyBestellbuchFallsOffen(Name)
    End Sub
    Private Sub NotifyBestellbuchFallsOffen(ByVal Name As String)
      ' Only the first window whose DataContext implements IBelletraBestellbuchAufrufe is
      ' notified. An exception from one window is swallowed and the loop moves on to the next.
      For Each Fenster As Windows.Window In Windows.Application.Current.Windows
        Try
          If Not Fenster.DataContext Is Nothing AndAlso TypeOf Fenster.DataContext Is IBelletraBestellbuchAufrufe Then
            CType(Fenster.DataContext, IBelletraBestellbuchAufrufe).BestellübersichtEinstellungenChanged(Name)
            Exit For
          End If
        Catch ex As Exception
          'nix
        End Try
      Next
    End Sub

    Public Sub New()
      Dim CC As BrushConverter = New BrushConverter

      ' The fallbacks are light yellow for Vorgemerkt and orange-red for Nicht_Vorgemerkt, passed
      ' as brush strings to match the stored format.
      objFarbeMeldenummer_Vorgemerkt = CC.ConvertFromString(VorgabeStr.GetVorgabewert("BestBuch_Farbe_01", Brushes.LightYellow.ToString))
      objFarbeMeldenummer_Nicht_Vorgemerkt = CC.ConvertFromString(VorgabeStr.GetVorgabewert("BestBuch_Farbe_02", Brushes.OrangeRed.ToString))

      blnPositionenUeberFeldMarkieren = True 'vs. Zeilenhervorhebung
      blnLiefUmbestButtonAnzeigen = VorgabeBool.GetVorgabewert("BestBuch_LiefUmbestButton", True)
      blnAOUmbestButtonAnzeigen = VorgabeBool.GetVorgabewert("BestBuch_AOUmbestButton", True)
      blnOLA_NachLiefWechsel = VorgabeBool.GetVorgabewert("OLA_NachLiefWechsel", True)
      blnLagerbestBeiAOAktiv = VorgabeBool.GetVorgabewert("LagerbestBeiAOAktiv", False)
    End Sub
  End Class

  ''' <summary>
  ''' Created by the property below on its first read, which is when the stored overview settings
  ''' get loaded.
  ''' </summary>
  Private objBestellÜbersicht_Einstellungen As clsBestelluebersichtEinstellungen

  Public ReadOnly Property BestellÜbersicht_Einstellungen As clsBestelluebersichtEinstellungen
    Get
      If objBestellÜbersicht_Einstellungen Is Nothing Then
        objBestellÜbersicht_Einstellungen = New clsBestelluebersichtEinstellungen
      End If
      Return objBestellÜbersicht_Einstellungen
    End Get
  End Property

#End Region

  ''' <summary>
  ''' Writes only when blnModified is set. For each marker, the condition goes to
  ''' BestPosMarker1BedWPF through BestPosMarker4BedWPF. The colour is converted to a Win32 integer
  ''' and written under the matching Farbe key, the same keys GetAnzeigebedingung and
  ''' GetAnzeigefarbe read.
  ''' </summary>
  Public Sub SaveChanges()
    If blnModified Then
      For a As Byte = 1 To 4
        VorgabeStr.SaveVorgabewert("BestPosMarker" & a & "BedWPF", strAnzeigeBedingung(a - 1))
        VorgabeInt.SaveVorgabewert("BestPosMarker" & a & "Farbe", System.Drawing.ColorTranslator.ToWin32(VisualTools.ToColor(objAnzeigeColor(a - 1))))
      Next
      Bestellbuch_BarsortimentAnzeigeBackground = objAnzeigeFarbeBarsortimentBestellung

      ' The open-order interval is saved to the registry here, while the constructor takes it from
      ' Bestellbuch_AOs_CheckForUpdateSekunden.
      RegistryInt.SaveSetting(RegistrySection.Schnittstellen_Kopfdaten, "BestPosCheckUpdateIntervallSekunden", intAOs_UpdateCheckSekunden)
      RegistryInt.SaveSetting(RegistrySection.Schnittstellen_Kopfdaten, "BestVorgängeUpdateCheckIntervallSekunden", intBestVorgänge_UpdateCheckSekunden)
    End If
  End Sub

  Public Sub New()
    For a As Byte = 1 To 4
      ' Choose is 1-based. Marker 1 gets the Adressat condition and marker 2 the
      ' Verlagsauslieferung condition as DefaultwertNeu; markers 3 and 4 get an empty string.
      strAnzeigeBedingung(a - 1) = GetAnzeigebedingung(a, CStr(Choose(a, "[Adressat]=10 OR [Adressat]=11", "'[Verlagsauslieferung]'='J'", "", "")))
      ' The colour passed as the default is 8454143 for marker 1 and 248572 for markers 2 to 4.
      ' Both are Win32 integer colours, the format SaveChanges writes.
      objAnzeigeColor(a - 1) = GetAnzeigefarbeColor(a, CInt(Choose(a, 8454143, 248572, 248572, 248572)))
    Next

    intAOs_UpdateCheckSekunden = Bestellbuch_AOs_CheckForUpdateSekunden
    ' 30 seconds is passed as the default for the order-process interval.
    intBestVorgänge_UpdateCheckSekunden = RegistryInt.GetSetting(RegistrySection.Schnittstellen_Kopfdaten, "BestVorgängeUpdateCheckIntervallSekunden", 30)

    objAnzeigeFarbeBarsortimentBestellung = Bestellbuch_BarsortimentAnzeigeBackground
  End Sub
End Class
