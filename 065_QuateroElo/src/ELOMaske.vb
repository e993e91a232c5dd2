''' <summary>
''' Two data holders carry the index values for documents filed under a mask: one for creditor
''' documents and one for EvrovanWord texts. The creditor holder can build its short name from the
''' attached address. KurzbezeichnungGenerieren reads the register choice from ELOVorgaben and puts
''' Name1, Name2 or SuchName in front of a dot and the address number. Adresse must be set before
''' that call, otherwise the call returns and leaves the short name as it was.
''' </summary>
Public Class ELOMaskeKreditor

    Private m_Kurzbezeichnung As String
    Private m_Datum As Date
    Private m_PNr As String
    Private m_KdNr As String
    Private m_KdRefNr As String
    Private m_BestNr As String
    Private m_RechNr As String
    Private m_BelNr As String
    Private m_LsNr As String
    Private m_GsNr As String
    ''' <summary>
    ''' Typed as KreditorRegister here, while the EvrovanWord holder keeps its register as plain
    ''' text.
    ''' </summary>
    Private m_Register As KreditorRegister
    Private m_Nummer As String

    ''' <summary>
    ''' Source for KurzbezeichnungGenerieren; setting another address does not update
    ''' Kurzbezeichnung until that method is called again.
    ''' </summary>
    Public Property Adresse As Adressen.Allgemein.Adresse

    Public Sub KurzbezeichnungGenerieren()

        ' Without an address, any earlier generated or assigned Kurzbezeichnung is kept unchanged.
        If Me.Adresse Is Nothing Then Exit Sub

        ' A new ELOVorgaben is created on each call, so the register choice is read fresh every
        ' time the short name is generated.
        Dim ELOKonstante As New ELOVorgaben
        Dim ELORegisteraktion As ELO.RegisterAblage

        'ELO-Kurzbezeichnung aufbereiten
        ELORegisteraktion = ELOKonstante.Register
        ' Reset first so that calling the method twice does not append a second name and number to
        ' the first result.
        m_Kurzbezeichnung = ""
        ' When the register setting matches none of the three cases, no name is added and the
        ' result starts with the dot, for example ".100" for address number 100.
        Select Case ELORegisteraktion
            Case ELO.RegisterAblage.Name1
                m_Kurzbezeichnung &= Adresse.Name1
            Case ELO.RegisterAblage.Name2
                m_Kurzbezeichnung &= Adresse.Name2
            Case ELO.RegisterAblage.SuchName
                m_Kurzbezeichnung &= Adresse.SuchName
        End Select
        ' Example: with SuchName "ABC" chosen and Nummer "100", the result is "ABC.100".
        m_Kurzbezeichnung &= "." & Adresse.Nummer
    End Sub

    Public Property Kurzbezeichnung() As String
        Get
            Kurzbezeichnung = m_Kurzbezeichnung
        End Get
        Set(ByVal Value As String)
            m_Kurzbezeichnung = Value
        End Set
    End Property
    Public Property Datum() As Date
        Get
            Datum = m_Datum
        End Get
        Set(ByVal Value As Date)
            m_Datum = Value
        End Set
    End Property
    Public Property PNr() As String
        Get
            PNr = m_PNr
        End Get
        Set(ByVal Value As String)
            m_PNr = Value
        End Set
    End Property
    Public Property KdNr() As String
        Get
            KdNr = m_KdNr
        End Get
        Set(ByVal Value As String)
            m_KdNr = Value
        End Set
    End Property
    Public Property KdRefNr() As String
        Get
            KdRefNr = m_KdRefNr
        End Get
        Set(ByVal Value As String)
            m_KdRefNr = Value
        End Set
    End Property

    Public Property RechNr() As String
        Get
            RechNr = m_RechNr
        End Get
        Set(ByVal Value As String)
            m_RechNr = Value
        End Set
    End Property

    Public Property Register() As KreditorRegister
        Get
            Register = m_Register
        End Get
        Set(ByVal Value As KreditorRegister)
            m_Register = Value
        End Set
    End Property
    Public Property Nummer() As String
        Get
            Nummer = m_Nummer
        End Get
        Set(ByVal Value As String)
            m_Nummer = Value
        End Set
    End Property
End Class
''' <summary>
''' Index values for a document filed under the mask "EvrovanWord".
''' </summary>
Public Class ELOMaskeEvrovanWord

    Private m_Kurzbezeichnung As String
    Private m_Datum As Date
    Private m_Art As String
    Private m_KdNr As String
    ''' <summary>
    ''' Kept as text, unlike the creditor holder, and set to the mask name by the constructor.
    ''' </summary>
    Private m_Register As String

    ''' <summary>
    ''' Register defaults to the same text as c_strMaskNameEvrovanWord, which is also the last folder
    ''' name in strStruct(15).
    ''' </summary>
    Public Sub New()
        'Default Setting ELOMaskeName für EvrovanWord-Texte
        m_Register = "EvrovanWord"
    End Sub

    Public Property Kurzbezeichnung() As String
        Get
            Kurzbezeichnung = m_Kurzbezeichnung
        End Get
        Set(ByVal Value As String)
            m_Kurzbezeichnung = Value
        End Set
    End Property
    Public Property Datum() As Date
        Get
            Datum = m_Datum
        End Get
        Set(ByVal Value As Date)
            m_Datum = Value
        End Set
    End Property
    Public Property Art() As String
        Get
            Art = m_Art
        End Get
        Set(ByVal Value As String)
            m_Art = Value
        End Set
    End Property
    Public Property KdNr() As String
        Get
            KdNr = m_KdNr
        End Get
        Set(ByVal Value As String)
            m_KdNr = Value
        End Set
    End Property
    Public Property Register() As String
        Get
            Register = m_Register
        End Get
        Set(ByVal Value As String)
            m_Register = Value
        End Set
    End Property
End Class
