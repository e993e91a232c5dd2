' Serves as the WPF view model for a register financial report: it holds many bindable totals, the
' terminal and date-time range they cover, option flags, and commands that compute, check, preview
' or print those totals. The constructor runs Init, which restores the terminal range and period
' from Daten.VorgabenVerwalten.globalVorgaben, sets the time-of-day window, creates the
' FinanzStatistik helper and, when the stored period is below eZeitraum.Eingabe, computes at once.
' Werte_Ermitteln fills the totals through one Daten.AbschlussDaten object, first across all
' payment types and then one payment type at a time. The print path reads those same properties,
' so a printed report reflects the last computation, not necessarily the range now on screen.
' Every setter announces its change through PropertyChanged so bound controls refresh.
Imports Quatero.Basis.Datentypen
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Imports Quatero.Basis.App
Imports lorreZo

''' <summary>
''' INotifyPropertyChanged is implemented through a private event with a different name, raised by
''' the public PropertyChanged method further down, so each setter reports its change by passing its
''' own name as a string.
''' </summary>
Public Class clsUIFinanzbericht
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Created in Init with a reference back to this instance, so it is Nothing until Init has run;
    ''' Werte_Ermitteln calls its KundenVerlaufBerechnen only when MitKundenaufkommen is set.
    ''' </summary>
    Public Property objStatistik As FinanzStatistik
#Region "Objekte"

#Region "Halb-Voll-Ohne"
    ''' <summary>
    ''' Expected amounts per card or transfer type, filled by Werte_Ermitteln; each comes from a
    ''' plain _Soll query or from the matching _Soll_ÜberAbschluss query, depending on the
    ''' corresponding *AusAbschluss flag.
    ''' </summary>
    Private m_Soll_Betrag_Telecash As Double
    Property Soll_Betrag_Telecash As Double
        Get
            Return m_Soll_Betrag_Telecash
        End Get
        Set(value As Double)
            m_Soll_Betrag_Telecash = value
            PropertyChanged("Soll_Betrag_Telecash")
        End Set
    End Property

    Private m_Soll_Betrag_Kredit As Double
    Property Soll_Betrag_Kredit As Double
        Get
            Return m_Soll_Betrag_Kredit
        End Get
        Set(value As Double)
            m_Soll_Betrag_Kredit = value
            PropertyChanged("Soll_Betrag_Kredit")
        End Set
    End Property

    Private m_Soll_Betrag_Maestro As Double
    Property Soll_Betrag_Maestro As Double
        Get
            Return m_Soll_Betrag_Maestro
        End Get
        Set(value As Double)
            m_Soll_Betrag_Maestro = value
            PropertyChanged("Soll_Betrag_Maestro")
        End Set
    End Property


    Private m_Soll_Betrag_LastSchrift As Double
    Property Soll_Betrag_LastSchrift As Double
        Get
            Return m_Soll_Betrag_LastSchrift
        End Get
        Set(value As Double)
            m_Soll_Betrag_LastSchrift = value
            PropertyChanged("Soll_Betrag_LastSchrift")
        End Set
    End Property


    Private m_Soll_Betrag_BücherScheck As Double
    Property Soll_Betrag_BücherScheck As Double
        Get
            Return m_Soll_Betrag_BücherScheck
        End Get
        Set(value As Double)
            m_Soll_Betrag_BücherScheck = value
            PropertyChanged("Soll_Betrag_BücherScheck")
        End Set
    End Property


    ''' <summary>
    ''' Transaction counts paired with the Soll amounts above; Werte_Ermitteln sets a count to 0
    ''' whenever its *AusAbschluss flag makes the amount come from the _ÜberAbschluss query.
    ''' </summary>
    Private m_Soll_Anz_Telecash As Integer
    Property Soll_Anz_Telecash As Integer
        Get
            Return m_Soll_Anz_Telecash
        End Get
        Set(value As Integer)
            m_Soll_Anz_Telecash = value
            PropertyChanged("Soll_Anz_Telecash")
        End Set
    End Property

    Private m_Soll_Anz_Kredit As Integer
    Property Soll_Anz_Kredit As Integer
        Get
            Return m_Soll_Anz_Kredit
        End Get
        Set(value As Integer)
            m_Soll_Anz_Kredit = value
            PropertyChanged("Soll_Anz_Kredit")
        End Set
    End Property


    Private m_Soll_Anz_Maestro As Integer
    Property Soll_Anz_Maestro As Integer
        Get
            Return m_Soll_Anz_Maestro
        End Get
        Set(value As Integer)
            m_Soll_Anz_Maestro = value
            PropertyChanged("Soll_Anz_Maestro")
        End Set
    End Property

    Private m_Soll_Anz_LastSchrift As Integer
    Property Soll_Anz_LastSchrift As Integer
        Get
            Return m_Soll_Anz_LastSchrift
        End Get
        Set(value As Integer)
            m_Soll_Anz_LastSchrift = value
            PropertyChanged("Soll_Anz_LastSchrift")
        End Set
    End Property


    Private m_Soll_Anz_BücherScheck As Integer
    Property Soll_Anz_BücherScheck As Integer
        Get
            Return m_Soll_Anz_BücherScheck
        End Get
        Set(value As Integer)
            m_Soll_Anz_BücherScheck = value
            PropertyChanged("Soll_Anz_BücherScheck")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Einzahlungen, Auszahlungen, Gutscheine and Gutschriften are queried with no payment type
    ''' set, so they span all payment types; Einzahlungen and Gutscheine feed Einnahmen_Gesamt and
    ''' Gutschriften feeds Ausgaben_Gesamt.
    ''' </summary>
    Private m_Einzahlungen As Double
    Property Einzahlungen As Double
        Get
            Return m_Einzahlungen
        End Get
        Set(value As Double)
            m_Einzahlungen = value
            PropertyChanged("Einzahlungen")
        End Set
    End Property

    Private m_Auszahlungen As Double
    Property Auszahlungen As Double
        Get
            Return m_Auszahlungen
        End Get
        Set(value As Double)
            m_Auszahlungen = value
            PropertyChanged("Auszahlungen")
        End Set
    End Property

    Private m_Gutscheine As Double
    Property Gutscheine As Double
        Get
            Return m_Gutscheine
        End Get
        Set(value As Double)
            m_Gutscheine = value
            PropertyChanged("Gutscheine")
        End Set
    End Property

    Private m_Gutschriften As Double
    Property Gutschriften As Double
        Get
            Return m_Gutschriften
        End Get
        Set(value As Double)
            m_Gutschriften = value
            PropertyChanged("Gutschriften")
        End Set
    End Property

#Region "Rechnung"
    ''' <summary>
    ''' Comes from the DatenArt_Abschluss.Rechnungen query, whereas the Voll, Halb and Ohne split
    ''' below is filled by the separate Get_RechnungsUmsätze call.
    ''' </summary>
    Private m_Rechnungen As Double
    Property Rechnungen As Double
        Get
            Return m_Rechnungen
        End Get
        Set(value As Double)
            m_Rechnungen = value
            PropertyChanged("Rechnungen")
        End Set
    End Property

    Private m_Rechnungen_Voll As Double
    Property Rechnungen_Voll As Double
        Get
            Return m_Rechnungen_Voll
        End Get
        Set(value As Double)
            m_Rechnungen_Voll = value
            PropertyChanged("Rechnungen_Voll")
        End Set
    End Property

    Private m_Rechnungen_Halb As Double
    Property Rechnungen_Halb As Double
        Get
            Return m_Rechnungen_Halb
        End Get
        Set(value As Double)
            m_Rechnungen_Halb = value
            PropertyChanged("Rechnungen_Halb")
        End Set
    End Property

    Private m_Rechnungen_Ohne As Double
    Property Rechnungen_Ohne As Double
        Get
            Return m_Rechnungen_Ohne
        End Get
        Set(value As Double)
            m_Rechnungen_Ohne = value
            PropertyChanged("Rechnungen_Ohne")
        End Set
    End Property
#End Region
#Region "Rechnung Gutschriften"
    ''' <summary>
    ''' Credit notes on invoices, split the same way and filled by the same Get_RechnungsUmsätze
    ''' call as the invoice totals.
    ''' </summary>
    Private m_Rechnung_Gutschriften_Voll As Double
    Property Rechnung_Gutschriften_Voll As Double
        Get
            Return m_Rechnung_Gutschriften_Voll
        End Get
        Set(value As Double)
            m_Rechnung_Gutschriften_Voll = value
            PropertyChanged("Rechnung_Gutschriften_Voll")
        End Set
    End Property

    Private m_Rechnung_Gutschriften_Halb As Double
    Property Rechnung_Gutschriften_Halb As Double
        Get
            Return m_Rechnung_Gutschriften_Halb
        End Get
        Set(value As Double)
            m_Rechnung_Gutschriften_Halb = value
            PropertyChanged("Rechnung_Gutschriften_Halb")
        End Set
    End Property

    Private m_Rechnung_Gutschriften_Ohne As Double
    Property Rechnung_Gutschriften_Ohne As Double
        Get
            Return m_Rechnung_Gutschriften_Ohne
        End Get
        Set(value As Double)
            m_Rechnung_Gutschriften_Ohne = value
            PropertyChanged("Rechnung_Gutschriften_Ohne")
        End Set
    End Property
#End Region

    Private m_Lieferscheine As Double
    Property Lieferscheine As Double
        Get
            Return m_Lieferscheine
        End Get
        Set(value As Double)
            m_Lieferscheine = value
            PropertyChanged("Lieferscheine")
        End Set
    End Property

#Region "Bar"
    ''' <summary>
    ''' Bar_ values repeat the six category queries with ZahlungsArt set to Bar; they are the last
    ''' block filled in Werte_Ermitteln.
    ''' </summary>
    Private m_Bar_Artikel_Voll As Double
    Property Bar_Artikel_Voll As Double
        Get
            Return m_Bar_Artikel_Voll
        End Get
        Set(value As Double)
            m_Bar_Artikel_Voll = value
            PropertyChanged("Bar_Artikel_Voll")
        End Set
    End Property

    Private m_Bar_Artikel_Halb As Double
    Property Bar_Artikel_Halb As Double
        Get
            Return m_Bar_Artikel_Halb
        End Get
        Set(value As Double)
            m_Bar_Artikel_Halb = value
            PropertyChanged("Bar_Artikel_Halb")
        End Set
    End Property

    Private m_Bar_Artikel_Ohne As Double
    Property Bar_Artikel_Ohne As Double
        Get
            Return m_Bar_Artikel_Ohne
        End Get
        Set(value As Double)
            m_Bar_Artikel_Ohne = value
            PropertyChanged("Bar_Artikel_Ohne")
        End Set
    End Property

    Private m_Bar_Rechnungen As Double
    Property Bar_Rechnungen As Double
        Get
            Return m_Bar_Rechnungen
        End Get
        Set(value As Double)
            m_Bar_Rechnungen = value
            PropertyChanged("Bar_Rechnungen")
        End Set
    End Property

    Private m_Bar_Gutscheine As Double
    Property Bar_Gutscheine As Double
        Get
            Return m_Bar_Gutscheine
        End Get
        Set(value As Double)
            m_Bar_Gutscheine = value
            PropertyChanged("Bar_Gutscheine")
        End Set
    End Property

    Private m_Bar_Gutschriften As Double
    Property Bar_Gutschriften As Double
        Get
            Return m_Bar_Gutschriften
        End Get
        Set(value As Double)
            m_Bar_Gutschriften = value
            PropertyChanged("Bar_Gutschriften")
        End Set
    End Property
#End Region
#Region "Tele"
    ''' <summary>
    ''' Tele_ values come from the block where ZahlungsArt is set to eZahlungsArten.EC.
    ''' </summary>
    Private m_Tele_Artikel_Voll As Double
    Property Tele_Artikel_Voll As Double
        Get
            Return m_Tele_Artikel_Voll
        End Get
        Set(value As Double)
            m_Tele_Artikel_Voll = value
            PropertyChanged("Tele_Artikel_Voll")
        End Set
    End Property

    Private m_Tele_Artikel_Halb As Double
    Property Tele_Artikel_Halb As Double
        Get
            Return m_Tele_Artikel_Halb
        End Get
        Set(value As Double)
            m_Tele_Artikel_Halb = value
            PropertyChanged("Tele_Artikel_Halb")
        End Set
    End Property

    Private m_Tele_Artikel_Ohne As Double
    Property Tele_Artikel_Ohne As Double
        Get
            Return m_Tele_Artikel_Ohne
        End Get
        Set(value As Double)
            m_Tele_Artikel_Ohne = value
            PropertyChanged("Tele_Artikel_Ohne")
        End Set
    End Property

    Private m_Tele_Rechnungen As Double
    Property Tele_Rechnungen As Double
        Get
            Return m_Tele_Rechnungen
        End Get
        Set(value As Double)
            m_Tele_Rechnungen = value
            PropertyChanged("Tele_Rechnungen")
        End Set
    End Property

    Private m_Tele_Gutscheine As Double
    Property Tele_Gutscheine As Double
        Get
            Return m_Tele_Gutscheine
        End Get
        Set(value As Double)
            m_Tele_Gutscheine = value
            PropertyChanged("Tele_Gutscheine")
        End Set
    End Property

    Private m_Tele_Gutschriften As Double
    Property Tele_Gutschriften As Double
        Get
            Return m_Tele_Gutschriften
        End Get
        Set(value As Double)
            m_Tele_Gutschriften = value
            PropertyChanged("Tele_Gutschriften")
        End Set
    End Property
