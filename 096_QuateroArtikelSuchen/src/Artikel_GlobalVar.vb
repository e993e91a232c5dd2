' Holds the article search options, loading them once when an instance is created and saving each
' persisted option as soon as its setter runs. VorgebenLesen fills the backing fields from the
' Artikel registry section, or from shared default values for two of them. The setters route
' through VorgabenSchreiben, which picks a typed registry or default-value store by a format
' string. A value only round-trips when the key text written by a setter equals the key read in
' VorgebenLesen.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben

Public Class Artikel_GlobalVar
    Inherits Quatero.Artikel.Daten.Artikel_GlobalVar


    Private m_OKBeiKlick As Boolean
    ''' <summary>
    ''' Plain auto property: it is neither loaded in VorgebenLesen nor saved when set.
    ''' </summary>
    Public Property MaxArtikelBeiVollTextSuche As Integer
    ''' <summary>
    ''' Loaded from the shared default values in VorgebenLesen, but setting it saves nothing.
    ''' </summary>
    Public Property Ref_EK_ÄnderungInHauptArtikelSchreiben As Boolean = False
    Private m_SuchFenster_MakroArtikelInWK As Boolean
    Private m_Suche_DatenAufEinmalBereitstellen As Boolean
    Private m_Suche_StandardMaskenModus As Quatero.Artikel.Daten.Artikel_GlobalVar.MaskenModus
    Private m_Suche_NotizzettelAnzeigen As Boolean

    Public Property SuchFenster_MakroArtikelInWK As Boolean
        Get
            Return m_SuchFenster_MakroArtikelInWK
        End Get
        Set(Value As Boolean)
            m_SuchFenster_MakroArtikelInWK = Value
            ' Passing True as LokalerWert sends the value to the Artikel registry section rather
            ' than to the shared default values.
            VorgabenSchreiben("SuchFenster_MakroArtikelInWK", m_SuchFenster_MakroArtikelInWK, "boolean", True)
        End Set
    End Property

    Public Property SuchFenster_OKBeiKlick As Boolean
        Get
            Return UtilBool.NZ(m_OKBeiKlick, 0)
        End Get
        Set(Value As Boolean)
            m_OKBeiKlick = Value
            VorgabenSchreiben("Artikel_SucheFenster_OKBeiKlick", m_OKBeiKlick, "boolean", True)
        End Set
    End Property

    Public Property Suche_StandardMaskenModus As Quatero.Artikel.Daten.Artikel_GlobalVar.MaskenModus
        Get
            ' The stored number is cast back to the enum; 0 is also the default that VorgebenLesen
            ' reads when no setting exists.
            Return CType(UtilInt.NZ(m_Suche_StandardMaskenModus, 0), Artikel_GlobalVar.MaskenModus)
        End Get
        Set(Value As Artikel_GlobalVar.MaskenModus)
            m_Suche_StandardMaskenModus = Value
            VorgabenSchreiben("Artikel_Suche_StandardMaskenModus", m_Suche_StandardMaskenModus, "int", True)
        End Set
    End Property

    Public Property Suche_NotizzettelAnzeigen As Boolean
        Get
            Return m_Suche_NotizzettelAnzeigen
        End Get
        Set(Value As Boolean)
            m_Suche_NotizzettelAnzeigen = Value
            VorgabenSchreiben("Artikel_Suche_NotizzettelAnzeigen", m_Suche_NotizzettelAnzeigen, "boolean", True)
        End Set
    End Property

    ''' <summary>
    ''' Filled from the shared default values with 1500 as fallback; assigning it is not persisted.
    ''' </summary>
    Public Property EingabeWarteZeitFürSuche As Integer

    Public Property Suche_DatenAufEinmalBereitstellen As Boolean
        Get
            Return m_Suche_DatenAufEinmalBereitstellen
        End Get
        Set(Value As Boolean)
            m_Suche_DatenAufEinmalBereitstellen = Value
            ' The key differs from the property name and must stay equal to the one read in
            ' VorgebenLesen, or the saved value would not be found on the next load.
            VorgabenSchreiben("Artikel_Suche_DatenGleichAnzeigen", Value, "boolean", True)
        End Set
    End Property

    ''' <summary>
    ''' Saves one value: DatenFormat chooses the typed store and LokalerWert chooses between the
    ''' registry (True) and the shared default values (False). Example: the
    ''' Suche_StandardMaskenModus setter passes "int" and True, so the value goes through UtilInt.NZ
    ''' into regInt.SaveSetting.
    ''' </summary>
    Private Sub VorgabenSchreiben(ByVal Key As String,
                                  ByVal Value As Object,
                                  ByVal DatenFormat As String,
                                  Optional ByVal LokalerWert As Boolean = False)

        Dim regString As RegistryStr = New RegistryStr(RegistrySection.Artikel)
        Dim regBool As RegistryBool = New RegistryBool(RegistrySection.Artikel)
        Dim regInt As RegistryInt = New RegistryInt(RegistrySection.Artikel)
        Dim regDouble As RegistryDouble = New RegistryDouble(RegistrySection.Artikel)

        Dim s As String
        Dim i As Integer
        Dim d As Double
        Dim b As Boolean

        Dim v_Int As VorgabeInt = New VorgabeInt
        Dim v_Double As VorgabeDouble = New VorgabeDouble
        Dim v_Bool As VorgabeBool = New VorgabeBool
        Dim v_String As VorgabeStr = New VorgabeStr

        Select Case DatenFormat
            Case "string"
                s = UtilString.NZ(Value)
                If LokalerWert Then
                    regString.SaveSetting(Key, s)
                Else
                    v_String.SaveVorgabewert(Key, s)
                End If
            Case "int"
                i = UtilInt.NZ(Value)
                If LokalerWert Then
                    regInt.SaveSetting(Key, i)
                Else
                    v_Int.SaveVorgabewert(Key, i)
                End If
            Case "double"
                d = UtilDouble.NZ(Value)
                If LokalerWert Then
                    regDouble.SaveSetting(Key, d)
                Else
                    v_Double.SaveVorgabewert(Key, d)
                End If
            Case "boolean"
                b = UtilBool.NZ(Value)
                If LokalerWert Then
                    regBool.SaveSetting(Key, b)
                Else
                    v_Bool.SaveVorgabewert(Key, b)
                End If
            ' An unsupported format only shows a message box; nothing is saved.
            Case Else
                MsgBox("VorgabenSchreiben: DatenFormat nicht unterstützt")
        End Select
    End Sub

    ''' <summary>
    ''' Fills the backing fields directly, so loading does not trigger the setters' writes; the
    ''' second argument of each call is the value used when nothing is stored yet.
    ''' </summary>
    Private Sub VorgebenLesen()
        Dim regString As RegistryStr = New RegistryStr(RegistrySection.Artikel)
        Dim regBool As RegistryBool = New RegistryBool(RegistrySection.Artikel)
        Dim regInt As RegistryInt = New RegistryInt(RegistrySection.Artikel)
        Dim regIntBasis As RegistryInt = New RegistryInt(RegistrySection.Basis)

        Dim v_String As VorgabeStr = New VorgabeStr

        EingabeWarteZeitFürSuche = VorgabeInt.GetVorgabewert("EingabeWarteZeitFürSuche", 1500)

        Ref_EK_ÄnderungInHauptArtikelSchreiben = VorgabeBool.GetVorgabewert("Ref_EK_ÄnderungInHauptArtikelSchreiben", False)

        m_OKBeiKlick = regBool.GetSetting("Artikel_SucheFenster_OKBeiKlick", True)

        m_SuchFenster_MakroArtikelInWK = regBool.GetSetting("SuchFenster_MakroArtikelInWK", True)
        m_Suche_DatenAufEinmalBereitstellen = regBool.GetSetting("Artikel_Suche_DatenGleichAnzeigen", False)
        m_Suche_StandardMaskenModus = CType(regInt.GetSetting("Artikel_Suche_StandardMaskenModus", 0), Artikel_GlobalVar.MaskenModus)
        ' Unlike the lines above, this assigns the property, so the loaded value is written
        ' straight back to the registry during construction.
        Suche_NotizzettelAnzeigen = regBool.GetSetting("Artikel_Suche_NotizzettelAnzeigen", True)


    End Sub

    ''' <summary>
    ''' Loading here means each new instance reflects the currently stored settings.
    ''' </summary>
    Public Sub New()
        VorgebenLesen()
    End Sub

End Class
