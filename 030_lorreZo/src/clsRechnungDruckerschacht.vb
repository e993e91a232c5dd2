''' <summary>
''' Supplies invoice form header texts to a print variable receiver. Each text property reads the
''' entry with its key from objFormKopfDaten and writes it through SetKopfItem, neither of which
''' this class declares. The form-number constructor calls LoadDruckForm before any property is
''' used. DruckvariablenDefinieren registers the base variables and then hands several of these
''' texts to an IVariablenÜbergabe receiver under fixed names and placeholders.
''' </summary>
Public Class clsRechnungDruckerschacht
    Inherits clsBaseDruckerschacht

    'Für alle Formularwichtigen Daten 
    Public Shadows Sub DruckvariablenDefinieren(ByVal DatenEmpfänger As Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean)
        Dim i As Integer

        ' Base variables are registered first, and the invoice-specific ones follow.
        MyBase.DruckvariablenDefinieren(DatenEmpfänger, DesignModus)
        'Absender-Rücksendeadresse, links oben Sichtfenster
        DatenEmpfänger.SetVariable("AbsenderSichtfenster", Absender, "", False, False)
        DatenEmpfänger.SetVariable("Vorlage2", "", "", False, False) 'enthält die Variablen, die auf Seite 2-n stehen

        ' BlockLabel01 is registered twice with the trade text, once under the placeholder
        ' "[Gewerk]" and once under "[BlockLabel01]".
        DatenEmpfänger.SetVariable("BlockLabel01", GewerkText, "[Gewerk]", True, False)

        DatenEmpfänger.SetVariable("BlockLabel01", GewerkText, "[BlockLabel01]", True, False)
        ' Choose is 1-based, so i - 1 maps i = 2 to 6 onto the offer, project, customer number,
        ' clerk and date texts, e.g. i = 4 gives BlockLabel04 with KundenNrText. The name pattern
        ' assumes one digit, so i above 9 would give names like BlockLabel010.
        For i = 2 To 6
            DatenEmpfänger.SetVariable("BlockLabel0" & i, Choose(i - 1, AngebotNrText, ProjektNrText, KundenNrText, SachbearbeiterText, DatumText), "[BlockLabel0" & i & "]", False, False)
        Next

    End Sub


    'Stellt zusätzlich zum Kopfdaten-Objekt auch die Vorlagenkopfdaten zur Verfügung
    Public Property FormatdateiDeckblatt As String
        Get
            Return objFormKopfDaten("FormatdateiDeckblatt")
        End Get
        Set(value As String)
            SetKopfItem(value, "FormatdateiDeckblatt")
        End Set
    End Property



    Public Property DokumentTitel() As String
        Get
            ' DokumentTitel is stored under the key "ÜberschriftText", not under its own name.
            Return objFormKopfDaten("ÜberschriftText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "ÜberschriftText")
        End Set
    End Property

    Public Property Absender() As String
        Get
            Return objFormKopfDaten("Absender")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "Absender")
        End Set
    End Property

    Public Property Kopftext() As String
        Get
            Return objFormKopfDaten("Kopftext")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "Kopftext")
        End Set
    End Property

    Public Property ProjektText() As String
        Get
            Return objFormKopfDaten("ProjektText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "ProjektText")
        End Set
    End Property

    Public Property BauherrText() As String
        Get
            Return objFormKopfDaten("BauherrText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "BauherrText")
        End Set
    End Property

    Public Property GewerkText() As String
        Get
            Return objFormKopfDaten("GewerkText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "GewerkText")
        End Set
    End Property

    Public Property KundenNrText() As String
        Get
            Return objFormKopfDaten("KundenNrText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "KundenNrText")
        End Set
    End Property

    Public Property AngebotNrText() As String
        Get
            Return objFormKopfDaten("AngebotNrText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "AngebotNrText")
        End Set
    End Property

    Public Property SachbearbeiterText() As String
        Get
            Return objFormKopfDaten("SachbearbeiterText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "SachbearbeiterText")
        End Set
    End Property

    Public Property DatumText() As String
        Get
            Return objFormKopfDaten("DatumText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "DatumText")
        End Set
    End Property

    Public Property ProjektNrText() As String
        Get
            Return objFormKopfDaten("ProjektNrText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "ProjektNrText")
        End Set
    End Property

    Public Property NettoBetragText() As String
        Get
            Return objFormKopfDaten("NettoBetragText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "NettoBetragText")
        End Set
    End Property

    Public Property EndBetragText() As String
        Get
            Return objFormKopfDaten("EndBetragText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "EndBetragText")
        End Set
    End Property

    Public Property MwStText() As String
        Get
            ' The key is spelled "MWStText", differing in case from the property name.
            Return objFormKopfDaten("MWStText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "MWStText")
        End Set
    End Property

    'alles Allgemeinen 
    Public Property AllgemeinSchlussText() As String
        Get
            Return objFormKopfDaten("AllgemeinSchlussText")
        End Get
        Set(ByVal value As String)
            SetKopfItem(value, "AllgemeinSchlussText")
        End Set
    End Property

    ''' <summary>
    ''' Loads the form data for the given form and template number when the object is built.
    ''' </summary>
    Public Sub New(FormNummer As Int32, VorlageNr As Int32)
        'Beinhaltet die Formulardaten
        Call LoadDruckForm(FormNummer, VorlageNr)

    End Sub

    ''' <summary>
    ''' Loads nothing, so the properties read whatever objFormKopfDaten already holds.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