#End Region
#Region "Kredit"
    ''' <summary>
    ''' Kredit_ values come from the block where ZahlungsArt is set to eZahlungsArten.Kreditkarte.
    ''' </summary>
    Private m_Kredit_Artikel_Voll As Double
    Property Kredit_Artikel_Voll As Double
        Get
            Return m_Kredit_Artikel_Voll
        End Get
        Set(value As Double)
            m_Kredit_Artikel_Voll = value
            PropertyChanged("Kredit_Artikel_Voll")
        End Set
    End Property

    Private m_Kredit_Artikel_Halb As Double
    Property Kredit_Artikel_Halb As Double
        Get
            Return m_Kredit_Artikel_Halb
        End Get
        Set(value As Double)
            m_Kredit_Artikel_Halb = value
            PropertyChanged("Kredit_Artikel_Halb")
        End Set
    End Property

    Private m_Kredit_Artikel_Ohne As Double
    Property Kredit_Artikel_Ohne As Double
        Get
            Return m_Kredit_Artikel_Ohne
        End Get
        Set(value As Double)
            m_Kredit_Artikel_Ohne = value
            PropertyChanged("Kredit_Artikel_Ohne")
        End Set
    End Property

    Private m_Kredit_Rechnungen As Double
    Property Kredit_Rechnungen As Double
        Get
            Return m_Kredit_Rechnungen
        End Get
        Set(value As Double)
            m_Kredit_Rechnungen = value
            PropertyChanged("Kredit_Rechnungen")
        End Set
    End Property

    Private m_Kredit_Gutscheine As Double
    Property Kredit_Gutscheine As Double
        Get
            Return m_Kredit_Gutscheine
        End Get
        Set(value As Double)
            m_Kredit_Gutscheine = value
            PropertyChanged("Kredit_Gutscheine")
        End Set
    End Property

    Private m_Kredit_Gutschriften As Double
    Property Kredit_Gutschriften As Double
        Get
            Return m_Kredit_Gutschriften
        End Get
        Set(value As Double)
            m_Kredit_Gutschriften = value
            PropertyChanged("Kredit_Gutschriften")
        End Set
    End Property


#End Region



#Region "Maestro"
    ''' <summary>
    ''' Maestro_ values come from the block where ZahlungsArt is set to eZahlungsArten.GirocardChip.
    ''' </summary>
    Private m_Maestro_Artikel_Voll As Double
    Property Maestro_Artikel_Voll As Double
        Get
            Return m_Maestro_Artikel_Voll
        End Get
        Set(value As Double)
            m_Maestro_Artikel_Voll = value
            PropertyChanged("Maestro_Artikel_Voll")
        End Set
    End Property

    Private m_Maestro_Artikel_Halb As Double
    Property Maestro_Artikel_Halb As Double
        Get
            Return m_Maestro_Artikel_Halb
        End Get
        Set(value As Double)
            m_Maestro_Artikel_Halb = value
            PropertyChanged("Maestro_Artikel_Halb")
        End Set
    End Property

    Private m_Maestro_Artikel_Ohne As Double
    Property Maestro_Artikel_Ohne As Double
        Get
            Return m_Maestro_Artikel_Ohne
        End Get
        Set(value As Double)
            m_Maestro_Artikel_Ohne = value
            PropertyChanged("Maestro_Artikel_Ohne")
        End Set
    End Property

    Private m_Maestro_Rechnungen As Double
    Property Maestro_Rechnungen As Double
        Get
            Return m_Maestro_Rechnungen
        End Get
        Set(value As Double)
            m_Maestro_Rechnungen = value
            PropertyChanged("Maestro_Rechnungen")
        End Set
    End Property

    Private m_Maestro_Gutscheine As Double
    Property Maestro_Gutscheine As Double
        Get
            Return m_Maestro_Gutscheine
        End Get
        Set(value As Double)
            m_Maestro_Gutscheine = value
            PropertyChanged("Maestro_Gutscheine")
        End Set
    End Property

    Private m_Maestro_Gutschriften As Double
    Property Maestro_Gutschriften As Double
        Get
            Return m_Maestro_Gutschriften
        End Get
        Set(value As Double)
            m_Maestro_Gutschriften = value
            PropertyChanged("Maestro_Gutschriften")
        End Set
    End Property

