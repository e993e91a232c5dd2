' Exposes the defaults for Regieaufträge as typed properties of clsVorgaben, backed by three kinds
' of storage. The first is Vorgabe wrapper objects (VorgabeStr, VorgabeInt, VorgabeDouble), each
' created on first use under a key and then read and written through its Wert. The second is
' values read from RegistryInt, RegistryDouble and RegistryStr in the RegieauftragVorgaben
' section, some cached in fields that hold -1 until the first read. The third is a table-adapter
' lookup of text numbers per order status. Every setter ends by calling PropertyChanged with the
' property's own name. Boolean flags are kept as integers, nonzero meaning True, and True is
' written as -1.
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben


Partial Public Class clsVorgaben


    ''' <summary>
    ''' String default kept in a VorgabeStr under the key "REGIE_GegenKontoPara13b_Wartung". Both
    ''' accessors create the wrapper if it is missing and add it to objColVorgabeObjekte, so it is
    ''' added exactly once, whichever accessor runs first.
    ''' </summary>
    Public Property REGIE_GegenKontoPara13b_Wartung() As String
        Get
            If objREGIE_GegenKontoPara13b_Wartung Is Nothing Then
                objREGIE_GegenKontoPara13b_Wartung = New VorgabeStr("REGIE_GegenKontoPara13b_Wartung")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoPara13b_Wartung)
            End If

            Return objREGIE_GegenKontoPara13b_Wartung.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_GegenKontoPara13b_Wartung Is Nothing Then
                objREGIE_GegenKontoPara13b_Wartung = New VorgabeStr("REGIE_GegenKontoPara13b_Wartung")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoPara13b_Wartung)
            End If
            ' Wert is assigned before PropertyChanged runs, so a listener that reads the property
            ' back already gets the new value through the getter.
            objREGIE_GegenKontoPara13b_Wartung.Wert = value

            Me.PropertyChanged("REGIE_GegenKontoPara13b_Wartung")
        End Set
    End Property

    ''' <summary>
    ''' Integer default under the key "Regie_IDBankverbindung", with the same create-and-add pattern
    ''' as the property above.
    ''' </summary>
    Public Property Regie_IDBankverbindung() As Integer
        Get
            If objRegie_IDBankverbindung Is Nothing Then
                objRegie_IDBankverbindung = New VorgabeInt("Regie_IDBankverbindung")
                objColVorgabeObjekte.Add(objRegie_IDBankverbindung)
            End If
            Return objRegie_IDBankverbindung.Wert
        End Get
        Set(ByVal value As Integer)
            If objRegie_IDBankverbindung Is Nothing Then
                objRegie_IDBankverbindung = New VorgabeInt("Regie_IDBankverbindung")
                objColVorgabeObjekte.Add(objRegie_IDBankverbindung)
            End If
            objRegie_IDBankverbindung.Wert = value
            Me.PropertyChanged("Regie_IDBankverbindung")
        End Set
    End Property

    ''' <summary>
    ''' Double default under the key "Regie_KundenRabatt". Get and set share one wrapper, which is
    ''' created and added to objColVorgabeObjekte by whichever accessor runs first.
    ''' </summary>
    Public Property Regie_KundenRabatt() As Double
        Get
            If objRegie_KundenRabatt Is Nothing Then
                objRegie_KundenRabatt = New VorgabeDouble("Regie_KundenRabatt")
                objColVorgabeObjekte.Add(objRegie_KundenRabatt)
            End If
            Return objRegie_KundenRabatt.Wert
        End Get
        Set(ByVal value As Double)
            If objRegie_KundenRabatt Is Nothing Then
                objRegie_KundenRabatt = New VorgabeDouble("Regie_KundenRabatt")
                objColVorgabeObjekte.Add(objRegie_KundenRabatt)
            End If
            objRegie_KundenRabatt.Wert = value
            Me.PropertyChanged("Regie_KundenRabatt")
        End Set
    End Property

    ''' <summary>
    ''' Double default under the key "REGIE_LohnEK". The key keeps the upper-case "REGIE_" prefix
    ''' exactly as written, so it must stay unchanged to match the stored entry.
    ''' </summary>
    Public Property REGIE_LohnEK() As Double
        Get
            If objREGIE_LohnEK Is Nothing Then
                objREGIE_LohnEK = New VorgabeDouble("REGIE_LohnEK")
                objColVorgabeObjekte.Add(objREGIE_LohnEK)
            End If
            Return objREGIE_LohnEK.Wert
        End Get
        Set(ByVal value As Double)
            If objREGIE_LohnEK Is Nothing Then
                objREGIE_LohnEK = New VorgabeDouble("REGIE_LohnEK")
                objColVorgabeObjekte.Add(objREGIE_LohnEK)
            End If
            objREGIE_LohnEK.Wert = value
            Me.PropertyChanged("REGIE_LohnEK")
        End Set
    End Property

    ''' <summary>
    ''' Double default under the key "Regie_LohnProMinute", using the same lazy create-and-add
    ''' pattern as the other Double properties.
    ''' </summary>
    Public Property Regie_LohnProMinute() As Double
        Get
            If objRegie_LohnProMinute Is Nothing Then
                objRegie_LohnProMinute = New VorgabeDouble("Regie_LohnProMinute")
                objColVorgabeObjekte.Add(objRegie_LohnProMinute)
            End If
            Return objRegie_LohnProMinute.Wert
        End Get
        Set(ByVal value As Double)
            If objRegie_LohnProMinute Is Nothing Then
                objRegie_LohnProMinute = New VorgabeDouble("Regie_LohnProMinute")
                objColVorgabeObjekte.Add(objRegie_LohnProMinute)
            End If
            objRegie_LohnProMinute.Wert = value
            Me.PropertyChanged("Regie_LohnProMinute")
        End Set
    End Property

    ''' <summary>
    ''' The wrapper for this integer default is created on demand but not added to
    ''' objColVorgabeObjekte. The same holds for the wrapper-backed properties that follow in this
    ''' file.
    ''' </summary>
    Public Property Regie_Monteur() As Integer
        Get
            If objRegie_Monteur Is Nothing Then
                objRegie_Monteur = New VorgabeInt("Regie_Monteur")
            End If
            Return objRegie_Monteur.Wert
        End Get
        Set(ByVal value As Integer)
            If objRegie_Monteur Is Nothing Then
                objRegie_Monteur = New VorgabeInt("Regie_Monteur")
            End If
            objRegie_Monteur.Wert = value
            Me.PropertyChanged("Regie_Monteur")
        End Set
    End Property

    ''' <summary>
    ''' dblRegie_MultiVorgabe holds -1 until the first get, which then loads "MultiVorgabe" through
    ''' RegistryDouble with a default of 1. Later gets return the cached field. The setter changes
    ''' only that field, and storing -1 would make the next get reload from the registry.
    ''' </summary>
    Public Property Regie_MultiVorgabe() As Integer
        Get
            If dblRegie_MultiVorgabe = -1 Then dblRegie_MultiVorgabe = RegistryDouble.GetSetting(RegistrySection.RegieauftragVorgaben, "MultiVorgabe", 1)
            ' CInt rounds to the nearest integer, with halves going to the even number. For
            ' example, a stored 2.5 returns 2 and 3.5 returns 4.
            Return CInt(dblRegie_MultiVorgabe)
        End Get
        Set(ByVal value As Integer)
            dblRegie_MultiVorgabe = value
            Me.PropertyChanged("Regie_MultiVorgabe")
        End Set
    End Property

    ''' <summary>
    ''' Same caching scheme as Regie_MultiVorgabe, but for the registry value "MultiListeVorgabe",
    ''' also with a default of 1 and -1 as the "not yet loaded" marker.
    ''' </summary>
    Public Property Regie_MultiListeVorgabe() As Integer
        Get
            If dblRegie_MultiListeVorgabe = -1 Then dblRegie_MultiListeVorgabe = RegistryDouble.GetSetting(RegistrySection.RegieauftragVorgaben, "MultiListeVorgabe", 1)
            Return CInt(dblRegie_MultiListeVorgabe)
        End Get
        Set(ByVal value As Integer)
            dblRegie_MultiListeVorgabe = value
            Me.PropertyChanged("Regie_MultiListeVorgabe")
        End Set
    End Property

    ''' <summary>
    ''' Flag cached in an integer field that uses -1 as "not yet loaded". On first read it takes
    ''' "KT_GLeicherArtikelBeiKunde_Checken" from the registry, defaulting to 0.
    ''' </summary>
    Public Property Regie_GleicheArtikelAnzeigen() As Boolean
        Get
            If intRegie_GleicheArtikelAnzeigen = -1 Then
                intRegie_GleicheArtikelAnzeigen = RegistryInt.GetSetting(RegistrySection.RegieauftragVorgaben, "KT_GLeicherArtikelBeiKunde_Checken", CInt("0"))
                ' Any nonzero registry value is turned into 1. A stored -1 (True in VB) would
                ' otherwise equal the "not loaded" marker and be read again on every get. For
                ' example, registry -1 becomes field 1, and the property returns True.
                If intRegie_GleicheArtikelAnzeigen <> 0 Then intRegie_GleicheArtikelAnzeigen = 1
            End If
            Return intRegie_GleicheArtikelAnzeigen <> 0
        End Get
        Set(ByVal value As Boolean)
            intRegie_GleicheArtikelAnzeigen = CInt(value)
            Me.PropertyChanged("Regie_GleicheArtikelAnzeigen")
        End Set
    End Property

    ''' <summary>
    ''' Integer default under the key "Regie_MwstAusgabe". The wrapper is created by whichever
    ''' accessor runs first.
    ''' </summary>
    Public Property Regie_MwstAusgabe() As Integer
        Get
            If objRegie_MwstAusgabe Is Nothing Then
                objRegie_MwstAusgabe = New VorgabeInt("Regie_MwstAusgabe")
            End If
            Return objRegie_MwstAusgabe.Wert
        End Get
        Set(ByVal value As Integer)
            If objRegie_MwstAusgabe Is Nothing Then
                objRegie_MwstAusgabe = New VorgabeInt("Regie_MwstAusgabe")
            End If
            objRegie_MwstAusgabe.Wert = value
            Me.PropertyChanged("Regie_MwstAusgabe")
        End Set
    End Property

    ''' <summary>
    ''' Boolean held in a VorgabeInt. Get treats any nonzero Wert as True. Set writes CInt(value),
    ''' which is -1 for True and 0 for False, so a value written here reads back unchanged.
    ''' </summary>
    Public Property Regie_NichtGedrucktSetzenBeiÄnderungDatum() As Boolean
        Get
            If objRegie_NichtGedrucktSetzenBeiÄnderungDatum Is Nothing Then
                objRegie_NichtGedrucktSetzenBeiÄnderungDatum = New VorgabeInt("Regie_NichtGedrucktSetzenBeiÄnderungDatum")
            End If
            Return objRegie_NichtGedrucktSetzenBeiÄnderungDatum.Wert <> 0
        End Get
        Set(ByVal value As Boolean)
            If objRegie_NichtGedrucktSetzenBeiÄnderungDatum Is Nothing Then
                objRegie_NichtGedrucktSetzenBeiÄnderungDatum = New VorgabeInt("Regie_NichtGedrucktSetzenBeiÄnderungDatum")
            End If
            objRegie_NichtGedrucktSetzenBeiÄnderungDatum.Wert = CInt(value)
            Me.PropertyChanged("Regie_NichtGedrucktSetzenBeiÄnderungDatum")
        End Set
    End Property

    ''' <summary>
    ''' Boolean over the integer key "Regie_Para35Drucken", using the same nonzero-is-True reading
    ''' and the same -1/0 writing as the flag above.
    ''' </summary>
    Public Property Regie_Para35Drucken() As Boolean
        Get
            If objRegie_Para35Drucken Is Nothing Then
                objRegie_Para35Drucken = New VorgabeInt("Regie_Para35Drucken")
            End If
            Return objRegie_Para35Drucken.Wert <> 0
        End Get
        Set(ByVal value As Boolean)
            If objRegie_Para35Drucken Is Nothing Then
                objRegie_Para35Drucken = New VorgabeInt("Regie_Para35Drucken")
            End If
            objRegie_Para35Drucken.Wert = CInt(value)
            Me.PropertyChanged("Regie_Para35Drucken")
        End Set
    End Property

    ''' <summary>
    ''' Boolean over the integer key "REGIE_PDFAutomHyperlink", stored as -1 or 0 through CInt and
    ''' read back as Wert &lt;&gt; 0.
    ''' </summary>
    Public Property REGIE_PDFAutomHyperlink() As Boolean
        Get
            If objREGIE_PDFAutomHyperlink Is Nothing Then
                objREGIE_PDFAutomHyperlink = New VorgabeInt("REGIE_PDFAutomHyperlink")
            End If
            Return objREGIE_PDFAutomHyperlink.Wert <> 0
        End Get
        Set(ByVal value As Boolean)
            If objREGIE_PDFAutomHyperlink Is Nothing Then
                objREGIE_PDFAutomHyperlink = New VorgabeInt("REGIE_PDFAutomHyperlink")
            End If
            objREGIE_PDFAutomHyperlink.Wert = CInt(value)
            Me.PropertyChanged("REGIE_PDFAutomHyperlink")
        End Set
    End Property


    ''' <summary>
    ''' Boolean over the integer key "REGIE_ProgBenutzerAlsSachb", with the same integer encoding as
    ''' the other wrapper-backed flags.
    ''' </summary>
    Public Property REGIE_ProgBenutzerAlsSachb() As Boolean
        Get
            If objREGIE_ProgBenutzerAlsSachb Is Nothing Then
                objREGIE_ProgBenutzerAlsSachb = New VorgabeInt("REGIE_ProgBenutzerAlsSachb")
            End If
            Return objREGIE_ProgBenutzerAlsSachb.Wert <> 0
        End Get
        Set(ByVal value As Boolean)
            If objREGIE_ProgBenutzerAlsSachb Is Nothing Then
                objREGIE_ProgBenutzerAlsSachb = New VorgabeInt("REGIE_ProgBenutzerAlsSachb")
            End If
            objREGIE_ProgBenutzerAlsSachb.Wert = CInt(value)
            Me.PropertyChanged("REGIE_ProgBenutzerAlsSachb")
        End Set
    End Property


    ''' <summary>
    ''' Text default under the key "Regie_Rabatt_Text". Get and set share one lazily created
    ''' VorgabeStr.
    ''' </summary>
    Public Property Regie_Rabatt_Text() As String
        Get
            If objRegie_Rabatt_Text Is Nothing Then
                objRegie_Rabatt_Text = New VorgabeStr("Regie_Rabatt_Text")
            End If
            Return objRegie_Rabatt_Text.Wert
        End Get
        Set(ByVal value As String)
            If objRegie_Rabatt_Text Is Nothing Then
                objRegie_Rabatt_Text = New VorgabeStr("Regie_Rabatt_Text")
            End If
            objRegie_Rabatt_Text.Wert = value
            Me.PropertyChanged("Regie_Rabatt_Text")
        End Set
    End Property

    ''' <summary>
    ''' Text default under the key "Regie_RabattArtikel_Text". It uses a wrapper separate from
    ''' Regie_Rabatt_Text, so the two values are kept apart.
    ''' </summary>
    Public Property Regie_RabattArtikel_Text() As String
        Get
            If objRegie_RabattArtikel_Text Is Nothing Then
                objRegie_RabattArtikel_Text = New VorgabeStr("Regie_RabattArtikel_Text")
            End If
            Return objRegie_RabattArtikel_Text.Wert
        End Get
        Set(ByVal value As String)
            If objRegie_RabattArtikel_Text Is Nothing Then
                objRegie_RabattArtikel_Text = New VorgabeStr("Regie_RabattArtikel_Text")
            End If
            objRegie_RabattArtikel_Text.Wert = value
            Me.PropertyChanged("Regie_RabattArtikel_Text")
        End Set
    End Property

    ''' <summary>
    ''' Text default under the key "REGIE_Schlußtext". The key contains "ß" and must match the
    ''' stored name character for character.
    ''' </summary>
    Public Property REGIE_Schlußtext() As String
        Get
            If objREGIE_Schlußtext Is Nothing Then
                objREGIE_Schlußtext = New VorgabeStr("REGIE_Schlußtext")
            End If
            Return objREGIE_Schlußtext.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_Schlußtext Is Nothing Then
                objREGIE_Schlußtext = New VorgabeStr("REGIE_Schlußtext")
            End If
            objREGIE_Schlußtext.Wert = value
            Me.PropertyChanged("REGIE_Schlußtext")
        End Set
    End Property

    ''' <summary>
    ''' Double default under the key "REGIE_SkontoSatz", read and written through one lazily created
    ''' VorgabeDouble.
    ''' </summary>
    Public Property REGIE_SkontoSatz() As Double
        Get
            If objREGIE_SkontoSatz Is Nothing Then
                objREGIE_SkontoSatz = New VorgabeDouble("REGIE_SkontoSatz")
            End If
            Return objREGIE_SkontoSatz.Wert
        End Get
        Set(ByVal value As Double)
            If objREGIE_SkontoSatz Is Nothing Then
                objREGIE_SkontoSatz = New VorgabeDouble("REGIE_SkontoSatz")
            End If
            objREGIE_SkontoSatz.Wert = value
            Me.PropertyChanged("REGIE_SkontoSatz")
        End Set
    End Property

    ''' <summary>
    ''' Integer default under the key "REGIE_SkontoZiel", paired here with REGIE_SkontoSatz but
    ''' stored as a separate wrapper.
    ''' </summary>
    Public Property REGIE_SkontoZiel() As Integer
        Get
            If objREGIE_SkontoZiel Is Nothing Then
                objREGIE_SkontoZiel = New VorgabeInt("REGIE_SkontoZiel")
            End If
            Return objREGIE_SkontoZiel.Wert
        End Get
        Set(ByVal value As Integer)
            If objREGIE_SkontoZiel Is Nothing Then
                objREGIE_SkontoZiel = New VorgabeInt("REGIE_SkontoZiel")
            End If
            objREGIE_SkontoZiel.Wert = value
            Me.PropertyChanged("REGIE_SkontoZiel")
        End Set
    End Property

    ''' <summary>
    ''' Text default under the key "Regie_Stunden_Text", created on first get or set.
    ''' </summary>
    Public Property Regie_Stunden_Text() As String
        Get
            If objRegie_Stunden_Text Is Nothing Then
                objRegie_Stunden_Text = New VorgabeStr("Regie_Stunden_Text")
            End If
            Return objRegie_Stunden_Text.Wert
        End Get
        Set(ByVal value As String)
            If objRegie_Stunden_Text Is Nothing Then
                objRegie_Stunden_Text = New VorgabeStr("Regie_Stunden_Text")
            End If
            objRegie_Stunden_Text.Wert = value
            Me.PropertyChanged("Regie_Stunden_Text")
        End Set
    End Property

    ''' <summary>
    ''' Double default under the key "Regie_Stunden_Vorgabe". Being a Double, it can hold fractional
    ''' values.
    ''' </summary>
    Public Property Regie_Stunden_Vorgabe() As Double
        Get
            If objRegie_Stunden_Vorgabe Is Nothing Then
                objRegie_Stunden_Vorgabe = New VorgabeDouble("Regie_Stunden_Vorgabe")
            End If
            Return objRegie_Stunden_Vorgabe.Wert
        End Get
        Set(ByVal value As Double)
            If objRegie_Stunden_Vorgabe Is Nothing Then
                objRegie_Stunden_Vorgabe = New VorgabeDouble("Regie_Stunden_Vorgabe")
            End If
            objRegie_Stunden_Vorgabe.Wert = value
            Me.PropertyChanged("Regie_Stunden_Vorgabe")
        End Set
    End Property


    ''' <summary>
    ''' Text default under the key "REGIE_ZahlBedingung". This differs from the status-specific text
    ''' numbers that Regie_GetZahltextNummer reads from the Vorgaben table.
    ''' </summary>
    Public Property REGIE_ZahlBedingung() As String
        Get
            If objREGIE_ZahlBedingung Is Nothing Then
                objREGIE_ZahlBedingung = New VorgabeStr("REGIE_ZahlBedingung")
            End If
            Return objREGIE_ZahlBedingung.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_ZahlBedingung Is Nothing Then
                objREGIE_ZahlBedingung = New VorgabeStr("REGIE_ZahlBedingung")
            End If
            objREGIE_ZahlBedingung.Wert = value
            Me.PropertyChanged("REGIE_ZahlBedingung")
        End Set
    End Property

    ''' <summary>
    ''' Integer default under the key "REGIE_ZahlungZiel", with its own wrapper separate from
    ''' REGIE_SkontoZiel.
    ''' </summary>
    Public Property REGIE_ZahlungZiel() As Integer
        Get
            If objREGIE_ZahlungZiel Is Nothing Then
                objREGIE_ZahlungZiel = New VorgabeInt("REGIE_ZahlungZiel")
            End If
            Return objREGIE_ZahlungZiel.Wert
        End Get
        Set(ByVal value As Integer)
            If objREGIE_ZahlungZiel Is Nothing Then
                objREGIE_ZahlungZiel = New VorgabeInt("REGIE_ZahlungZiel")
            End If
            objREGIE_ZahlungZiel.Wert = value
            Me.PropertyChanged("REGIE_ZahlungZiel")
        End Set
    End Property


    ''' <summary>
    ''' Text default under the key "Regie_Zuschlag_Text", created lazily like the other text
    ''' properties.
    ''' </summary>
    Public Property Regie_Zuschlag_Text() As String
        Get
            If objRegie_Zuschlag_Text Is Nothing Then
                objRegie_Zuschlag_Text = New VorgabeStr("Regie_Zuschlag_Text")
            End If
            Return objRegie_Zuschlag_Text.Wert
        End Get
        Set(ByVal value As String)
            If objRegie_Zuschlag_Text Is Nothing Then
                objRegie_Zuschlag_Text = New VorgabeStr("Regie_Zuschlag_Text")
            End If
            objRegie_Zuschlag_Text.Wert = value
            Me.PropertyChanged("Regie_Zuschlag_Text")
        End Set
    End Property

    ''' <summary>
    ''' Text default under the key "Regie_ZuschlagArtikel_Text", with a wrapper separate from
    ''' Regie_Zuschlag_Text.
    ''' </summary>
    Public Property Regie_ZuschlagArtikel_Text() As String
        Get
            If objRegie_ZuschlagArtikel_Text Is Nothing Then
                objRegie_ZuschlagArtikel_Text = New VorgabeStr("Regie_ZuschlagArtikel_Text")
            End If
            Return objRegie_ZuschlagArtikel_Text.Wert
        End Get
        Set(ByVal value As String)
            If objRegie_ZuschlagArtikel_Text Is Nothing Then
                objRegie_ZuschlagArtikel_Text = New VorgabeStr("Regie_ZuschlagArtikel_Text")
            End If
            objRegie_ZuschlagArtikel_Text.Wert = value
            Me.PropertyChanged("Regie_ZuschlagArtikel_Text")
        End Set
    End Property


    ''' <summary>
    ''' First of three description texts whose keys differ only in the suffix _1, _2 and _3. Each
    ''' has its own wrapper field, so changing one leaves the others untouched.
    ''' </summary>
    Public Property RegieBeschreibungText_1() As String
        Get
            If objRegieBeschreibungText_1 Is Nothing Then
                objRegieBeschreibungText_1 = New VorgabeStr("RegieBeschreibungText_1")
            End If
            Return objRegieBeschreibungText_1.Wert
        End Get
        Set(ByVal value As String)
            If objRegieBeschreibungText_1 Is Nothing Then
                objRegieBeschreibungText_1 = New VorgabeStr("RegieBeschreibungText_1")
            End If
            objRegieBeschreibungText_1.Wert = value
            Me.PropertyChanged("RegieBeschreibungText_1")
        End Set
    End Property

    ''' <summary>
    ''' Second description text, under the key "RegieBeschreibungText_2".
    ''' </summary>
    Public Property RegieBeschreibungText_2() As String
        Get
            If objRegieBeschreibungText_2 Is Nothing Then
                objRegieBeschreibungText_2 = New VorgabeStr("RegieBeschreibungText_2")
            End If
            Return objRegieBeschreibungText_2.Wert
        End Get
        Set(ByVal value As String)
            If objRegieBeschreibungText_2 Is Nothing Then
                objRegieBeschreibungText_2 = New VorgabeStr("RegieBeschreibungText_2")
            End If
            objRegieBeschreibungText_2.Wert = value
            Me.PropertyChanged("RegieBeschreibungText_2")
        End Set
    End Property

    ''' <summary>
    ''' Third description text, under the key "RegieBeschreibungText_3".
    ''' </summary>
    Public Property RegieBeschreibungText_3() As String
        Get
            If objRegieBeschreibungText_3 Is Nothing Then
                objRegieBeschreibungText_3 = New VorgabeStr("RegieBeschreibungText_3")
            End If
            Return objRegieBeschreibungText_3.Wert
        End Get
        Set(ByVal value As String)
            If objRegieBeschreibungText_3 Is Nothing Then
                objRegieBeschreibungText_3 = New VorgabeStr("RegieBeschreibungText_3")
            End If
            objRegieBeschreibungText_3.Wert = value
            Me.PropertyChanged("RegieBeschreibungText_3")
        End Set
    End Property

    ''' <summary>
    ''' Boolean over the integer key "RegieHistorieNachKunde". Any nonzero stored value reads as
    ''' True.
    ''' </summary>
    Public Property RegieHistorieNachKunde() As Boolean
        Get
            If objRegieHistorieNachKunde Is Nothing Then
                objRegieHistorieNachKunde = New VorgabeInt("RegieHistorieNachKunde")
            End If
            Return objRegieHistorieNachKunde.Wert <> 0
        End Get
        Set(ByVal value As Boolean)
            If objRegieHistorieNachKunde Is Nothing Then
                objRegieHistorieNachKunde = New VorgabeInt("RegieHistorieNachKunde")
            End If
            objRegieHistorieNachKunde.Wert = CInt(value)
            Me.PropertyChanged("RegieHistorieNachKunde")
        End Set
    End Property

    ''' <summary>
    ''' Boolean over the integer key "RegieRechEindeutigInStatistik", written as -1 or 0 through
    ''' CInt(value).
    ''' </summary>
    Public Property RegieRechEindeutigInStatistik() As Boolean
        Get
            If objRegieRechEindeutigInStatistik Is Nothing Then
                objRegieRechEindeutigInStatistik = New VorgabeInt("RegieRechEindeutigInStatistik")
            End If
            Return objRegieRechEindeutigInStatistik.Wert <> 0
        End Get
        Set(ByVal value As Boolean)
            If objRegieRechEindeutigInStatistik Is Nothing Then
                objRegieRechEindeutigInStatistik = New VorgabeInt("RegieRechEindeutigInStatistik")
            End If
            objRegieRechEindeutigInStatistik.Wert = CInt(value)
            Me.PropertyChanged("RegieRechEindeutigInStatistik")
        End Set
    End Property

    ''' <summary>
    ''' Not cached. Every get reads "KT_VorgangsArt" from the registry, defaulting to 1, and every
    ''' set writes straight to the registry, so the next read already returns the new value.
    ''' </summary>
    Public Property Regie_NeuanlageStatus() As Integer
        Get
            Return RegistryInt.GetSetting(RegistrySection.RegieauftragVorgaben, "KT_VorgangsArt", 1)
        End Get
        Set(ByVal value As Integer)
            RegistryInt.SaveSetting(RegistrySection.RegieauftragVorgaben, "KT_VorgangsArt", value)

            Me.PropertyChanged("Regie_NeuanlageStatus")
        End Set

    End Property

    ''' <summary>
    ''' Backed by objAllg_Nummern_automatisch, whose key comes from the constant
    ''' cKey_SonstKey_Automatisch_Vergeben, with 0 passed as the second constructor argument.
    ''' </summary>
    Public Property Regie_SonstKeyAutomatisch() As Boolean
        Get
            If objAllg_Nummern_automatisch Is Nothing Then objAllg_Nummern_automatisch = New VorgabeInt(cKey_SonstKey_Automatisch_Vergeben, 0)
            Return objAllg_Nummern_automatisch.Wert <> 0
        End Get
        Set(ByVal value As Boolean)
            ' The setter does not create the wrapper; it expects objAllg_Nummern_automatisch to
            ' exist already, and the getter above creates it.
            objAllg_Nummern_automatisch.Wert = CInt(value)
            Me.PropertyChanged("Regie_SonstKeyAutomatisch")
        End Set
    End Property


    ''' <summary>
    ''' Each of these three shared functions forwards to Regie_GetTextNummer and differs only in the
    ''' suffix passed: "BetreffText", "Zahlbedingung" or "Schlußtext".
    ''' </summary>
    Public Shared Function Regie_GetVortextNummer(ByVal FürStatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus) As String
        Return Regie_GetTextNummer(FürStatus, "BetreffText")
    End Function

    Public Shared Function Regie_GetZahltextNummer(ByVal FürStatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus) As String
        Return Regie_GetTextNummer(FürStatus, "Zahlbedingung")
    End Function

    Public Shared Function Regie_GetSchlusstextNummer(ByVal FürStatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus) As String
        Return Regie_GetTextNummer(FürStatus, "Schlußtext")
    End Function


    ''' <summary>
    ''' Finds the Vorgaben row whose field name is "REGIE_", the numeric status, "_" and the suffix,
    ''' and returns the Wert of the first match, or "" if there is none. For example, a status with
    ''' value 2 and the suffix "BetreffText" looks up "REGIE_2_BetreffText". Because the function is
    ''' Shared, it keeps no cache and queries on every call.
    ''' </summary>
    Private Shared Function Regie_GetTextNummer(ByVal FürStatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus, ByVal Suffix As String) As String
        ' The Using block disposes the adapter even when the Return inside it leaves early.
        Using objVgda As New Quatero.Basis.DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter
            ' CInt puts the enum's numeric value into the key, not its name, so renumbering
            ' TypAuftragStatus changes which rows are found.
            Dim tblVorgaben As Quatero.Basis.DataSets.tblVorgaben.VorgabenDataTable = objVgda.GetDataByFeldname("REGIE_" & CInt(FürStatus).ToString & "_" & Suffix)
            If tblVorgaben.Rows.Count > 0 Then
                Return CType(tblVorgaben.Rows(0), Quatero.Basis.DataSets.tblVorgaben.VorgabenRow).Wert
            End If
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' Read-only and not cached. It reads "KalkulationsArt" from the registry on every access and
    ''' falls back to "L" when nothing is stored.
    ''' </summary>
    Public ReadOnly Property Regie_Kalkulationsart() As String
        Get
            Return RegistryStr.GetSetting(RegistrySection.RegieauftragVorgaben, "KalkulationsArt", "L")
        End Get
    End Property

    ''' <summary>
    ''' The getter creates the wrapper, but the setter assigns Wert directly, so a get must come
    ''' first. The same applies to the integer and string properties that follow, up to
    ''' Regie_NurAngelegteMonteure.
    ''' </summary>
    Public Property Regie_KDA_AW_Taktung() As Integer
        Get
            If objRegie_KDA_AW_Taktung Is Nothing Then
                objRegie_KDA_AW_Taktung = New VorgabeInt("Regie_KDA_AW_Taktung")
            End If
            Return objRegie_KDA_AW_Taktung.Wert
        End Get
        Set(ByVal value As Integer)
            objRegie_KDA_AW_Taktung.Wert = value
            Me.PropertyChanged("Regie_KDA_AW_Taktung")
        End Set
    End Property

    Public Property Regie_KDW_AW_Taktung() As Integer
        Get
            If objRegie_KDW_AW_Taktung Is Nothing Then
                objRegie_KDW_AW_Taktung = New VorgabeInt("Regie_KDW_AW_Taktung")
            End If
            Return objRegie_KDW_AW_Taktung.Wert
        End Get
        Set(ByVal value As Integer)
            objRegie_KDW_AW_Taktung.Wert = value
            Me.PropertyChanged("Regie_KDW_AW_Taktung")
        End Set
    End Property

    Public Property Regie_FKT_AW_Taktung() As Integer
        Get
            If objRegie_FKT_AW_Taktung Is Nothing Then
                objRegie_FKT_AW_Taktung = New VorgabeInt("Regie_FKT_AW_Taktung")
            End If
            Return objRegie_FKT_AW_Taktung.Wert
        End Get
        Set(ByVal value As Integer)
            objRegie_FKT_AW_Taktung.Wert = value
            Me.PropertyChanged("Regie_FKT_AW_Taktung")
        End Set
    End Property

    ''' <summary>
    ''' The property name and the stored key differ: the key "KT_ABA_StundenRundenAuf" has no
    ''' "Regie_" prefix. Renaming the property must not change the key, or existing values are no
    ''' longer found.
    ''' </summary>
    Public Property Regie_KT_ABA_StundenRundenAuf() As Integer
        Get
            If objRegie_KT_ABA_StundenRundenAuf Is Nothing Then
                objRegie_KT_ABA_StundenRundenAuf = New VorgabeInt("KT_ABA_StundenRundenAuf")
            End If
            Return objRegie_KT_ABA_StundenRundenAuf.Wert
        End Get
        Set(ByVal value As Integer)
            objRegie_KT_ABA_StundenRundenAuf.Wert = value
            Me.PropertyChanged("Regie_KT_ABA_StundenRundenAuf")
        End Set
    End Property

    'Regie_KT_OutlookÜberTerminart
    Public Property Regie_KT_OutlookÜberTerminart() As Integer
        Get
            ' The key "KT_OutlookÜberTerminart" also lacks the property's "Regie_" prefix and
            ' contains "Ü", which must be kept exactly.
            If objRegie_KT_OutlookÜberTerminart Is Nothing Then
                objRegie_KT_OutlookÜberTerminart = New VorgabeInt("KT_OutlookÜberTerminart")
            End If
            Return objRegie_KT_OutlookÜberTerminart.Wert
        End Get
        Set(ByVal value As Integer)
            objRegie_KT_OutlookÜberTerminart.Wert = value
            Me.PropertyChanged("Regie_KT_OutlookÜberTerminart")
        End Set
    End Property

    Public Property Regie_WartungsAuftragMitLöschKZ() As Integer
        Get
            If objRegie_WartungsAuftragMitLöschKZ Is Nothing Then
                ' Stored under "WartungsAuftragMitLöschKZ", not under the property name.
                objRegie_WartungsAuftragMitLöschKZ = New VorgabeInt("WartungsAuftragMitLöschKZ")
            End If
            Return objRegie_WartungsAuftragMitLöschKZ.Wert
        End Get
        Set(ByVal value As Integer)
            objRegie_WartungsAuftragMitLöschKZ.Wert = value
            Me.PropertyChanged("Regie_WartungsAuftragMitLöschKZ")
        End Set
    End Property

    Public Property Regie_ABA_AusgeführteArbeiten_kopieren() As Integer
        Get
            If objRegie_ABA_AusgeführteArbeiten_kopieren Is Nothing Then
                ' Stored under "ABA_AusgeführteArbeiten_kopieren", without the "Regie_" prefix.
                objRegie_ABA_AusgeführteArbeiten_kopieren = New VorgabeInt("ABA_AusgeführteArbeiten_kopieren")
            End If
            Return objRegie_ABA_AusgeführteArbeiten_kopieren.Wert
        End Get
        Set(ByVal value As Integer)
            objRegie_ABA_AusgeführteArbeiten_kopieren.Wert = value
            Me.PropertyChanged("Regie_ABA_AusgeführteArbeiten_kopieren")
        End Set
    End Property

    Public Property Regie_KT_ABA_Status_NachABA() As String
        Get
            If objRegie_KT_ABA_Status_NachABA Is Nothing Then
                ' Unlike the other string wrappers, this one is built with "berechnet" and False
                ' as additional constructor arguments after the key.
                objRegie_KT_ABA_Status_NachABA = New VorgabeStr("KT_ABA_Status_NachABA", "berechnet", False)
            End If
            Return objRegie_KT_ABA_Status_NachABA.Wert
        End Get
        Set(ByVal value As String)
            objRegie_KT_ABA_Status_NachABA.Wert = value
            Me.PropertyChanged("Regie_KT_ABA_Status_NachABA")
        End Set
    End Property


    Public Property Regie_KT_ABA_Status_NachSammelRg() As String
        Get
            If objRegie_KT_ABA_Status_NachSammelRg Is Nothing Then
                ' Built the same way as Regie_KT_ABA_Status_NachABA, with "berechnet" and False,
                ' but under its own key and field.
                objRegie_KT_ABA_Status_NachSammelRg = New VorgabeStr("KT_ABA_Status_NachSammelRg", "berechnet", False)
            End If
            Return objRegie_KT_ABA_Status_NachSammelRg.Wert
        End Get
        Set(ByVal value As String)
            objRegie_KT_ABA_Status_NachSammelRg.Wert = value
            Me.PropertyChanged("Regie_KT_ABA_Status_NachSammelRg")
        End Set
    End Property

    ''' <summary>
    ''' Boolean over the integer key "NurAngelegteMonteure". Get treats any nonzero Wert as True.
    ''' </summary>
    Public Property Regie_NurAngelegteMonteure() As Boolean
        Get
            If objRegie_NurAngelegteMonteure Is Nothing Then
                objRegie_NurAngelegteMonteure = New VorgabeInt("NurAngelegteMonteure")
            End If
            Return objRegie_NurAngelegteMonteure.Wert <> 0
        End Get
        Set(ByVal value As Boolean)
            ' Writes -1 or 0 explicitly, the same values CInt(Boolean) gives elsewhere, so the
            ' getter's <> 0 test reads them back as True and False.
            If value = True Then
                objRegie_NurAngelegteMonteure.Wert = -1
            Else
                objRegie_NurAngelegteMonteure.Wert = 0
            End If
            Me.PropertyChanged("Regie_NurAngelegteMonteure")
        End Set
    End Property


    ''' <summary>
    ''' Read-only with no field. Each access calls VorgabeInt.GetVorgabewert for "WA_OhneMaterial"
    ''' with a default of 0.
    ''' </summary>
    Public ReadOnly Property Regie_WA_OhneMaterial As Integer
        Get
            Return VorgabeInt.GetVorgabewert("WA_OhneMaterial", 0)
        End Get
    End Property

    'SammelRechungMitBaustelle
    Public ReadOnly Property Regie_SammelRechungMitBaustelle As Integer
        Get
            ' Same direct lookup for "SammelRechungMitBaustelle", defaulting to 0. The key's
            ' spelling must match the stored entry as written.
            Return VorgabeInt.GetVorgabewert("SammelRechungMitBaustelle", 0)
        End Get
    End Property

    'SammelRechungMitArbeit
    Public ReadOnly Property Regie_SammelRechungMitArbeit As Integer
        Get
            ' Same direct lookup for "SammelRechungMitArbeit", defaulting to 0, with nothing
            ' cached between calls.
            Return VorgabeInt.GetVorgabewert("SammelRechungMitArbeit", 0)
        End Get
    End Property

    Public ReadOnly Property Regie_ABA_Termine_Checken() As Boolean
        Get
            ' CBool turns the registry integer into a flag: 0 gives False and any other value
            ' gives True. A missing entry gives the default 0, so False.
            Return CBool(RegistryInt.GetSetting(RegistrySection.RegieauftragVorgaben, "Regie_ABA_Termine_Checken", 0))
        End Get
    End Property

    Public ReadOnly Property Regie_BilderDrucken() As Boolean
        Get
            ' Reads "KT_BilderDrucken" on every access, using the same 0-is-False conversion.
            Return CBool(RegistryInt.GetSetting(RegistrySection.RegieauftragVorgaben, "KT_BilderDrucken", 0))
        End Get
    End Property

    Public ReadOnly Property Regie_Offene_ABA_Checken() As Boolean
        Get
            ' Reads "Offene_ABA_Checken" on every access, defaulting to False when the entry is
            ' missing.
            Return CBool(RegistryInt.GetSetting(RegistrySection.RegieauftragVorgaben, "Offene_ABA_Checken", 0))
        End Get
    End Property


    Public ReadOnly Property Regie_Offene_Angebote_Checken() As Boolean
        Get
            ' Reads "Offene_Angebote_Checken" on every access, defaulting to False when the entry
            ' is missing.
            Return CBool(RegistryInt.GetSetting(RegistrySection.RegieauftragVorgaben, "Offene_Angebote_Checken", 0))
        End Get
    End Property


    Public ReadOnly Property Regie_ABA_Outlook_Betreff() As String
        Get
            ' Returns the stored subject template or, if none is stored, a default that contains
            ' the placeholders {Name1}, {Nummer} and {Monteur} as literal text. Nothing here fills
            ' them in.
            Return RegistryStr.GetSetting(RegistrySection.RegieauftragVorgaben, "ABA_Outlook_Betreff", "Neuer ABA: {Name1}, {Nummer}, Monteur: {Monteur}")
        End Get
    End Property

    Public ReadOnly Property Regie_ABA_Outlook_Ort() As String
        Get
            ' Returns the stored location template, or the single placeholder "{Ort}" when the
            ' registry has no value.
            Return RegistryStr.GetSetting(RegistrySection.RegieauftragVorgaben, "ABA_Outlook_Ort", "{Ort}")
        End Get
    End Property

End Class
