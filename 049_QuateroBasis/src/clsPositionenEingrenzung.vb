''' <summary>
''' Collects filter settings for selecting positions: from/to pairs for LfdNummer, NachtragKZ,
''' Aufmaßblatt, ZuschlagGruppe and Lieferschein, plus flags. Each filter property's setter stores
''' the value and then calls the overridable PropertyChanged hook with the property's name, so a
''' subclass can react to every change. The shared ...Möglich functions decide from an AuftragStatus
''' which quantity sources apply, and each has an instance overload that passes the current
''' AuftragStatus. MengeAus selects the quantity source, and the value 3 also makes the Aufmaßblatt
''' range visible. EingrenzungKey folds the ranges into one comparable string.
''' </summary>
Public Class clsPositionenEingrenzung

    ''' <summary>
    ''' These are plain auto-properties, so setting them does not call PropertyChanged.
    ''' </summary>
    Public Overridable Property Connection As SqlClient.SqlConnection
    Public Overridable Property ProgID As String

    Private strAuftragNr As String
    Public Overridable Property AuftragNr As String
        Get
            AuftragNr = strAuftragNr
        End Get
        Set(ByVal vdata As String)
            strAuftragNr = vdata
            PropertyChanged("AuftragNr")
        End Set
    End Property
    ''' <summary>
    ''' Feeds the instance overloads of the ...Möglich functions below.
    ''' </summary>
    Private intAuftragStatus As evrovanProjektauftrag.TypAuftragStatus
    Public Overridable Property AuftragStatus As evrovanProjektauftrag.TypAuftragStatus
        Get
            AuftragStatus = intAuftragStatus
        End Get
        Set(ByVal vdata As evrovanProjektauftrag.TypAuftragStatus)
            intAuftragStatus = vdata
            PropertyChanged("AuftragStatus")
        End Set
    End Property
    Private strSonstKey As String
    Public Overridable Property SonstKey As String
        Get
            SonstKey = strSonstKey
        End Get
        Set(ByVal vdata As String)
            strSonstKey = vdata
            PropertyChanged("SonstKey")
        End Set
    End Property

    ''' <summary>
    ''' The range fields start as "". The Lieferschein and NachtragKZ fields start as Nothing, which
    ''' concatenates like "" in EingrenzungKey.
    ''' </summary>
    Private strVonLfdNummer As String = ""
    Public Overridable Property VonLfdNummer As String
        Get
            VonLfdNummer = strVonLfdNummer
        End Get
        Set(ByVal vdata As String)
            strVonLfdNummer = vdata
            PropertyChanged("VonLfdNummer")
        End Set
    End Property
    Private strBisLfdNummer As String = ""
    Public Overridable Property BisLfdNummer As String
        Get
            BisLfdNummer = strBisLfdNummer
        End Get
        Set(ByVal vdata As String)
            strBisLfdNummer = vdata
            PropertyChanged("BisLfdNummer")
        End Set
    End Property
    Private blnIgnorierte As Boolean = False
    Public Overridable Property Ignorierte As Boolean
        Get
            Ignorierte = blnIgnorierte
        End Get
        Set(ByVal vdata As Boolean)
            blnIgnorierte = vdata
            PropertyChanged("Ignorierte")
        End Set
    End Property

    Private blnMitEingrenzungZuschlagGruppe As Boolean
    Public Property MitEingrenzungZuschlagGruppe As Boolean
        Get
            Return blnMitEingrenzungZuschlagGruppe
        End Get
        Set(ByVal value As Boolean)
            blnMitEingrenzungZuschlagGruppe = value
            PropertyChanged("MitEingrenzungZuschlagGruppe")
        End Set
    End Property
    Private blnMitZuschlagGruppe As Boolean
    Public Property MitZuschlagGruppe As Boolean
        Get
            Return blnMitZuschlagGruppe
        End Get
        Set(ByVal value As Boolean)
            blnMitZuschlagGruppe = value
            PropertyChanged("MitZuschlagGruppe")
        End Set
    End Property
    Private strVonZuschlagGruppe As String = ""
    Public Overridable Property VonZuschlagGruppe As String
        Get
            Return strVonZuschlagGruppe
        End Get
        Set(ByVal value As String)
            strVonZuschlagGruppe = value
            PropertyChanged("VonZuschlagGruppe")
        End Set
    End Property
    Private strBisZuschlagGruppe As String = ""
    Public Overridable Property BisZuschlagGruppe As String
        Get
            Return strBisZuschlagGruppe
        End Get
        Set(ByVal value As String)
            strBisZuschlagGruppe = value
            PropertyChanged("BisZuschlagGruppe")
        End Set
    End Property
    Private blnZuschlagGruppenEingrenzung As Boolean
    Public Property ZuschlagGruppenEingrenzung As Boolean
        Get
            Return blnZuschlagGruppenEingrenzung
        End Get
        Set(ByVal value As Boolean)
            blnZuschlagGruppenEingrenzung = value
            PropertyChanged("ZuschlagGruppenEingrenzung")
        End Set
    End Property
    Private blnPosOhneZuschlagGruppe As Boolean
    Public Overridable Property PosOhneZuschlagGruppe As Boolean
        Get
            Return blnPosOhneZuschlagGruppe
        End Get
        Set(ByVal value As Boolean)
            blnPosOhneZuschlagGruppe = value
            PropertyChanged("PosOhneZuschlagGruppe")
        End Set
    End Property


    Private blnMitEingrenzungAufmass As Boolean
    Public Property MitEingrenzungAufmass As Boolean
        Get
            Return blnMitEingrenzungAufmass
        End Get
        Set(ByVal value As Boolean)
            blnMitEingrenzungAufmass = value
            PropertyChanged("MitEingrenzungAufmass")
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored bound only while MengeAus is 3, and "" otherwise. The stored
    ''' value survives a change of mode and reappears when 3 is selected again.
    ''' </summary>
    Private strVonAufmaßblatt As String = ""
    Public Overridable Property VonAufmaßblatt As String
        Get
            ' kein Key, wenn Mengen nicht aus Aufmaß entnommen
            If MengeLautAufmass Then
                Return strVonAufmaßblatt
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            strVonAufmaßblatt = value
            PropertyChanged("VonAufmaßblatt")
        End Set
    End Property
    Private strBisAufmaßblatt As String = ""
    Public Overridable Property BisAufmaßblatt As String
        Get
            ' kein Key, wenn Mengen nicht aus Aufmaß entnommen
            If MengeLautAufmass Then
                Return strBisAufmaßblatt
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            strBisAufmaßblatt = value
            PropertyChanged("BisAufmaßblatt")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to True, unlike the other flags, which start as False.
    ''' </summary>
    Private blnAuchOhneAufmaßblatt As Boolean = True
    Public Overridable Property AuchOhneAufmaßblatt As Boolean
        Get
            Return blnAuchOhneAufmaßblatt
        End Get
        Set(ByVal value As Boolean)
            blnAuchOhneAufmaßblatt = value
            PropertyChanged("AuchOhneAufmaßblatt")
        End Set
    End Property

    ''' <summary>
    ''' The Lieferschein range is not part of EingrenzungKey, so two filters that differ only here
    ''' produce the same key.
    ''' </summary>
    Private strVonLieferschein As String
    Public Overridable Property VonLieferschein As String
        Get
            Return strVonLieferschein
        End Get
        Set(ByVal value As String)
            strVonLieferschein = value
            PropertyChanged("VonLieferschein")
        End Set
    End Property
    Private strBisLieferschein As String
    Public Overridable Property BisLieferschein As String
        Get
            Return strBisLieferschein
        End Get
        Set(ByVal value As String)
            strBisLieferschein = value
            PropertyChanged("BisLieferschein")
        End Set
    End Property


    Private blnNachtragKZ As Boolean
    Public Property NachtragKZ As Boolean
        Get
            Return blnNachtragKZ
        End Get
        Set(ByVal value As Boolean)
            blnNachtragKZ = value
            PropertyChanged("NachtragKZ")
        End Set
    End Property
    Private strVonNachtragKZ As String
    Public Overridable Property VonNachtragKZ As String
        Get
            Return strVonNachtragKZ
        End Get
        Set(ByVal value As String)
            strVonNachtragKZ = value
            PropertyChanged("VonNachtragKZ")
        End Set
    End Property
    Private strBisNachtragKZ As String
    Public Overridable Property BisNachtragKZ As String
        Get
            Return strBisNachtragKZ
        End Get
        Set(ByVal value As String)
            strBisNachtragKZ = value
            PropertyChanged("BisNachtragKZ")
        End Set
    End Property

    ''' <summary>
    ''' Delegates to the shared overload with the current AuftragStatus.
    ''' </summary>
    Public Overridable Function MengeLautAufmaßblattMöglich() As Boolean
        ' für mögliche Vorgänge, bei denen Mengenherkunft Aufmaßblatt gilt
        Return MengeLautAufmaßblattMöglich(AuftragStatus)
    End Function
    ''' <summary>
    ''' True only for StatusAuftragBestätigung and StatusSchlußRechnung. Any other status falls off
    ''' the end and returns False, the default Boolean value.
    ''' </summary>
    Public Shared Function MengeLautAufmaßblattMöglich(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus) As Boolean
        ' für mögliche Vorgänge, bei denen Mengenherkunft Aufmaßblatt gilt
        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Or _
            AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
            Return True
        End If
    End Function
    Public Function MengeLautLieferscheinMöglich() As Boolean
        ' für mögliche Vorgänge, bei denen Mengenherkunft Lieferschein gilt
        Return MengeLautLieferscheinMöglich(AuftragStatus)
    End Function
    ''' <summary>
    ''' Accepts the same two statuses as MengeLautAufmaßblattMöglich.
    ''' </summary>
    Public Shared Function MengeLautLieferscheinMöglich(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus) As Boolean
        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Or _
           AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
            Return True
        End If
    End Function
    Public Function MengeAusAufmaßspalteMöglich() As Boolean
        Return MengeAusAufmaßspalteMöglich(AuftragStatus)
    End Function
    ''' <summary>
    ''' True for StatusAngebot, StatusAbschlagRechnung and StatusGutschrift, none of which the two
    ''' functions above accept.
    ''' </summary>
    Public Shared Function MengeAusAufmaßspalteMöglich(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus) As Boolean
        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Or _
           AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Or _
           AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Then
            Return True
        End If
    End Function
    Public Overridable Function MengeAusLieferspalteMöglich() As Boolean
        Return MengeAusLieferspalteMöglich(AuftragStatus)
    End Function
    ''' <summary>
    ''' Returns False for every status; the parameter is never read.
    ''' </summary>
    Public Shared Function MengeAusLieferspalteMöglich(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Code for the quantity source. In this class only the value 3 has a meaning, through
    ''' MengeLautAufmass.
    ''' </summary>
    Private intMengeAus As Integer
    Public Overridable Property MengeAus As Integer
        Get
            Return intMengeAus
        End Get
        Set(ByVal value As Integer)
            intMengeAus = value
            PropertyChanged("MengeAus")
        End Set
    End Property
    Public Property MengeLautAufmass As Boolean
        Get
            Return (MengeAus = 3)
        End Get
        Set(ByVal value As Boolean)
            ' Assigning False changes nothing, so the getter keeps returning True; to leave mode
            ' 3, assign another value to MengeAus. Setting True goes through MengeAus and raises
            ' PropertyChanged("MengeAus").
            If value Then
                MengeAus = 3
            End If
        End Set
    End Property

    Private blnNurBelegteHierarchiestufen As Boolean = False
    Public Property NurBelegteHierarchiestufen As Boolean
        Get
            Return blnNurBelegteHierarchiestufen
        End Get
        Set(ByVal value As Boolean)
            blnNurBelegteHierarchiestufen = value
            PropertyChanged("NurBelegteHierarchiestufen")
        End Set
    End Property

    ''' <summary>
    ''' Compares strings, not numbers: Von "10", Bis "20" and Wert "3" give False, because "3" sorts
    ''' after "20". An empty bound leaves that side open, and with both bounds empty every value
    ''' passes.
    ''' </summary>
    Private Function StringEingrenzungOK(ByVal Von As String, ByVal Bis As String, ByVal Wert As String) As Boolean
        If Von <> "" AndAlso Bis <> "" Then
            Return (Von <= Wert AndAlso Wert <= Bis)
        ElseIf Von <> "" Then
            Return (Von <= Wert)
        ElseIf Bis <> "" Then
            Return (Wert <= Bis)
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Empty here. The filter setters call it with their own name, so an override is where changes
    ''' can be observed.
    ''' </summary>
    Public Overridable Sub PropertyChanged(ByVal Name As String)
    End Sub

    ''' <summary>
    ''' Example: Lfd 1 to 5, MengeAus 3, Aufmaß A to B, AuchOhneAufmaßblatt True and everything else
    ''' empty gives "1-5;-;A-B;-;3;True;". The Aufmaß pair reads "" unless MengeAus is 3, and the
    ''' Mit... flags, Ignorierte and NurBelegteHierarchiestufen are left out.
    ''' </summary>
    Public Function EingrenzungKey() As String
        Return _
            VonLfdNummer & "-" & BisLfdNummer & ";" & VonNachtragKZ & "-" & BisNachtragKZ & ";" & _
            VonAufmaßblatt & "-" & BisAufmaßblatt & ";" & VonZuschlagGruppe & "-" & BisZuschlagGruppe & ";" & _
            MengeAus & ";" & AuchOhneAufmaßblatt & ";"
    End Function

End Class