#End Region


    ''' <summary>
    ''' The suffixes do not match the query names: Artikel_Voll comes from the Artikel category,
    ''' Artikel_Halb from Bücher and Artikel_Ohne from OhneMwst. All three are summed into
    ''' Einnahmen_Gesamt.
    ''' </summary>
    Private m_Artikel_Voll As Double
    Property Artikel_Voll As Double
        Get
            Return m_Artikel_Voll
        End Get
        Set(value As Double)
            m_Artikel_Voll = value
            PropertyChanged("Artikel_Voll")
        End Set
    End Property

    Private m_Artikel_Halb As Double
    Property Artikel_Halb As Double
        Get
            Return m_Artikel_Halb
        End Get
        Set(value As Double)
            m_Artikel_Halb = value
            PropertyChanged("Artikel_Halb")
        End Set
    End Property

    Private m_Artikel_Ohne As Double
    Property Artikel_Ohne As Double
        Get
            Return m_Artikel_Ohne
        End Get
        Set(value As Double)
            m_Artikel_Ohne = value
            PropertyChanged("Artikel_Ohne")
        End Set
    End Property

    ''' <summary>
    ''' Filled from the Auszahlung_VolleMwst, _HalbeMwst and _OhneMwst queries and summed with
    ''' Gutschriften into Ausgaben_Gesamt.
    ''' </summary>
    Private m_Artikel_Voll_Aus As Double
    Property Artikel_Voll_Aus As Double
        Get
            Return m_Artikel_Voll_Aus
        End Get
        Set(value As Double)
            m_Artikel_Voll_Aus = value
            PropertyChanged("Artikel_Voll_Aus")
        End Set
    End Property

    Private m_Artikel_Halb_Aus As Double
    Property Artikel_Halb_Aus As Double
        Get
            Return m_Artikel_Halb_Aus
        End Get
        Set(value As Double)
            m_Artikel_Halb_Aus = value
            PropertyChanged("Artikel_Halb_Aus")
        End Set
    End Property

    Private m_Artikel_Ohne_Aus As Double
    Property Artikel_Ohne_Aus As Double
        Get
            Return m_Artikel_Ohne_Aus
        End Get
        Set(value As Double)
            m_Artikel_Ohne_Aus = value
            PropertyChanged("Artikel_Ohne_Aus")
        End Set
    End Property
    ''' <summary>
    ''' Divisor for Umsatz_Kunden; the setter passes the value through UtilInt.NZ with 0 as the
    ''' fallback before storing it.
    ''' </summary>
    Private m_Anzahl_Kunden As Integer
    Property Anzahl_Kunden As Integer
        Get
            Return m_Anzahl_Kunden
        End Get
        Set(value As Integer)
            m_Anzahl_Kunden = UtilInt.NZ(value, 0)
            PropertyChanged("Anzahl_Kunden")
        End Set
    End Property


    ''' <summary>
    ''' Average turnover per customer, set from Umsatz_Gesamt / Anzahl_Kunden in Werte_Ermitteln, or
    ''' 0 when either operand is empty.
    ''' </summary>
    Private m_Umsatz_Kunden As Double
    Property Umsatz_Kunden As Double
        Get
            Return m_Umsatz_Kunden
        End Get
        Set(value As Double)
            m_Umsatz_Kunden = value
            PropertyChanged("Umsatz_Kunden")
        End Set
    End Property

    Private m_Umsatz_Laden As Double
    Property Umsatz_Laden As Double
        Get
            Return m_Umsatz_Laden
        End Get
        Set(value As Double)
            m_Umsatz_Laden = value
            PropertyChanged("Umsatz_Laden")
        End Set
    End Property

    Private m_Umsatz_Besorgung As Double
    Property Umsatz_Besorgung As Double
        Get
            Return m_Umsatz_Besorgung
        End Get
        Set(value As Double)
            m_Umsatz_Besorgung = value
            PropertyChanged("Umsatz_Besorgung")
        End Set
    End Property

    ''' <summary>
    ''' Derived in Werte_Ermitteln as Umsatz_Laden + Umsatz_Besorgung, so both must be filled first.
    ''' </summary>
    Private m_Umsatz_Gesamt As Double
    Property Umsatz_Gesamt As Double
        Get
            Return m_Umsatz_Gesamt
        End Get
        Set(value As Double)
            m_Umsatz_Gesamt = value
            PropertyChanged("Umsatz_Gesamt")
        End Set
    End Property


    ''' <summary>
    ''' Derived, not queried: Artikel_Voll + Artikel_Halb + Artikel_Ohne + Gutscheine + Rechnungen +
    ''' Einzahlungen. For example 100 + 20 + 5 + 10 + 30 + 15 gives 180.
    ''' </summary>
    Private m_Einnahmen_Gesamt As Double
    Property Einnahmen_Gesamt As Double
        Get
            Return m_Einnahmen_Gesamt
        End Get
        Set(value As Double)
            m_Einnahmen_Gesamt = value
            PropertyChanged("Einnahmen_Gesamt")
        End Set
    End Property

    Private m_Abschöpfungen As Double
    Property Abschöpfungen As Double
        Get
            Return m_Abschöpfungen
        End Get
        Set(value As Double)
            m_Abschöpfungen = value
            PropertyChanged("Abschöpfungen")
        End Set
    End Property

    ''' <summary>
    ''' Derived as the three Artikel_*_Aus values plus Gutschriften; for example 8 + 2 + 0 + 5 gives
    ''' 15.
    ''' </summary>
    Private m_Ausgaben_Gesamt As Double
    Property Ausgaben_Gesamt As Double
        Get
            Return m_Ausgaben_Gesamt
        End Get
        Set(value As Double)
            m_Ausgaben_Gesamt = value
            PropertyChanged("Ausgaben_Gesamt")
        End Set
    End Property
