''' <summary>
''' Holds order-handling options as plain Boolean and path properties that are not checked against
''' each other. PfadBestelldaten is the only property that normalizes its value. An unset, empty or
''' lone-backslash path becomes the ORDER folder under the startup path, a trailing backslash is
''' added when missing, and the result is written back to the field; for example, "D:\Daten" reads
''' as "D:\Daten\". getAnzahlLieferanten_Eingerichtet reads the shared ObjectHandler.Grunddaten on
''' every call. It adds one for each supplier-access check whose FTPSendenAktiv is true.
''' </summary>
Public Class clsSettingsOrder

    Private blnExternesBestellprogrammbenutzen As Boolean = False
    Private strPfadExternesbestellprogramm As String = ""
    Private blnUseGalrivikBestellprogramm As Boolean = False

    Private blnActivateOrders As Boolean
    Private strPfadBestelldaten As String
    Private blnExportArtikelNachBestellung As Boolean
    Private blnBestellungenLoeschenErlauben As Boolean
    Private blnActivatePrintList As Boolean
    Private blnAskToPrintList As Boolean
    Private blnAutoArchivieren As Boolean
    Private blnImmerVormerken As Boolean
    Private blnBestellbuchNichtOeffnen As Boolean
    Private blnSchnellerBestellweg As Boolean = False
    Private blnBestellenDurchDoppelklick As Boolean = False
    Private blnAutomatischUmbestellen As Boolean
    Private blnNichtAutomatischUmbestellen As Boolean
    Private blnSofortBestAktiv As Boolean
    Private blnAutoArchivierenFrageNichtStellen As Boolean

    Public Property ExternesBestellprogrammbenutzen() As Boolean
        Get
            Return blnExternesBestellprogrammbenutzen
        End Get
        Set(ByVal value As Boolean)
            blnExternesBestellprogrammbenutzen = value
        End Set
    End Property

    Public Property PfadExternesBestellprogramm() As String
        Get
            Return strPfadExternesbestellprogramm
        End Get
        Set(ByVal value As String)
            strPfadExternesbestellprogramm = value
        End Set
    End Property

    Public Property UseGalrivikBestellprogramm() As Boolean
        Get
            Return blnUseGalrivikBestellprogramm
        End Get
        Set(ByVal value As Boolean)
            blnUseGalrivikBestellprogramm = value
        End Set
    End Property


    Public Property ActivateOrders() As Boolean
        Get
            Return blnActivateOrders
        End Get
        Set(ByVal value As Boolean)
            blnActivateOrders = value
        End Set
    End Property

    Public Property PfadBestelldaten() As String
        Get
            If strPfadBestelldaten = "" Or strPfadBestelldaten = "\" Then strPfadBestelldaten = Application.StartupPath & "\ORDER\"

            If Microsoft.VisualBasic.Right(strPfadBestelldaten, 1) <> "\" Then strPfadBestelldaten = strPfadBestelldaten & "\"
            Return strPfadBestelldaten
        End Get
        Set(ByVal value As String)
            strPfadBestelldaten = value
        End Set
    End Property

    Public Property ExportArtikelNachBestellung() As Boolean
        Get
            Return blnExportArtikelNachBestellung
        End Get
        Set(ByVal value As Boolean)
            blnExportArtikelNachBestellung = value
        End Set
    End Property

    Public Property BestellungenLoeschenErlauben() As Boolean
        Get
            Return blnBestellungenLoeschenErlauben
        End Get
        Set(ByVal value As Boolean)
            blnBestellungenLoeschenErlauben = value
        End Set
    End Property

    Public Property ActivatePrintList() As Boolean
        Get
            Return blnActivatePrintList
        End Get
        Set(ByVal value As Boolean)
            blnActivatePrintList = value
        End Set
    End Property

    Public Property AskToPrintList() As Boolean
        Get
            Return blnAskToPrintList
        End Get
        Set(ByVal value As Boolean)
            blnAskToPrintList = value
        End Set
    End Property

    Public Property AutoArchivieren() As Boolean
        Get
            Return blnAutoArchivieren
        End Get
        Set(ByVal value As Boolean)
            blnAutoArchivieren = value
        End Set
    End Property

    Public Property ImmerVormerken() As Boolean
        Get
            Return blnImmerVormerken
        End Get
        Set(ByVal value As Boolean)
            blnImmerVormerken = value
        End Set
    End Property

    Public Property BestellbuchNichtOeffnen() As Boolean
        Get
            Return blnBestellbuchNichtOeffnen
        End Get
        Set(ByVal value As Boolean)
            blnBestellbuchNichtOeffnen = value
        End Set
    End Property

    Public Property SchnellerBestellweg() As Boolean
        Get
            Return blnSchnellerBestellweg
        End Get
        Set(ByVal value As Boolean)
            blnSchnellerBestellweg = value
        End Set
    End Property
    Public Property BestellenDurchDoppelklick() As Boolean
        Get
            Return blnBestellenDurchDoppelklick
        End Get
        Set(ByVal value As Boolean)
            blnBestellenDurchDoppelklick = value
        End Set
    End Property

    Public Property AutomatischUmbestellen() As Boolean
        Get
            Return blnAutomatischUmbestellen
        End Get
        Set(ByVal value As Boolean)
            blnAutomatischUmbestellen = value
        End Set
    End Property

    Public Property NichtAutomatischUmbestellen() As Boolean
        Get
            Return blnNichtAutomatischUmbestellen
        End Get
        Set(ByVal value As Boolean)
            blnNichtAutomatischUmbestellen = value
        End Set
    End Property

    Public Property SofortBestAktiv() As Boolean
        Get
            Return blnSofortBestAktiv
        End Get
        Set(ByVal value As Boolean)
            blnSofortBestAktiv = value
        End Set
    End Property

    Public Property AutoArchivierenFrageNichtStellen() As Boolean
        Get
            Return blnAutoArchivierenFrageNichtStellen
        End Get
        Set(ByVal value As Boolean)
            blnAutoArchivierenFrageNichtStellen = value
        End Set
    End Property

    Public Function getAnzahlLieferanten_Eingerichtet() As Integer
        Dim icounter As Integer = 0
        With ObjectHandler.Grunddaten
            If .KOEZugang.FTPSendenAktiv Then icounter += 1
            If .KNVZugang.FTPSendenAktiv Then icounter += 1
            If .UmbreitZugang.FTPSendenAktiv Then icounter += 1
            If .IBUZugang.FTPSendenAktiv Then icounter += 1
            If .KNVZugang.FTPSendenAktiv Then icounter += 1
        End With
        Return icounter
    End Function
End Class
