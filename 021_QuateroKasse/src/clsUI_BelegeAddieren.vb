' Backs a view for adding up receipts. It loads receipts of the current register or of all
' registers, optionally also from a second database, and works out the change from a paid sum and
' a given amount. Setting SummeZahlungsBetrag or GegebenBetrag recalculates ZurückBetrag and sends
' the amounts to the display, and setting AlleKassen reloads the list. The constructor reads the
' main form's register number and the second connection string before Init runs, because loading
' and preselection depend on both.
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datentypen.UtilDouble
Imports System.ComponentModel
Imports System.Windows

Public Class clsUI_BelegeAddieren
    Implements INotifyPropertyChanged

    Private m_HautpForm As clsUiKasseMain
    Private m_KassenNummer As Integer
    Private m_dtBelege As System.Data.DataTable
    Private m_EvrovanVisibility As System.Windows.Visibility
    Private m_Rows_DB2 As clsDaten_Belege_Addieren_Für_Anzeige
    Private m_Rows As clsDaten_Belege_Addieren_Für_Anzeige

    ''' <summary>
    ''' The integer 10 is converted to the string "10" on return.
    ''' </summary>
    Public ReadOnly Property ZeilenHöhe As String
        Get
            Return 10
        End Get
    End Property

    Public ReadOnly Property Hintergrund_Tabelle_NotSelected As String
        Get
            Return VorgabenVerwalten.globalVorgaben.Hintergrund_Tabelle_NotSelected
        End Get
    End Property

    Public ReadOnly Property Hintergrund_Tabelle_Selected As String
        Get
            Return VorgabenVerwalten.globalVorgaben.Hintergrund_Tabelle_Selected
        End Get
    End Property

    Public ReadOnly Property Hintergrund_Tabelle As String
        Get
            Return VorgabenVerwalten.globalVorgaben.Hintergrund_Tabelle
        End Get
    End Property

    ''' <summary>
    ''' Always returns Hidden.
    ''' </summary>
    Public ReadOnly Property EvrovanVisibility As System.Windows.Visibility
        Get
            Dim BelleTra As Boolean = False
            Return Visibility.Hidden
        End Get
    End Property

    Public Property Rows_DB2 As Daten.clsDaten_Belege_Addieren_Für_Anzeige
        Get
            Return m_Rows_DB2
        End Get
        Set(value As Daten.clsDaten_Belege_Addieren_Für_Anzeige)
            m_Rows_DB2 = value
        End Set
    End Property

    Public Property Rows As Daten.clsDaten_Belege_Addieren_Für_Anzeige
        Get
            Return m_Rows
        End Get
        Set(value As Daten.clsDaten_Belege_Addieren_Für_Anzeige)
            m_Rows = value
        End Set
    End Property

    Private Property m_SummeZahlungsBetrag As Double
    ''' <summary>
    ''' Setting the paid sum recalculates the change, shows the sum on the display and pulses
    ''' GegebenFocusSetzen so the view can move focus to the given-amount field.
    ''' </summary>
    Public Property SummeZahlungsBetrag As Double
        Get
            Return m_SummeZahlungsBetrag
        End Get
        Set(value As Double)
            m_SummeZahlungsBetrag = value
            PropertyChanged("SummeZahlungsBetrag")
            Rechnen()
            DiverseFunktionen.DisplayAnzeigen_Zahlung(m_SummeZahlungsBetrag)
            FocusAufGegeben()
        End Set
    End Property

    Private m_GegebenFocusSetzen As Boolean
    Public Property GegebenFocusSetzen As Boolean
        Get
            Return m_GegebenFocusSetzen
        End Get
        Set(value As Boolean)
            m_GegebenFocusSetzen = value
            PropertyChanged("GegebenFocusSetzen")
        End Set
    End Property

    ''' <summary>
    ''' Setting False and then True raises two notifications and guarantees a False-to-True change,
    ''' so a binding that reacts to True fires again even when the flag was already True.
    ''' </summary>
    Private Sub FocusAufGegeben()
        GegebenFocusSetzen = False
        GegebenFocusSetzen = True
    End Sub

    Private Property m_GegebenBetrag As Double
    Public Property GegebenBetrag As Double
        Get
            Return m_GegebenBetrag
        End Get
        Set(value As Double)
            m_GegebenBetrag = value
            PropertyChanged("GegebenBetrag")
            Rechnen()
        End Set
    End Property

    Private Property m_ZurückBetrag As Double
    Public Property ZurückBetrag As Double
        Get
            Return m_ZurückBetrag
        End Get
        Set(value As Double)
            m_ZurückBetrag = value
            PropertyChanged("ZurückBetrag")
        End Set
    End Property

    Public Property AktuelleZeile As Integer
        Get
            Return m_AktuelleZeile
        End Get
        Set(value As Integer)
            m_AktuelleZeile = value
            PropertyChanged("AktuelleZeile")
        End Set
    End Property
    Private m_AktuelleZeile As Integer

    ''' <summary>
    ''' The change is the given amount minus the sum, with NZ substituting 0. For a given amount of
    ''' 50 and a sum of 37.5 the change is 12.5, and a given amount below the sum yields a negative
    ''' value. Setting ZurückBetrag raises its notification before the display is updated.
    ''' </summary>
    Private Sub Rechnen()

        ZurückBetrag = Quatero.Basis.Datentypen.UtilDouble.NZ(GegebenBetrag, 0) - Quatero.Basis.Datentypen.UtilDouble.NZ(SummeZahlungsBetrag, 0)


        DiverseFunktionen.DisplayAnzeigen_Gegeben(GegebenBetrag, ZurückBetrag)

    End Sub

    Public Property DB2Anzeigen As Windows.Visibility
        Get
            Return _DB2Anzeigen
        End Get
        Set(value As Windows.Visibility)
            _DB2Anzeigen = value
            PropertyChanged("DB2Anzeigen")
        End Set
    End Property
    Private _DB2Anzeigen As Windows.Visibility = Windows.Visibility.Collapsed

    Private m_AlleKassen As Integer
    ''' <summary>
    ''' Any nonzero value means all registers, and every assignment reloads the list at once, even
    ''' when the value is unchanged.
    ''' </summary>
    Public Property AlleKassen As Integer
        Get
            Return m_AlleKassen
        End Get
        Set(value As Integer)
            m_AlleKassen = value
            PropertyChanged("AlleKassen")
            Get_Belege()
        End Set
    End Property

    ''' <summary>
    ''' Uses the main form's position text size plus 6; for example, 14 gives 20.
    ''' </summary>
    Public ReadOnly Property TextGroesse As Integer
        Get
            Return m_HautpForm.TextGroesse_Positionen + 6
        End Get
    End Property

    ''' <summary>
    ''' Creates the row collection on first use, passing this object, then loads with the register
    ''' filter and preselects rows. When the second database is active only the first row is marked;
    ''' otherwise the first two are, each only if that many rows exist.
    ''' </summary>
    Public Sub Get_Belege()

        If Rows Is Nothing Then Rows = New clsDaten_Belege_Addieren_Für_Anzeige(Me)

        Rows.AlleKassen = (AlleKassen <> 0)
        Rows.KassenNr = m_HautpForm.KassenNr
        Rows.Get_Belege_ZumAddieren()
        If ZweiteKasseZumAddierenIstAktiv Then
            If Rows.Rows.Count > 0 Then Rows.Rows(0).Markiert = True
        Else
            If Rows.Rows.Count > 0 Then Rows.Rows(0).Markiert = True
            If Rows.Rows.Count > 1 Then Rows.Rows(1).Markiert = True
        End If
    End Sub

    ''' <summary>
    ''' Always loads across all registers into Rows.Rows_DB2, and marks its first row only when the
    ''' second database is active.
    ''' </summary>
    Public Sub Get_Belege_DB2()
        If Rows Is Nothing Then Rows = New clsDaten_Belege_Addieren_Für_Anzeige(Me)

        Rows.AlleKassen = True
        Rows.KassenNr = m_HautpForm.KassenNr
        Rows.Get_Belege_DB2_ZumAddieren()
        If ZweiteKasseZumAddierenIstAktiv Then
            If Rows.Rows_DB2.Count > 0 Then Rows.Rows_DB2(0).Markiert = True
        End If
    End Sub

    ''' <summary>
    ''' The second database is queried only when DB2Anzeigen is Visible, which the constructor sets
    ''' before calling Init.
    ''' </summary>
    Private Sub Init()
        Get_Belege()
        If DB2Anzeigen = Windows.Visibility.Visible Then Get_Belege_DB2()

    End Sub


    Public Property ZweiteKasseZumAddierenIstAktiv As Boolean

    ''' <summary>
    ''' ZweiteKasseZumAddierenIstAktiv and DB2Anzeigen both depend on whether ConnectionStringDb2 is
    ''' empty. They must be set before Init, because loading and preselection read them.
    ''' </summary>
    Public Sub New(ByVal hauptForm As clsUiKasseMain)

        m_HautpForm = hauptForm
        m_KassenNummer = m_HautpForm.KassenNr
        ZweiteKasseZumAddierenIstAktiv = Not IsStringLeer(VorgabenVerwalten.globalVorgaben.ConnectionStringDb2)
        If IsStringLeer(VorgabenVerwalten.globalVorgaben.ConnectionStringDb2) Then
            DB2Anzeigen = Windows.Visibility.Collapsed
        Else
            DB2Anzeigen = Windows.Visibility.Visible
        End If
        Init()
    End Sub

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

End Class