#End Region

#Region "Anzeige"
    ''' <summary>
    ''' Set to Visible in Init; nothing else in this class changes it.
    ''' </summary>
    Private m_KundenVerlaufAnzeigen As Visibility
    Property KundenVerlaufAnzeigen As Visibility
        Get
            Return m_KundenVerlaufAnzeigen
        End Get
        Set(value As Visibility)
            m_KundenVerlaufAnzeigen = value
            PropertyChanged("KundenVerlaufAnzeigen")
        End Set
    End Property


    ''' <summary>
    ''' Set to Visible in Init; like the other Visibility properties it is meant for binding to an
    ''' element's Visibility.
    ''' </summary>
    Private m_IsBelleTra As Visibility
    Property IsBelleTra As Visibility
        Get
            Return m_IsBelleTra
        End Get
        Set(value As Visibility)
            m_IsBelleTra = value
            PropertyChanged("IsBelleTra")
        End Set
    End Property
#End Region
#Region "Optionen"

#Region "Optionen_Anzeige"

    ''' <summary>
    ''' The *AusAbschluss flags are read only inside Werte_Ermitteln, so toggling one changes the
    ''' Soll values only after the next computation.
    ''' </summary>
    Private m_LastSchriftAusAbschluss As Boolean
    Property LastSchriftAusAbschluss As Boolean
        Get
            Return m_LastSchriftAusAbschluss
        End Get
        Set(value As Boolean)
            m_LastSchriftAusAbschluss = value
            PropertyChanged("LastSchriftAusAbschluss")
        End Set
    End Property

    Private m_TeleAusAbschluss As Boolean
    Property TeleAusAbschluss As Boolean
        Get
            Return m_TeleAusAbschluss
        End Get
        Set(value As Boolean)
            m_TeleAusAbschluss = value
            PropertyChanged("TeleAusAbschluss")
        End Set
    End Property

    Private m_KreditAusAbschluss As Boolean
    Property KreditAusAbschluss As Boolean
        Get
            Return m_KreditAusAbschluss
        End Get
        Set(value As Boolean)
            m_KreditAusAbschluss = value
            PropertyChanged("KreditAusAbschluss")
        End Set
    End Property

    Private m_MaestroAusAbschluss As Boolean
    Property MaestroAusAbschluss As Boolean
        Get
            Return m_MaestroAusAbschluss
        End Get
        Set(value As Boolean)
            m_MaestroAusAbschluss = value
            PropertyChanged("MaestroAusAbschluss")
        End Set
    End Property


    Private m_BücherScheckAusAbschluss As Boolean
    Property BücherScheckAusAbschluss As Boolean
        Get
            Return m_BücherScheckAusAbschluss
        End Get
        Set(value As Boolean)
            m_BücherScheckAusAbschluss = value
            PropertyChanged("BücherScheckAusAbschluss")
        End Set
    End Property



    Private m_MitDetails As Boolean
    Property MitDetails As Boolean
        Get
            Return m_MitDetails
        End Get
        Set(value As Boolean)
            m_MitDetails = value
            PropertyChanged("MitDetails")
        End Set
    End Property


    ''' <summary>
    ''' The backing field, not the property, is handed to the print object in BerichtDrucken, so
    ''' setting the field directly would bypass the notification but still affect printing.
    ''' </summary>
    Private m_MitSonderbelege As Boolean
    Property MitSonderBelege As Boolean
        Get
            Return m_MitSonderbelege
        End Get
        Set(value As Boolean)
            m_MitSonderbelege = value
            PropertyChanged("MitSonderBelege")
        End Set
    End Property


    Private m_MitKundenaufkommen As Boolean
    Property MitKundenaufkommen As Boolean
        Get
            Return m_MitKundenaufkommen
        End Get
        Set(value As Boolean)
            m_MitKundenaufkommen = value
            PropertyChanged("MitKundenaufkommen")
        End Set
    End Property


    Private m_MitTagesSumme As Boolean
    Property MitTagesSumme As Boolean
        Get
            Return m_MitTagesSumme
        End Get
        Set(value As Boolean)
            m_MitTagesSumme = value
            PropertyChanged("MitTagesSumme")
        End Set
    End Property

#End Region
#Region "UI Bindungen"

    ''' <summary>
    ''' Besides notifying, the setter writes the value into the global defaults, so the next report
    ''' opened starts from the same terminal; Init reads that default back through this same setter.
    ''' </summary>
    Private m_Von_KassenNr As Integer
    Property Von_KassenNr As Integer
        Get
            Return m_Von_KassenNr
        End Get
        Set(value As Integer)
            m_Von_KassenNr = value
            PropertyChanged("Von_KassenNr")
            Daten.VorgabenVerwalten.globalVorgaben.FinanzBericht_VonTerminal_Vorgabe = value
            Debug.Print("Von Kasse:" & m_Von_KassenNr.ToString)
        End Set
    End Property
    ''' <summary>
    ''' Mirrors Von_KassenNr: each change is stored as the global Bis-terminal default as well.
    ''' </summary>
    Private m_Bis_KassenNr As Integer
    Property Bis_KassenNr As Integer
        Get
            Return m_Bis_KassenNr
        End Get
        Set(value As Integer)
            m_Bis_KassenNr = value
            PropertyChanged("Bis_KassenNr")
            Daten.VorgabenVerwalten.globalVorgaben.FinanzBericht_BisTerminal_Vorgabe = value
            Debug.Print("Bis Kasse:" & m_Bis_KassenNr.ToString)
        End Set
    End Property

    ''' <summary>
    ''' Holds only the calendar day used in practice; the time of day comes from Von_UhrZeit and the
    ''' two are joined in Von_DatumeUndUhrZeit. DatenFürDruckAufbereiten uses this date directly.
    ''' </summary>
    Private m_Von_Datum As Date
    Property Von_Datum As Date
        Get
            Return m_Von_Datum
        End Get
        Set(value As Date)
            m_Von_Datum = value
            PropertyChanged("Von_Datum")
            Debug.Print("Von Datum:" & m_Von_Datum.ToString)
        End Set
    End Property
    ''' <summary>
    ''' Free text time such as "06:00" (the value Init sets); it is only interpreted when
    ''' Von_DatumeUndUhrZeit joins it with the date.
    ''' </summary>
    Private m_Von_UhrZeit As String
    Property Von_UhrZeit As String
        Get
            Return m_Von_UhrZeit
        End Get
        Set(value As String)
            m_Von_UhrZeit = value
            PropertyChanged("Von_UhrZeit")
            Debug.Print("Von UhrZeit:" & m_Von_UhrZeit.ToString)
        End Set
    End Property

    Private m_Bis_Datum As Date
    Property Bis_Datum As Date
        Get
            Return m_Bis_Datum
        End Get
        Set(value As Date)
            m_Bis_Datum = value
            ' A value whose hour is 0 is moved to 23:59:00 on the same day so that a bare date
            ' covers the whole day; any minutes are dropped, so 00:30 also becomes 23:59. This
            ' matters where Bis_Datum is used without Bis_UhrZeit, as in DatenFürDruckAufbereiten.
            If m_Bis_Datum.Hour = 0 Then
                m_Bis_Datum = New Date(m_Bis_Datum.Year, m_Bis_Datum.Month, m_Bis_Datum.Day, 23, 59, 0)
            End If
            PropertyChanged("Bis_Datum")
            Debug.Print("Bis Datum:" & m_Bis_Datum.ToString)
        End Set
    End Property
    Private m_Bis_UhrZeit As String
    Property Bis_UhrZeit As String
        Get
            Return m_Bis_UhrZeit
        End Get
        Set(value As String)
            m_Bis_UhrZeit = value
            PropertyChanged("Bis_UhrZeit")
            Debug.Print("Bis UhrZeit:" & m_Bis_UhrZeit.ToString)
        End Set
    End Property

    ''' <summary>
    ''' Builds text in the form day.month.year, then a space and Von_UhrZeit, and converts it with
    ''' CDate; the result therefore depends on the current culture accepting dots as date
    ''' separators. The Else branch returns Von_Datum shifted by 23 hours.
    ''' </summary>
    ReadOnly Property Von_DatumeUndUhrZeit() As Date
        Get
            If IsDate(CDate(Von_Datum.Day & "." & Von_Datum.Month & "." & Von_Datum.Year & " " & Von_UhrZeit)) Then
                Return CDate(Von_Datum.Day & "." & Von_Datum.Month & "." & Von_Datum.Year & " " & Von_UhrZeit)
            Else
                Return DateAdd(DateInterval.Hour, 23, Von_Datum)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same construction as Von_DatumeUndUhrZeit using Bis_Datum and Bis_UhrZeit; the hour forced
    ''' by the Bis_Datum setter is discarded here because only day, month and year are taken from
    ''' the date.
    ''' </summary>
    ReadOnly Property Bis_DatumeUndUhrZeit() As Date
        Get
            If IsDate(CDate(Bis_Datum.Day & "." & Bis_Datum.Month & "." & Bis_Datum.Year & " " & Bis_UhrZeit)) Then
                Return CDate(Bis_Datum.Day & "." & Bis_Datum.Month & "." & Bis_Datum.Year & " " & Bis_UhrZeit)
            Else
                Return DateAdd(DateInterval.Hour, 23, Bis_Datum)
            End If
        End Get
    End Property
