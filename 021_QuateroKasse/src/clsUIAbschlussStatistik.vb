' Gathers the closing-period figures for one cash register and exposes them as bindable properties
' that raise PropertyChanged on most writes. Werte_Ermitteln is the main entry point. It fills one
' AbschlussDaten object with the register number and the date range from the IAbschlussForm passed
' to the constructor, then reads each figure. When the form's MitStatistik flag is set, it also
' moves that same object through the current week, month and year and the matching prior-year
' ranges. It finishes with KundenVerlaufBerechnen, which needs Anzahl_Kunden to be set already.
' The three Toggle methods flip shared global settings and recompute only the affected prior-year
' figure.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten
Imports System.ComponentModel
Imports System.Data
Imports Quatero.Kasse.Daten.Vorgabewerte
Imports Quatero.Kasse.Daten.SharedFunktionen
Imports System.Data.SqlClient

''' <summary>
''' Implements INotifyPropertyChanged so a bound view refreshes when a setter or a Toggle method
''' raises a change for a property name.
''' </summary>
Public Class clsUIAbschlussStatistik
  Implements INotifyPropertyChanged


  ''' <summary>
  ''' Switches the prior-year week comparison between the whole week and a range that ends at
  ''' WerkTagImLetztenJahr. The flag lives in the global settings object, so the change applies
  ''' beyond this instance.
  ''' </summary>
  Public Sub UmsatzLetzteWocheToggle()
    VorgabenVerwalten.globalVorgaben().Abschluss_Berechnung_Woche_Gesamt = Not VorgabenVerwalten.globalVorgaben().Abschluss_Berechnung_Woche_Gesamt
    ' lblAbschluss_LetzteWoche has no setter and derives its text from the flag just flipped, so
    ' this notification is the only way a binding learns to re-read it.
    PropertyChanged("lblAbschluss_LetzteWoche")
    ' Passing Nothing makes Berechne_LetzteWoche build a fresh AbschlussDaten for the form's
    ' register with ZahlungsArt -1, so no other state of this class is needed.
    Berechne_LetzteWoche(Nothing)
  End Sub

  ''' <summary>
  ''' Same pattern as UmsatzLetzteWocheToggle, but for the prior-year month flag, its label and
  ''' VorJahr_Monat.
  ''' </summary>
  Public Sub UmsatzLetztenMonatToggle()
    VorgabenVerwalten.globalVorgaben().Abschluss_Berechnung_Monat_Gesamt = Not VorgabenVerwalten.globalVorgaben().Abschluss_Berechnung_Monat_Gesamt
    PropertyChanged("lblAbschluss_LetztenMonat")
    Berechne_LetztenMonat(Nothing)
  End Sub

  ''' <summary>
  ''' Same pattern as UmsatzLetzteWocheToggle, but for the last-year flag, its label and
  ''' Letztes_Jahr.
  ''' </summary>
  Public Sub UmsatzLetztesJahrToggle()
    VorgabenVerwalten.globalVorgaben().Abschluss_Berechnung_Jahr_Gesamt = Not VorgabenVerwalten.globalVorgaben().Abschluss_Berechnung_Jahr_Gesamt
    PropertyChanged("lblAbschluss_LetztesJahr")
    Berechne_LetztesJahr(Nothing)
  End Sub

  ''' <summary>
  ''' Fills the per-hour customer properties for 08 to 20 o'clock from the stored procedure
  ''' Kasse_KundenStunden. It uses the form's register and date range. Each hour's raw count and its
  ''' scaled value come from KundenStundenWertBerechnen, which divides by Anzahl_Kunden, so that
  ''' property must hold the period total before this runs.
  ''' </summary>
  Public Sub KundenVerlaufBerechnen()
    Try
      Dim cmdKunden As SqlCommand = New SqlCommand

      Dim clsGlobals As Basis.Globals = New Basis.Globals
      Dim strProgID As String = clsGlobals.ProgID

      ' CommandTimeout is in seconds, so 10800 lets the procedure run for up to three hours before
      ' SqlClient gives up with an exception.
      cmdKunden.CommandTimeout = 10800

      cmdKunden.Connection = Vorgabewerte.SqlConnector.GetSqlCon()
      cmdKunden.CommandType = CommandType.StoredProcedure
      cmdKunden.CommandText = "Kasse_KundenStunden"
      ' The same register number is sent as both the start and the end of the register range, so
      ' the procedure covers only this one register.
      cmdKunden.Parameters.AddWithValue("@IN_KassenNr", m_HauptForm.KassenNr)
      cmdKunden.Parameters.AddWithValue("@IN_Bis_KassenNr", m_HauptForm.KassenNr)
      cmdKunden.Parameters.AddWithValue("@IN_VonDatum", m_HauptForm.VonDatum)
      cmdKunden.Parameters.AddWithValue("@IN_BisDatum", m_HauptForm.BisDatum)

      ' Every hour is sent as InputOutput. The procedure therefore receives the current scaled
      ' value of AnzahlKunden_XX as input and writes the hour's count back into the same
      ' parameter.
      cmdKunden.Parameters.AddWithValue("@Uhr_08", AnzahlKunden_08)
      cmdKunden.Parameters("@Uhr_08").Direction = ParameterDirection.InputOutput
      cmdKunden.Parameters.AddWithValue("@Uhr_09", AnzahlKunden_09)
      cmdKunden.Parameters("@Uhr_09").Direction = ParameterDirection.InputOutput
      cmdKunden.Parameters.AddWithValue("@Uhr_10", AnzahlKunden_10)
      cmdKunden.Parameters("@Uhr_10").Direction = ParameterDirection.InputOutput
      cmdKunden.Parameters.AddWithValue("@Uhr_11", AnzahlKunden_11)
      cmdKunden.Parameters("@Uhr_11").Direction = ParameterDirection.InputOutput
      cmdKunden.Parameters.AddWithValue("@Uhr_12", AnzahlKunden_12)
      cmdKunden.Parameters("@Uhr_12").Direction = ParameterDirection.InputOutput
      cmdKunden.Parameters.AddWithValue("@Uhr_13", AnzahlKunden_13)
      cmdKunden.Parameters("@Uhr_13").Direction = ParameterDirection.InputOutput
      cmdKunden.Parameters.AddWithValue("@Uhr_14", AnzahlKunden_14)
      cmdKunden.Parameters("@Uhr_14").Direction = ParameterDirection.InputOutput
      cmdKunden.Parameters.AddWithValue("@Uhr_15", AnzahlKunden_15)
      cmdKunden.Parameters("@Uhr_15").Direction = ParameterDirection.InputOutput
      cmdKunden.Parameters.AddWithValue("@Uhr_16", AnzahlKunden_16)
      cmdKunden.Parameters("@Uhr_16").Direction = ParameterDirection.InputOutput
      cmdKunden.Parameters.AddWithValue("@Uhr_17", AnzahlKunden_17)
      cmdKunden.Parameters("@Uhr_17").Direction = ParameterDirection.InputOutput
      cmdKunden.Parameters.AddWithValue("@Uhr_18", AnzahlKunden_18)
      cmdKunden.Parameters("@Uhr_18").Direction = ParameterDirection.InputOutput
      cmdKunden.Parameters.AddWithValue("@Uhr_19", AnzahlKunden_19)
      cmdKunden.Parameters("@Uhr_19").Direction = ParameterDirection.InputOutput
      cmdKunden.Parameters.AddWithValue("@Uhr_20", AnzahlKunden_20)
      cmdKunden.Parameters("@Uhr_20").Direction = ParameterDirection.InputOutput

      ' The output values of the parameters can be read only after execution, which is why all
      ' reads come after this call.
      cmdKunden.ExecuteNonQuery()

      ' The raw count reaches AnzahlKunden_08_Wert through the ByRef argument. Because VB copies a
      ' property passed ByRef back through its setter when the call returns, both
      ' AnzahlKunden_08_Wert and AnzahlKunden_08 raise PropertyChanged. The same applies to every
      ' hour below.
      AnzahlKunden_08 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_08").Value), AnzahlKunden_08_Wert)
      AnzahlKunden_09 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_09").Value), AnzahlKunden_09_Wert)
      AnzahlKunden_10 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_10").Value), AnzahlKunden_10_Wert)
      AnzahlKunden_11 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_11").Value), AnzahlKunden_11_Wert)
      AnzahlKunden_12 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_12").Value), AnzahlKunden_12_Wert)
      AnzahlKunden_13 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_13").Value), AnzahlKunden_13_Wert)
      AnzahlKunden_14 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_14").Value), AnzahlKunden_14_Wert)
      AnzahlKunden_15 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_15").Value), AnzahlKunden_15_Wert)
      AnzahlKunden_16 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_16").Value), AnzahlKunden_16_Wert)
      AnzahlKunden_17 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_17").Value), AnzahlKunden_17_Wert)
      AnzahlKunden_18 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_18").Value), AnzahlKunden_18_Wert)
      AnzahlKunden_19 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_19").Value), AnzahlKunden_19_Wert)
      AnzahlKunden_20 = KundenStundenWertBerechnen(UtilInt.NZ(cmdKunden.Parameters("@Uhr_20").Value), AnzahlKunden_20_Wert)
    Catch ex As Exception
      ' Any failure, including a timeout, is only shown in a message box. Hours already assigned
      ' keep their new values and the rest keep their old ones.
      MsgBox(ex.ToString)
    End Try
  End Sub

  ''' <summary>
  ''' Turns one hour's customer count into a capped display value relative to the period total, and
  ''' hands the raw count back through FeldEffektivWert.
  ''' </summary>
  Private Function KundenStundenWertBerechnen(ByVal KundenStunde As Int32, ByRef FeldEffektivWert As Int32) As Int32
    Try
      Dim IntVerhältnisWert As Integer = 0
      Const intKundeSollWert As Integer = 3
      Const intMaxWert As Integer = 200

      ' The raw count is written before any arithmetic, so the caller gets it back even when the
      ' calculation below throws and 0 is returned.
      FeldEffektivWert = KundenStunde

      ' With no customers in the hour, or Anzahl_Kunden at zero, the value stays 0, which also
      ' avoids dividing by zero.
      If KundenStunde > 0 AndAlso Anzahl_Kunden > 0 Then
        ' Example: 12 customers in the hour out of 80 in the period gives 12*100/80 = 15, which
        ' Int keeps as 15, and 15*3 = 45. The integer product KundenStunde*100 overflows only for
        ' counts above about 21 million, and that lands in the Catch.
        IntVerhältnisWert = Int((KundenStunde * 100) / Anzahl_Kunden) * intKundeSollWert
      End If

      ' Clamps the result to at most 200. Example: 70 of 100 customers gives 70*3 = 210, which is
      ' returned as 200. Any share above 66 percent ends up at the cap.
      If IntVerhältnisWert > intMaxWert Then
        IntVerhältnisWert = intMaxWert
      End If

      Return IntVerhältnisWert
    Catch ex As Exception
      ' On failure the caller gets 0 for the hour, but FeldEffektivWert already holds the raw
      ' count.
      MsgBox(ex.ToString)
      Return 0
    End Try
  End Function

#Region "Properties"
  '----------------------------------------------------------------------------------------------------
  Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
  ''' <summary>
  ''' Single place every setter goes through to raise the interface event. The name passed must
  ''' match the property name exactly, or a binding will not refresh.
  ''' </summary>
  Friend Sub PropertyChanged(ByVal Name As String)
    RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
  End Sub
  '----------------------------------------------------------------------------------------------------

  Private m_AnzahlKunden_08_Wert As Int32
  ''' <summary>
  ''' The thirteen AnzahlKunden_XX_Wert properties for 08 to 20 hold the raw customer count per
  ''' hour. KundenStundenWertBerechnen writes them through its ByRef argument.
  ''' </summary>
  Public Property AnzahlKunden_08_Wert() As Int32
    Get
      Return m_AnzahlKunden_08_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_08_Wert = value
      PropertyChanged("AnzahlKunden_08_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_09_Wert As Int32
  Public Property AnzahlKunden_09_Wert() As Int32
    Get
      Return m_AnzahlKunden_09_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_09_Wert = value
      PropertyChanged("AnzahlKunden_09_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_10_Wert As Int32
  Public Property AnzahlKunden_10_Wert() As Int32
    Get
      Return m_AnzahlKunden_10_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_10_Wert = value
      PropertyChanged("AnzahlKunden_10_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_11_Wert As Int32
  Public Property AnzahlKunden_11_Wert() As Int32
    Get
      Return m_AnzahlKunden_11_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_11_Wert = value
      PropertyChanged("AnzahlKunden_11_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_12_Wert As Int32
  Public Property AnzahlKunden_12_Wert() As Int32
    Get
      Return m_AnzahlKunden_12_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_12_Wert = value
      PropertyChanged("AnzahlKunden_12_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_13_Wert As Int32
  Public Property AnzahlKunden_13_Wert() As Int32
    Get
      Return m_AnzahlKunden_13_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_13_Wert = value
      PropertyChanged("AnzahlKunden_13_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_14_Wert As Int32
  Public Property AnzahlKunden_14_Wert() As Int32
    Get
      Return m_AnzahlKunden_14_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_14_Wert = value
      PropertyChanged("AnzahlKunden_14_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_15_Wert As Int32
  Public Property AnzahlKunden_15_Wert() As Int32
    Get
      Return m_AnzahlKunden_15_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_15_Wert = value
      PropertyChanged("AnzahlKunden_15_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_16_Wert As Int32
  Public Property AnzahlKunden_16_Wert() As Int32
    Get
      Return m_AnzahlKunden_16_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_16_Wert = value
      PropertyChanged("AnzahlKunden_16_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_17_Wert As Int32
  Public Property AnzahlKunden_17_Wert() As Int32
    Get
      Return m_AnzahlKunden_17_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_17_Wert = value
      PropertyChanged("AnzahlKunden_17_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_18_Wert As Int32
  Public Property AnzahlKunden_18_Wert() As Int32
    Get
      Return m_AnzahlKunden_18_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_18_Wert = value
      PropertyChanged("AnzahlKunden_18_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_19_Wert As Int32
  Public Property AnzahlKunden_19_Wert() As Int32
    Get
      Return m_AnzahlKunden_19_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_19_Wert = value
      PropertyChanged("AnzahlKunden_19_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_20_Wert As Int32
  Public Property AnzahlKunden_20_Wert() As Int32
    Get
      Return m_AnzahlKunden_20_Wert
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_20_Wert = value
      PropertyChanged("AnzahlKunden_20_Wert")
    End Set
  End Property

  Private m_AnzahlKunden_08 As Int32
  ''' <summary>
  ''' The thirteen AnzahlKunden_XX properties for 08 to 20 hold the scaled value from 0 to 200 per
  ''' hour. Their current values are also sent to the stored procedure as inputs before being
  ''' overwritten.
  ''' </summary>
  Public Property AnzahlKunden_08() As Int32
    Get
      Return m_AnzahlKunden_08
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_08 = value
      PropertyChanged("AnzahlKunden_08")
    End Set
  End Property

  Private m_AnzahlKunden_09 As Int32
  Public Property AnzahlKunden_09() As Int32
    Get
      Return m_AnzahlKunden_09
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_09 = value
      PropertyChanged("AnzahlKunden_09")
    End Set
  End Property

  Private m_AnzahlKunden_10 As Int32
  Public Property AnzahlKunden_10() As Int32
    Get
      Return m_AnzahlKunden_10
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_10 = value
      PropertyChanged("AnzahlKunden_10")
    End Set
  End Property

  Private m_AnzahlKunden_11 As Int32
  Public Property AnzahlKunden_11() As Int32
    Get
      Return m_AnzahlKunden_11
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_11 = value
      PropertyChanged("AnzahlKunden_11")
    End Set
  End Property

  Private m_AnzahlKunden_12 As Int32
  Public Property AnzahlKunden_12() As Int32
    Get
      Return m_AnzahlKunden_12
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_12 = value
      PropertyChanged("AnzahlKunden_12")
    End Set
  End Property

  Private m_AnzahlKunden_13 As Int32
  Public Property AnzahlKunden_13() As Int32
    Get
      Return m_AnzahlKunden_13
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_13 = value
      PropertyChanged("AnzahlKunden_13")
    End Set
  End Property

  Private m_AnzahlKunden_14 As Int32
  Public Property AnzahlKunden_14() As Int32
    Get
      Return m_AnzahlKunden_14
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_14 = value
      PropertyChanged("AnzahlKunden_14")
    End Set
  End Property

  Private m_AnzahlKunden_15 As Int32
  Public Property AnzahlKunden_15() As Int32
    Get
      Return m_AnzahlKunden_15
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_15 = value
      PropertyChanged("AnzahlKunden_15")
    End Set
  End Property

  Private m_AnzahlKunden_16 As Int32
  Public Property AnzahlKunden_16() As Int32
    Get
      Return m_AnzahlKunden_16
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_16 = value
      PropertyChanged("AnzahlKunden_16")
    End Set
  End Property

  Private m_AnzahlKunden_17 As Int32
  Public Property AnzahlKunden_17() As Int32
    Get
      Return m_AnzahlKunden_17
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_17 = value
      PropertyChanged("AnzahlKunden_17")
    End Set
  End Property

  Private m_AnzahlKunden_18 As Int32
  Public Property AnzahlKunden_18() As Int32
    Get
      Return m_AnzahlKunden_18
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_18 = value
      PropertyChanged("AnzahlKunden_18")
    End Set
  End Property

  Private m_AnzahlKunden_19 As Int32
  Public Property AnzahlKunden_19() As Int32
    Get
      Return m_AnzahlKunden_19
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_19 = value
      PropertyChanged("AnzahlKunden_19")
    End Set
  End Property

  Private m_AnzahlKunden_20 As Int32
  Public Property AnzahlKunden_20() As Int32
    Get
      Return m_AnzahlKunden_20
    End Get
    Set(ByVal value As Int32)
      m_AnzahlKunden_20 = value
      PropertyChanged("AnzahlKunden_20")
    End Set
  End Property

  Private m_Einzahlungen As Double
  Public Property Einzahlungen() As Double
    Get
      Return m_Einzahlungen
    End Get
    Set(ByVal value As Double)
      m_Einzahlungen = value
      PropertyChanged("Einzahlungen")
    End Set
  End Property

  Private m_Auszahlungen As Double
  Public Property Auszahlungen() As Double
    Get
      Return m_Auszahlungen
    End Get
    Set(ByVal value As Double)
      m_Auszahlungen = value
      PropertyChanged("Auszahlungen")
    End Set
  End Property

  ''' <summary>
  ''' This backing field and the next two are declared without a type, so they are Object holding a
  ''' Double. Unlike most properties here, these three setters raise no PropertyChanged.
  ''' </summary>
  Private m_Auszahlungen_Ohne
  Public Property Auszahlungen_Ohne() As Double
    Get
      Return m_Auszahlungen_Ohne
    End Get
    Set(ByVal value As Double)
      m_Auszahlungen_Ohne = value
    End Set
  End Property

  Private m_Auszahlungen_Voll
  Public Property Auszahlungen_Voll() As Double
    Get
      Return m_Auszahlungen_Voll
    End Get
    Set(ByVal value As Double)
      m_Auszahlungen_Voll = value
    End Set
  End Property

  Private m_Auszahlungen_Halb
  Public Property Auszahlungen_Halb() As Double
    Get
      Return m_Auszahlungen_Halb
    End Get
    Set(ByVal value As Double)
      m_Auszahlungen_Halb = value
    End Set
  End Property

  Private m_Gutscheine As Double
  Public Property Gutscheine() As Double
    Get
      Return m_Gutscheine
    End Get
    Set(ByVal value As Double)
      m_Gutscheine = value
      PropertyChanged("Gutscheine")
    End Set
  End Property

  Private m_Gutschriften As Double
  Public Property Gutschriften() As Double
    Get
      Return m_Gutschriften
    End Get
    Set(ByVal value As Double)
      m_Gutschriften = value
      PropertyChanged("Gutschriften")
    End Set
  End Property

  Private m_Rechnungen As Double
  Public Property Rechnungen() As Double
    Get
      Return m_Rechnungen
    End Get
    Set(ByVal value As Double)
      m_Rechnungen = value
      PropertyChanged("Rechnungen")
    End Set
  End Property

  Private m_Lieferscheine As Double
  Public Property Lieferscheine() As Double
    Get
      Return m_Lieferscheine
    End Get
    Set(ByVal value As Double)
      m_Lieferscheine = value
      PropertyChanged("Lieferscheine")
    End Set
  End Property

  ''' <summary>
  ''' The three RabattBetrag properties begin with a non-ASCII letter. Binding paths and
  ''' PropertyChanged names must use exactly this spelling, while the AbschlussDaten kinds that feed
  ''' them use a plain R.
  ''' </summary>
  Private m_ŔabattBetrag_Voll As Double
  Public Property ŔabattBetrag_Voll() As Double
    Get
      Return m_ŔabattBetrag_Voll
    End Get
    Set(ByVal value As Double)
      m_ŔabattBetrag_Voll = value
      PropertyChanged("ŔabattBetrag_Voll")
    End Set
  End Property

  Private m_ŔabattBetrag_Halb As Double
  Public Property ŔabattBetrag_Halb() As Double
    Get
      Return m_ŔabattBetrag_Halb
    End Get
    Set(ByVal value As Double)
      m_ŔabattBetrag_Halb = value
      PropertyChanged("ŔabattBetrag_Halb")
    End Set
  End Property

  Private m_ŔabattBetrag_Ohne As Double
  Public Property ŔabattBetrag_Ohne() As Double
    Get
      Return m_ŔabattBetrag_Ohne
    End Get
    Set(ByVal value As Double)
      m_ŔabattBetrag_Ohne = value
      PropertyChanged("ŔabattBetrag_Ohne")
    End Set
  End Property

  Private m_Artikel_Voll As Double
  Public Property Artikel_Voll() As Double
    Get
      Return m_Artikel_Voll
    End Get
    Set(ByVal value As Double)
      m_Artikel_Voll = value
      PropertyChanged("Artikel_Voll")
    End Set
  End Property

  Private m_Artikel_Halb As Double
  Public Property Artikel_Halb() As Double
    Get
      Return m_Artikel_Halb
    End Get
    Set(ByVal value As Double)
      m_Artikel_Halb = value
      PropertyChanged("Artikel_Halb")
    End Set
  End Property

  Private m_Artikel_Ohne As Double
  Public Property Artikel_Ohne() As Double
    Get
      Return m_Artikel_Ohne
    End Get
    Set(ByVal value As Double)
      m_Artikel_Ohne = value
      PropertyChanged("Artikel_Ohne")
    End Set
  End Property

  ''' <summary>
  ''' Period customer total. Werte_Ermitteln uses it as the divisor for Umsatz_Kunden, and
  ''' KundenStundenWertBerechnen uses it for the hourly scaling.
  ''' </summary>
  Private m_Anzahl_Kunden As Int32
  Public Property Anzahl_Kunden() As Int32
    Get
      Return m_Anzahl_Kunden
    End Get
    Set(ByVal value As Int32)
      m_Anzahl_Kunden = UtilInt.NZ(value, 0)
      PropertyChanged("Anzahl_Kunden")
    End Set
  End Property

  Private m_Umsatz_Kunden As Double
  Public Property Umsatz_Kunden() As Double
    Get
      Return m_Umsatz_Kunden
    End Get
    Set(ByVal value As Double)
      m_Umsatz_Kunden = value
      PropertyChanged("Umsatz_Kunden")
    End Set
  End Property

  Private m_Umsatz_Laden As Double
  Public Property Umsatz_Laden() As Double
    Get
      Return m_Umsatz_Laden
    End Get
    Set(ByVal value As Double)
      m_Umsatz_Laden = value
      PropertyChanged("Umsatz_Laden")
    End Set
  End Property

  Private m_Umsatz_Besorgung As Double
  Public Property Umsatz_Besorgung() As Double
    Get
      Return m_Umsatz_Besorgung
    End Get
    Set(ByVal value As Double)
      m_Umsatz_Besorgung = value
      PropertyChanged("Umsatz_Besorgung")
    End Set
  End Property

  ''' <summary>
  ''' Written by Werte_Ermitteln as Umsatz_Laden plus Umsatz_Besorgung, not read from the data
  ''' source directly.
  ''' </summary>
  Private m_Umsatz_Gesamt As Double
  Public Property Umsatz_Gesamt() As Double
    Get
      Return m_Umsatz_Gesamt
    End Get
    Set(ByVal value As Double)
      m_Umsatz_Gesamt = value
      PropertyChanged("Umsatz_Gesamt")
    End Set
  End Property
#End Region

  ''' <summary>
  ''' Aktuelle_Woche, Aktueller_Monat and Aktuelles_Jahr are written only inside the MitStatistik
  ''' branch of Werte_Ermitteln. When that flag is off they keep whatever they held before.
  ''' </summary>
  Private m_Aktuelle_Woche As Double
  Public Property Aktuelle_Woche() As Double
    Get
      Return m_Aktuelle_Woche
    End Get
    Set(ByVal value As Double)
      m_Aktuelle_Woche = value
      PropertyChanged("Aktuelle_Woche")
    End Set
  End Property

  Private m_Aktueller_Monat As Double
  Public Property Aktueller_Monat() As Double
    Get
      Return m_Aktueller_Monat
    End Get
    Set(ByVal value As Double)
      m_Aktueller_Monat = value
      PropertyChanged("Aktueller_Monat")
    End Set
  End Property

  Private m_Aktuelles_Jahr As Double
  Public Property Aktuelles_Jahr() As Double
    Get
      Return m_Aktuelles_Jahr
    End Get
    Set(ByVal value As Double)
      m_Aktuelles_Jahr = value
      PropertyChanged("Aktuelles_Jahr")
    End Set
  End Property

  ''' <summary>
  ''' Written by Berechne_LetzteWoche, which sets it to 0 when MitStatistik is off. The other two
  ''' prior-year properties below behave the same way with their own Berechne method.
  ''' </summary>
  Private m_VorJahr_Woche As Double
  Public Property VorJahr_Woche() As Double
    Get
      Return m_VorJahr_Woche
    End Get
    Set(ByVal value As Double)
      m_VorJahr_Woche = value
      PropertyChanged("VorJahr_Woche")
    End Set
  End Property

  Private m_VorJahr_Monat As Double
  Public Property VorJahr_Monat() As Double
    Get
      Return m_VorJahr_Monat
    End Get
    Set(ByVal value As Double)
      m_VorJahr_Monat = value
      PropertyChanged("VorJahr_Monat")
    End Set
  End Property

  Private m_Letztes_Jahr As Double
  Public Property Letztes_Jahr() As Double
    Get
      Return m_Letztes_Jahr
    End Get
    Set(ByVal value As Double)
      m_Letztes_Jahr = value
      PropertyChanged("Letztes_Jahr")
    End Set
  End Property

  ''' <summary>
  ''' The six HinterGrund properties hold a color name as a string. Init sets each of them to
  ''' "LightGray", and nothing else in this class changes them.
  ''' </summary>
  Private m_HinterGrund_Akt_Woche As String
  Public Property HinterGrund_Akt_Woche() As String
    Get
      Return m_HinterGrund_Akt_Woche
    End Get
    Set(ByVal value As String)
      m_HinterGrund_Akt_Woche = value
      PropertyChanged("HinterGrund_Akt_Woche")
    End Set
  End Property

  Private m_HinterGrund_Vor_Woche As String
  Public Property HinterGrund_Vor_Woche() As String
    Get
      Return m_HinterGrund_Vor_Woche
    End Get
    Set(ByVal value As String)
      m_HinterGrund_Vor_Woche = value
      PropertyChanged("HinterGrund_Vor_Woche")
    End Set
  End Property

  Private m_HinterGrund_Akt_Monat As String
  Public Property HinterGrund_Akt_Monat() As String
    Get
      Return m_HinterGrund_Akt_Monat
    End Get
    Set(ByVal value As String)
      m_HinterGrund_Akt_Monat = value
      PropertyChanged("HinterGrund_Akt_Monat")
    End Set
  End Property

  Private m_HinterGrund_Vor_Monat As String
  Public Property HinterGrund_Vor_Monat() As String
    Get
      Return m_HinterGrund_Vor_Monat
    End Get
    Set(ByVal value As String)
      m_HinterGrund_Vor_Monat = value
      PropertyChanged("HinterGrund_Vor_Monat")
    End Set
  End Property

  Private m_HinterGrund_Akt_Jahr As String
  Public Property HinterGrund_Akt_Jahr() As String
    Get
      Return m_HinterGrund_Akt_Jahr
    End Get
    Set(ByVal value As String)
      m_HinterGrund_Akt_Jahr = value
      PropertyChanged("HinterGrund_Akt_Jahr")
    End Set
  End Property

  Private m_HinterGrund_Vor_Jahr As String
  Public Property HinterGrund_Vor_Jahr() As String
    Get
      Return m_HinterGrund_Vor_Jahr
    End Get
    Set(ByVal value As String)
      m_HinterGrund_Vor_Jahr = value
      PropertyChanged("HinterGrund_Vor_Jahr")
    End Set
  End Property

  ''' <summary>
  ''' Label text follows the global week flag. UmsatzLetzteWocheToggle raises the change
  ''' notification for it by name, since this property has no setter.
  ''' </summary>
  Public ReadOnly Property lblAbschluss_LetzteWoche() As String
    Get
      If VorgabenVerwalten.globalVorgaben().Abschluss_Berechnung_Woche_Gesamt = True Then
        Return "Vorjahres Woche (gesamt)"
      Else
        Return "Vorjahres Woche"
      End If
    End Get
  End Property

  Public ReadOnly Property lblAbschluss_LetztenMonat() As String
    Get
      If VorgabenVerwalten.globalVorgaben().Abschluss_Berechnung_Monat_Gesamt = True Then
        Return "Vorjahres Monat (gesamt)"
      Else
        Return "Vorjahres Monat"
      End If
    End Get
  End Property

  Public ReadOnly Property lblAbschluss_LetztesJahr() As String
    Get
      If VorgabenVerwalten.globalVorgaben().Abschluss_Berechnung_Jahr_Gesamt = True Then
        Return "Letztes Jahr (gesamt)"
      Else
        Return "Letztes Jahr"
      End If
    End Get
  End Property

  ''' <summary>
  ''' Sets the starting background color of all six comparison fields. It runs once from the
  ''' constructor.
  ''' </summary>
  Private Sub Init()
    Me.HinterGrund_Akt_Jahr = "LightGray"
    Me.HinterGrund_Akt_Monat = "LightGray"
    Me.HinterGrund_Akt_Woche = "LightGray"
    Me.HinterGrund_Vor_Jahr = "LightGray"
    Me.HinterGrund_Vor_Monat = "LightGray"
    Me.HinterGrund_Vor_Woche = "LightGray"
  End Sub

  ''' <summary>
  ''' Fills Letztes_Jahr with the total turnover from the start of the "Letztes Jahr" range. The end
  ''' is either the range's own end or WerkTagImLetztenJahr for the current time, depending on the
  ''' global year flag.
  ''' </summary>
  Public Sub Berechne_LetztesJahr(ByVal objBerechnungen As AbschlussDaten)
    If m_HauptForm.MitStatistik = True Then
      ' A caller-supplied object is reused as it is, keeping its register and payment type. Only
      ' its two dates are overwritten, and the caller sees that change afterwards.
      If objBerechnungen Is Nothing Then
        objBerechnungen = New AbschlussDaten()
        objBerechnungen.KassenNr = m_HauptForm.KassenNr
        objBerechnungen.ZahlungsArt = -1
      End If

      Dim objtmpDatum As DateRange = UtilDate.GetEingrenzung("Letztes Jahr")
      objBerechnungen.Von_Datum = objtmpDatum.Von
      ' When the flag is set, the whole range is counted. When it is not, the comparison stops at
      ' the date WerkTagImLetztenJahr returns for Now.
      If VorgabenVerwalten.globalVorgaben().Abschluss_Berechnung_Jahr_Gesamt = True Then
        objBerechnungen.Bis_Datum = objtmpDatum.Bis
      Else
        objBerechnungen.Bis_Datum = WerkTagImLetztenJahr(Now)
      End If

      Me.Letztes_Jahr = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Umsatz_Gesamt)
    Else
      ' With statistics disabled on the form, the figure is reset to 0 instead of being left
      ' stale.
      Me.Letztes_Jahr = 0
    End If
  End Sub

  ''' <summary>
  ''' Same steps as Berechne_LetztesJahr, using the "Vorjahr Monat" range and the month flag, and
  ''' writing VorJahr_Monat.
  ''' </summary>
  Public Sub Berechne_LetztenMonat(ByVal objBerechnungen As AbschlussDaten)
    If m_HauptForm.MitStatistik = True Then
      If objBerechnungen Is Nothing Then
        objBerechnungen = New AbschlussDaten()
        objBerechnungen.KassenNr = m_HauptForm.KassenNr
        objBerechnungen.ZahlungsArt = -1
      End If


      Dim objtmpDatum As DateRange = UtilDate.GetEingrenzung("Vorjahr Monat")
      objBerechnungen.Von_Datum = objtmpDatum.Von
      If VorgabenVerwalten.globalVorgaben().Abschluss_Berechnung_Monat_Gesamt = True Then
        objBerechnungen.Bis_Datum = objtmpDatum.Bis
      Else
        objBerechnungen.Bis_Datum = WerkTagImLetztenJahr(Now)
      End If

      Me.VorJahr_Monat = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Umsatz_Gesamt)
    Else
      Me.VorJahr_Monat = 0
    End If
  End Sub

  ''' <summary>
  ''' Same steps as Berechne_LetztesJahr, using the "Vorjahr Woche" range and the week flag, and
  ''' writing VorJahr_Woche.
  ''' </summary>
  Public Sub Berechne_LetzteWoche(ByVal objBerechnungen As AbschlussDaten)
    If m_HauptForm.MitStatistik = True Then
      If objBerechnungen Is Nothing Then
        objBerechnungen = New AbschlussDaten()
        objBerechnungen.KassenNr = m_HauptForm.KassenNr
        objBerechnungen.ZahlungsArt = -1
      End If

      Dim objtmpDatum As DateRange = UtilDate.GetEingrenzung("Vorjahr Woche")
      objBerechnungen.Von_Datum = objtmpDatum.Von
      If VorgabenVerwalten.globalVorgaben().Abschluss_Berechnung_Woche_Gesamt = True Then
        objBerechnungen.Bis_Datum = objtmpDatum.Bis
      Else
        objBerechnungen.Bis_Datum = WerkTagImLetztenJahr(Now)
      End If

      Me.VorJahr_Woche = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Umsatz_Gesamt)
    Else
      Me.VorJahr_Woche = 0
    End If
  End Sub

  ''' <summary>
  ''' Recomputes every figure of the closing view. First come the period totals for the form's date
  ''' range. Then, if statistics are enabled, come the current and prior-year comparisons. Last is
  ''' the hourly customer breakdown.
  ''' </summary>
  Public Sub Werte_Ermitteln()
    Try
      Dim objDatum As DateRange
      Dim objBerechnungen As AbschlussDaten

      objBerechnungen = New AbschlussDaten()
      objBerechnungen.KassenNr = m_HauptForm.KassenNr
      objBerechnungen.ZahlungsArt = -1
      ' All period figures up to Umsatz_Gesamt are read with the form's own date range, before the
      ' comparison blocks below move the dates.
      objBerechnungen.Von_Datum = m_HauptForm.VonDatum
      objBerechnungen.Bis_Datum = m_HauptForm.BisDatum

      Me.Rechnungen = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Rechnungen)
      Me.Einzahlungen = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Einzahlung)
      Me.Auszahlungen = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Auszahlung)
      Me.Auszahlungen_Halb = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Auszahlung_HalbeMwst)
      Me.Auszahlungen_Voll = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Auszahlung_VolleMwst)
      Me.Auszahlungen_Ohne = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Auszahlung_OhneMwst)
      Me.Gutscheine = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Gutschein)
      Me.Gutschriften = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Gutschrift)

      ' The property names do not match the data kinds: Artikel_Voll comes from Artikel,
      ' Artikel_Halb from Bücher and Artikel_Ohne from OhneMwst.
      Me.Artikel_Voll = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Artikel)
      Me.Artikel_Halb = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Bücher)
      Me.Artikel_Ohne = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.OhneMwst)

      ' Converted with CInt because Anzahl_Kunden is Int32. It is set here, before
      ' KundenVerlaufBerechnen runs, because the hourly scaling divides by it.
      Me.Anzahl_Kunden = CInt(objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Kunden_Anzahl))
      Me.Umsatz_Laden = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Umsatz_Laden)

      Me.ŔabattBetrag_Voll = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.RabattBetrag_Voll)
      Me.ŔabattBetrag_Halb = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.RabattBetrag_Halb)
      Me.ŔabattBetrag_Ohne = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.RabattBetrag_Ohne)

      Dim blnMitRabatt As Boolean = True

      Me.Umsatz_Besorgung = objBerechnungen.Get_BesorgungsUmsatz(AbschlussDaten.eUmsatzArt.Kasse)
      ' The total is derived locally from the shop turnover and the Besorgung turnover for Kasse.
      Me.Umsatz_Gesamt = Me.Umsatz_Laden + Me.Umsatz_Besorgung

      ' The average is calculated only when neither the customer count nor the total is reported
      ' empty by UtilInt.NumLeer. Example: a total of 1500 over 60 customers gives Umsatz_Kunden =
      ' 25. Otherwise it is set to 0.
      If UtilInt.NumLeer(Me.Anzahl_Kunden) = False AndAlso UtilInt.NumLeer(Me.Umsatz_Gesamt) = False Then
        Me.Umsatz_Kunden = Me.Umsatz_Gesamt / Me.Anzahl_Kunden
      Else
        Me.Umsatz_Kunden = 0
      End If

      ' Each comparison block below overwrites both Von_Datum and Bis_Datum before querying. It
      ' therefore does not matter that the Berechne method called just before it has changed the
      ' dates of the shared object.
      If m_HauptForm.MitStatistik = True Then
        objDatum = UtilDate.GetEingrenzung("Aktuelle Woche")
        objBerechnungen.Von_Datum = objDatum.Von
        objBerechnungen.Bis_Datum = objDatum.Bis
        Me.Aktuelle_Woche = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Umsatz_Gesamt)

        ' Passing the shared object keeps its register number and ZahlungsArt -1, and
        ' Berechne_LetzteWoche replaces only its dates.
        Call Berechne_LetzteWoche(objBerechnungen)

        'Aktueller Monat
        objDatum = UtilDate.GetEingrenzung("Aktueller Monat")
        objBerechnungen.Von_Datum = objDatum.Von
        objBerechnungen.Bis_Datum = objDatum.Bis
        Me.Aktueller_Monat = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Umsatz_Gesamt)

        Call Berechne_LetztenMonat(objBerechnungen)

        'Aktuelles Jahr
        objDatum = UtilDate.GetEingrenzung("Aktuelles Jahr")
        objBerechnungen.Von_Datum = objDatum.Von
        objBerechnungen.Bis_Datum = objDatum.Bis
        Me.Aktuelles_Jahr = objBerechnungen.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Umsatz_Gesamt)

        Call Berechne_LetztesJahr(objBerechnungen)
      End If


      ' Runs last and uses the form's dates directly rather than objBerechnungen, whose dates may
      ' have been moved by the comparison blocks. It relies on Anzahl_Kunden set above.
      KundenVerlaufBerechnen()

    Catch ex As Exception
      ' A failure at any step ends the run with a message box. Properties set before the failure
      ' keep their new values and the later ones keep their old values.
      MsgBox(ex.ToString)
    End Try
  End Sub

  ''' <summary>
  ''' Source of the register number, date range and MitStatistik flag for every calculation. It is
  ''' set only in the constructor, so passing Nothing there makes the first calculation throw.
  ''' </summary>
  Private Property m_HauptForm As IAbschlussForm

  ''' <summary>
  ''' Stores the form before Init runs. No data is loaded here, so the figures stay at their
  ''' defaults until Werte_Ermitteln or a Toggle method is called.
  ''' </summary>
  Public Sub New(ByVal HauptForm As IAbschlussForm)
    m_HauptForm = HauptForm
    Init()
  End Sub
End Class