#End Region

#Region "MWST"
    ''' <summary>
    ''' Label text built from the rate returned by GetMwstFaktor for index 1; no change notification
    ''' is raised, so a bound label keeps the text read when the binding first evaluated.
    ''' </summary>
    ReadOnly Property lblArtikelVoll As String
        Get
            Return "Artikel " & Daten.VorgabenVerwalten.globalVorgaben.GetMwstFaktor(1, False, True) & " %"

        End Get

    End Property

    ''' <summary>
    ''' Same as lblArtikelVoll with index 2.
    ''' </summary>
    ReadOnly Property lblArtikelHalb As String
        Get
            Return "Artikel " & Daten.VorgabenVerwalten.globalVorgaben.GetMwstFaktor(2, False, True) & " %"
        End Get

    End Property

    ''' <summary>
    ''' Same as lblArtikelVoll with index 3.
    ''' </summary>
    ReadOnly Property lblArtikelOhne As String
        Get
            Return "Artikel " & Daten.VorgabenVerwalten.globalVorgaben.GetMwstFaktor(3, False, True) & " %"
        End Get

    End Property

#End Region

#Region "Datumsbegrenzung"

    ''' <summary>
    ''' Has no backing field: it reads and writes the global FinanzBericht_Zeitraum_Vorgabe through
    ''' UtilInt.NZ, so the selection persists as the default. Init compares it with
    ''' eZeitraum.Eingabe to decide whether to compute immediately.
    ''' </summary>
    Property Zeitraum As Daten.Vorgabewerte.eZeitraum
        Get
            Return UtilInt.NZ(Daten.VorgabenVerwalten.globalVorgaben.FinanzBericht_Zeitraum_Vorgabe)
        End Get
        Set(value As Daten.Vorgabewerte.eZeitraum)
            Daten.VorgabenVerwalten.globalVorgaben.FinanzBericht_Zeitraum_Vorgabe = UtilInt.NZ(value)

            PropertyChanged("Zeitraum")
        End Set
    End Property

    ''' <summary>
    ''' Auto-property without change notification; Init sets it to True.
    ''' </summary>
    Property DatumMitEingabe As Boolean
#End Region
#End Region

#Region "Methoden"

    ''' <summary>
    ''' Runs the GOBD_Daten_Pruefen check over the current terminal range and combined date-times;
    ''' the result text comes back through strErgebnis and is shown in a message box only when
    ''' UtilString.IsStringLeer reports it as non-empty.
    ''' </summary>
    Sub GoBDCheck()
        Dim tmpBelege As New Daten.clsDaten_Belege
        Dim strErgebnis As String = ""
        tmpBelege.GOBD_Daten_Pruefen(Von_KassenNr, Bis_KassenNr, Von_DatumeUndUhrZeit, Bis_DatumeUndUhrZeit, strErgebnis, True)
        If Not UtilString.IsStringLeer(strErgebnis) Then
            MsgBox(strErgebnis)
        End If
    End Sub


    ''' <summary>
    ''' Fills every total from one Daten.AbschlussDaten object configured with the terminal range
    ''' and the combined date-times. Queries made before ZahlungsArt is first assigned span all
    ''' payment types; afterwards ZahlungsArt is switched to EC, Kreditkarte, GirocardChip and Bar
    ''' in turn and the same six category queries are repeated, so those blocks must stay after the
    ''' all-types section. Each assignment goes through a setter, so the UI updates value by value
    ''' while the wait window is shown.
    ''' </summary>
    Sub Werte_Ermitteln()

        Dim objWarteFenster = New EvrovanWarteFenster

        ' The wait window is started before the queries and closed at the end of the method,
        ' giving the user feedback while the totals are gathered.
        objWarteFenster.StartAsync(EvrovanWarteFensterAnimationen.Fortlaufend, "Summen werden ermittelt ...")

        ' Range fields are set first because every Get_AbschlussDaten call below reads them.
        Dim tmpAbschlussDaten As New Daten.AbschlussDaten
        With tmpAbschlussDaten
            .KassenNr = Von_KassenNr
            .Bis_KassenNr = Bis_KassenNr
            .Von_Datum = Von_DatumeUndUhrZeit
            .Bis_Datum = Bis_DatumeUndUhrZeit
            Rechnungen = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Rechnungen)
            Einzahlungen = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Einzahlung)
            Auszahlungen = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Auszahlung)
            Gutscheine = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Gutschein)
            Gutschriften = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Gutschrift)
            Artikel_Voll = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Artikel)
            Artikel_Halb = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Bücher)
            Artikel_Ohne = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.OhneMwst)
            Artikel_Voll_Aus = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Auszahlung_VolleMwst)
            Artikel_Halb_Aus = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Auszahlung_HalbeMwst)
            Artikel_Ohne_Aus = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Auszahlung_OhneMwst)
            Abschöpfungen = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Abschöpfung)


            ' When TeleAusAbschluss is set, the amount comes from the _ÜberAbschluss query and the
            ' count is forced to 0; otherwise both amount and count come from the plain queries.
            ' The three blocks below follow the same pattern.
            If TeleAusAbschluss Then
                Soll_Betrag_Telecash = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Telecash_Soll_ÜberAbschluss)
                Soll_Anz_Telecash = 0
            Else
                Soll_Betrag_Telecash = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Telecash_Soll)
                Soll_Anz_Telecash = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Telecash_Anzahl)
            End If
            If KreditAusAbschluss Then
                Soll_Betrag_Kredit = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.KreditKarten_Soll_ÜberAbschluss)
                Soll_Anz_Kredit = 0
            Else
                Soll_Betrag_Kredit = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.KreditKarten_Soll)
                Soll_Anz_Kredit = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.KreditKarten_Anzahl)
            End If
            If MaestroAusAbschluss Then
                Soll_Betrag_Maestro = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Maestro_Soll_ÜberAbschluss)
                Soll_Anz_Maestro = 0
            Else
                Soll_Betrag_Maestro = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Maestro_Soll)
                Soll_Anz_Maestro = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Maestro_Anzahl)
            End If
            If LastSchriftAusAbschluss Then
                Soll_Betrag_LastSchrift = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Lastschriften_Soll_ÜberAbschluss)
                Soll_Anz_LastSchrift = 0
            Else
                Soll_Betrag_LastSchrift = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Lastschriften_Soll)
                Soll_Anz_LastSchrift = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Lastschriften_Anzahl)
            End If

            ' Queried here because Umsatz_Kunden further down divides by it.
            Anzahl_Kunden = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Kunden_Anzahl)
            Umsatz_Laden = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Umsatz_Laden)
            ' Computed only after all six summands have been assigned above; moving this line
            ' earlier would sum stale values.
            Einnahmen_Gesamt = Artikel_Voll + Artikel_Halb + Artikel_Ohne + Gutscheine + Rechnungen + Einzahlungen
            Ausgaben_Gesamt = Artikel_Voll_Aus + Artikel_Halb_Aus + Artikel_Ohne_Aus + Gutschriften


            Umsatz_Besorgung = .Get_BesorgungsUmsatz(Daten.AbschlussDaten.eUmsatzArt.Rechnung)

            ' The six invoice properties are passed as arguments; VB writes property arguments
            ' back through their setters only when the parameters are ByRef, which is the sole way
            ' they are filled here.
            .Get_RechnungsUmsätze(Rechnungen_Voll, Rechnungen_Halb, Rechnungen_Ohne,
                              Rechnung_Gutschriften_Voll, Rechnung_Gutschriften_Halb, Rechnung_Gutschriften_Ohne)

            If BücherScheckAusAbschluss Then
                Soll_Betrag_BücherScheck = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.BücherSchecks_Soll_ÜberAbschluss)
                Soll_Anz_BücherScheck = 0
            Else
                Soll_Betrag_BücherScheck = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.BücherSchecks_Soll)
                Soll_Anz_BücherScheck = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.BücherSchecks_Anzahl)
            End If

            ' Must follow the Umsatz_Besorgung assignment above, since it reads that property.
            Umsatz_Gesamt = Umsatz_Laden + Umsatz_Besorgung
            ' Division happens only when neither Anzahl_Kunden nor Umsatz_Gesamt is empty per
            ' UtilInt.NumLeer, so zero customers yields 0; for example 1200 over 40 customers
            ' gives 30.
            If Not UtilInt.NumLeer(Anzahl_Kunden) AndAlso Not UtilInt.NumLeer(Umsatz_Gesamt) Then
                Umsatz_Kunden = Umsatz_Gesamt / Anzahl_Kunden
            Else
                Umsatz_Kunden = 0
            End If

            ' Uses objStatistik, which Init creates before it can call this method.
            If MitKundenaufkommen Then
                objStatistik.KundenVerlaufBerechnen()
            End If

            ' From here on each query is narrowed to one payment type via ZahlungsArt; the Tele_
            ' properties take the EC results.
            .ZahlungsArt = Daten.Vorgabewerte.eZahlungsArten.EC
            Tele_Artikel_Voll = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Artikel)
            Tele_Artikel_Halb = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Bücher)
            Tele_Artikel_Ohne = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.OhneMwst)
            Tele_Rechnungen = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Rechnungen)
            Tele_Gutscheine = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Gutschein)
            Tele_Gutschriften = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Gutschrift)

            .ZahlungsArt = Daten.Vorgabewerte.eZahlungsArten.Kreditkarte
            Kredit_Artikel_Voll = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Artikel)
            Kredit_Artikel_Halb = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Bücher)
            Kredit_Artikel_Ohne = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.OhneMwst)
            Kredit_Rechnungen = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Rechnungen)
            Kredit_Gutscheine = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Gutschein)
            Kredit_Gutschriften = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Gutschrift)

            .ZahlungsArt = Daten.Vorgabewerte.eZahlungsArten.GirocardChip
            Maestro_Artikel_Voll = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Artikel)
            Maestro_Artikel_Halb = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Bücher)
            Maestro_Artikel_Ohne = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.OhneMwst)
            Maestro_Rechnungen = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Rechnungen)
            Maestro_Gutscheine = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Gutschein)
            Maestro_Gutschriften = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Gutschrift)

            .ZahlungsArt = Daten.Vorgabewerte.eZahlungsArten.Bar
            Bar_Artikel_Voll = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Artikel)
            Bar_Artikel_Halb = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Bücher)
            Bar_Artikel_Ohne = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.OhneMwst)
            Bar_Rechnungen = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Rechnungen)
            Bar_Gutscheine = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Gutschein)
            Bar_Gutschriften = .Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Gutschrift)
            ' Leaves ZahlungsArt at -1 once the last per-payment-type block is done.
            .ZahlungsArt = -1
        End With

        objWarteFenster.CloseAsync()
    End Sub

#Region "Drucken"

    ''' <summary>
    ''' Prepares supporting data for the printed report. It uses Von_Datum and Bis_Datum without the
    ''' time-of-day strings, and only Von_KassenNr with -1 as the second terminal argument, unlike
    ''' the other methods, which use the full terminal range and combined date-times.
    ''' </summary>
    Private Sub DatenFürDruckAufbereiten()
        ' Credit notes are loaded through GutscheinOnline, with both completion states requested,
        ' only when the Filialmodul_Gutschein_Offline flag is False.
        If Not Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline Then
            Belletra.Basis.GutscheinOnline.loadGutschriften(Belletra.Basis.GutscheinOnline.GutscheinErledigtEnum.Both, VonDatum:=Von_Datum, BisDatum:=Bis_Datum)
        End If


        Dim d As New Daten.AbschlussDatenAufbereiten(Von_KassenNr, -1, Von_Datum, Bis_Datum)
        d.KassenAbschlussDatenFuellenZweiteSeite(False)
    End Sub

    ''' <summary>
    ''' Shows the AbschlussDetailsParameter window modally on tmpParameter, then prints details for
    ''' the current terminal range and combined date-times using that same parameter object.
    ''' </summary>
    Private Sub DetailsDrucken()
        Dim tmpParameter As New Daten.clsDaten_AbschlussDetailParameter
        Dim tmpFenster As New AbschlussDetailsParameter(tmpParameter)
        ' Printing continues after the dialog closes with tmpParameter in whatever state the
        ' window left it; the dialog result is not read.
        tmpFenster.ShowDialog()


        Dim tmpAbschlussDaten As New Daten.clsDaten_AbschlussDaten
        With tmpAbschlussDaten
            .VonDatum = Von_DatumeUndUhrZeit
            .BisDatum = Bis_DatumeUndUhrZeit
            .KassenNr = Von_KassenNr
            .BisKassenNr = Bis_KassenNr
            .AbschlussDetailsDrucken(tmpParameter)
        End With
    End Sub

    ''' <summary>
    ''' Copies the current totals into a clsFinanzberichtDaten, prepares supporting data, then
    ''' previews or prints. Nothing is recomputed here, so Werte_Ermitteln must have run for the
    ''' range on screen or the report shows the values of an earlier computation, or zeros.
    ''' </summary>
    Private Sub BerichtDrucken(Optional Vorschau As Boolean = False)

        Dim tmpFormAusdrucke As New FormAusdrucke(Daten.Vorgabewerte.SqlConnector.ConnectionString, False)

        tmpFormAusdrucke.LokalerPfad = ProgPfad.LokalerPfad
        tmpFormAusdrucke.Datenpfad = ProgPfad.DatenPfad
        ' Only the BücherScheck, Telecash, Maestro and Kredit Soll values are copied here among
        ' the payment-type totals; the per-payment-type Bar, Tele, Kredit and Maestro blocks are
        ' not passed on.
        Dim dat As New clsFinanzberichtDaten
        With dat
            .VonDatum = Von_DatumeUndUhrZeit
            .BisDatum = Bis_DatumeUndUhrZeit
            .VonKasse = Von_KassenNr
            .BisKasse = Bis_KassenNr
            'Soll/ist
            .BücherScheck_Umsatz = Soll_Betrag_BücherScheck
            .BücherScheck_Anzahl_Vorgänge = Soll_Anz_BücherScheck
            'Kasse
            .Kasse_Abschöpfung = Abschöpfungen
            .Kasse_Anzahl_Kunden = Anzahl_Kunden
            .Kasse_Auszahlungen_Halb = Artikel_Halb_Aus
            .Kasse_Auszahlungen_Ohne = Artikel_Ohne_Aus
            .Kasse_Auszahlungen_Voll = Artikel_Voll_Aus
            .Kasse_Besorgungsumsatz = Umsatz_Besorgung
            .Kasse_BezahlteRechnungen = Rechnungen
            .Kasse_Einzahlungen = Einzahlungen
            .Kasse_Gutscheine = Gutscheine
            .Kasse_Gutschriften = Gutschriften
            .Kasse_Umsatz_Artikel_Halb = Artikel_Halb
            .Kasse_Umsatz_Artikel_Ohne = Artikel_Ohne
            .Kasse_Umsatz_Artikel_Voll = Artikel_Voll
            .Kasse_Umsatz_Laden = Umsatz_Laden
            .RG_GUtschriften_Artikel_Halb = Rechnung_Gutschriften_Halb
            .RG_GUtschriften_Artikel_Ohne = Rechnung_Gutschriften_Ohne
            .RG_GUtschriften_Artikel_Voll = Rechnung_Gutschriften_Voll
            .RG_Umsatz_Artikel_Halb = Rechnungen_Halb
            .RG_Umsatz_Artikel_Ohne = Rechnungen_Ohne
            .RG_Umsatz_Artikel_Voll = Rechnungen_Voll

            'Karten
            .Telecash_Anzahl_Vorgänge = Soll_Anz_Telecash
            .Teleceash_Umsatz = Soll_Betrag_Telecash
            .Maestro_Umsatz = Soll_Betrag_Maestro
            .Maestro_Anzahl_Vorgänge = Soll_Anz_Maestro
            .Kreditkarte_Umsatz = Soll_Betrag_Kredit
            .Kreditkarte_Anzahl_Vorgänge = Soll_Anz_Kredit

        End With

        'Daten für Druck aufbereiten
        DatenFürDruckAufbereiten()

        ' The print object is built after DatenFürDruckAufbereiten has run, and receives the
        ' m_MitSonderbelege flag directly.
        Dim Druck As New lorreZo.clsKassenFinanzberichtDruck(dat, m_MitSonderbelege)

        ' Preview when called from Vorschau; otherwise Print is called with 0 as its second
        ' argument.
        If Vorschau Then
            tmpFormAusdrucke.Preview(Druck)
        Else
            tmpFormAusdrucke.Print(Druck, 0)
        End If

    End Sub


    ''' <summary>
    ''' Command target for normal printing; it calls BerichtDrucken with the default of no preview.
    ''' </summary>
    Private Sub Drucken()
        BerichtDrucken()
    End Sub

    ''' <summary>
    ''' Command target for the preview button.
    ''' </summary>
    Private Sub Vorschau()
        BerichtDrucken(True)
    End Sub

#End Region

#End Region

#Region "Commands"

    ''' <summary>
    ''' Backing fields for the lazily created commands below; each stays Nothing until its property
    ''' is first read.
    ''' </summary>
    Private cmdddobtnGoBDCheck As UiDelegateCommand
    Private cmddobtnBerechnungStarten As UiDelegateCommand
    Private cmddobtnVorschau As UiDelegateCommand
    Private cmddobtnDetailsDrucken As UiDelegateCommand
    Private cmddobtnDrucken As UiDelegateCommand

    ''' <summary>
    ''' Each command property creates its UiDelegateCommand on first read and returns the cached
    ''' instance afterwards, so every binding to it shares one command object.
    ''' </summary>
    ReadOnly Property dobtnGoBDCheck As ICommand
        Get
            If cmdddobtnGoBDCheck Is Nothing Then
                cmdddobtnGoBDCheck = New UiDelegateCommand(AddressOf GoBDCheck)
            End If
            Return cmdddobtnGoBDCheck
        End Get
    End Property

    ReadOnly Property dobtnBerechnungStarten As ICommand
        Get
            If cmddobtnBerechnungStarten Is Nothing Then
                cmddobtnBerechnungStarten = New UiDelegateCommand(AddressOf Werte_Ermitteln)
            End If
            Return cmddobtnBerechnungStarten
        End Get
    End Property

    ReadOnly Property dobtnVorschau As ICommand
        Get
            If cmddobtnVorschau Is Nothing Then
                cmddobtnVorschau = New UiDelegateCommand(AddressOf Vorschau)
            End If
            Return cmddobtnVorschau
        End Get
    End Property

    ReadOnly Property dobtnDetailsDrucken As ICommand
        Get
            If cmddobtnDetailsDrucken Is Nothing Then
                cmddobtnDetailsDrucken = New UiDelegateCommand(AddressOf DetailsDrucken)
            End If
            Return cmddobtnDetailsDrucken
        End Get
    End Property

    ReadOnly Property dobtnDrucken As ICommand
        Get
            If cmddobtnDrucken Is Nothing Then
                cmddobtnDrucken = New UiDelegateCommand(AddressOf Drucken)
            End If
            Return cmddobtnDrucken
        End Get
    End Property
#End Region
    ''' <summary>
    ''' The interface event is implemented under the private name CallPropertyChanged, which frees
    ''' the name PropertyChanged for the public raising method below.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the interface event with the given name; the string must match the property name
    ''' exactly, or WPF bindings on that property will not refresh.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Order matters here: the terminal range and dates come first, then the time strings, which
    ''' Von_DatumeUndUhrZeit and Bis_DatumeUndUhrZeit need, then objStatistik, which Werte_Ermitteln
    ''' can use, and only then the optional first computation.
    ''' </summary>
    Private Sub Init()
        IsBelleTra = Visibility.Visible


        ' Assigning through the setters also writes the same values back into the global defaults.
        Von_KassenNr = Daten.VorgabenVerwalten.globalVorgaben.FinanzBericht_VonTerminal_Vorgabe
        Bis_KassenNr = Daten.VorgabenVerwalten.globalVorgaben.FinanzBericht_BisTerminal_Vorgabe

        ' The stored period is converted to a DatumEingrenzungAuswahl; a stored 0 is replaced with
        ' 1 so GetEingrenzung always receives a nonzero selection.
        Dim ZeitSel As Quatero.Basis.Datentypen.UtilDate.DatumEingrenzungAuswahl = Zeitraum
        If ZeitSel = 0 Then
            ZeitSel = 1
        End If
        ' The date range returned for the selection supplies both dates; Bis_Datum's setter moves
        ' a midnight end to 23:59.
        Dim tmpZeit As DateRange = UtilDate.GetEingrenzung(ZeitSel)
        Von_Datum = tmpZeit.Von
        Bis_Datum = tmpZeit.Bis

        ' Default time window from 06:00 to 23:59, joined with the dates by the combined date-time
        ' properties.
        Von_UhrZeit = "06:00"
        Bis_UhrZeit = "23:59"
        DatumMitEingabe = True

        objStatistik = New FinanzStatistik(Me)

        KundenVerlaufAnzeigen = Visibility.Visible

        ' Periods ordered before eZeitraum.Eingabe get their totals computed right away; otherwise
        ' the totals stay at their defaults until the calculate command runs.
        If Zeitraum < Daten.Vorgabewerte.eZeitraum.Eingabe Then
            Werte_Ermitteln()
        End If
    End Sub

    ''' <summary>
    ''' All setup happens in Init, so creating the object may already run the full computation and
    ''' show the wait window.
    ''' </summary>
    Sub New()
        Init()
    End Sub

End Class
