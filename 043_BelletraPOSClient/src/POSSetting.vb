''' <summary>
''' Holds the point-of-sale hardware settings as plain properties over private fields: customer
''' display port and type, cash drawer port, import folder, update interval, a batch flag with a
''' file path, and receipt printer connection, cut flag and type. Setters store values without
''' validation, and fields with initializers supply defaults until they are overwritten.
''' </summary>
Public Class POSSetting

#Region "Felder"
    Private m_KassenDisplay_Port As String = "COM1"
    Private m_KassenDisplayTyp As SerialPortClient.KassenDisplayConfig = SerialPortClient.KassenDisplayConfig.Epson
    Private m_CashDrawer_port As String = "COM2"
    Private m_ImportFolder As String = ""
    ''' <summary>
    ''' Kept as Integer even though the public property exposes it as String.
    ''' </summary>
    Private m_UpdateIntervall As Integer = 1000
    Private m_KasseAufUeberBatch As Boolean
    ''' <summary>
    ''' No initializer, so this reads as Nothing until the property is assigned.
    ''' </summary>
    Private m_DateipfadKasseOpen As String
    ''' <summary>
    ''' Also starts as Nothing, unlike the two port fields, which have defaults.
    ''' </summary>
    Private m_BondruckerAnschluss As String


    ''' <summary>
    ''' Defaults to False because it has no initializer.
    ''' </summary>
    Private m_BondruckerSchneidet As Boolean
    Private m_BonDruckerTyp As BonDruck.DruckerTyp = BonDruck.DruckerTyp.Text
#End Region


#Region "Eigenschaften"
    ''' <summary>
    ''' Any string is accepted; whether the port exists is not checked here.
    ''' </summary>
    Public Property KassenDisplay_Port As String
        Get
            Return m_KassenDisplay_Port
        End Get
        Set(ByVal value As String)
            m_KassenDisplay_Port = value
        End Set
    End Property


  
    Public Property KassenDisplayTyp As SerialPortClient.KassenDisplayConfig
        Get
            Return m_KassenDisplayTyp
        End Get
        Set(ByVal value As SerialPortClient.KassenDisplayConfig)
            m_KassenDisplayTyp = value
        End Set
    End Property

    Public Property CashDrawer_port As String
        Get
            Return m_CashDrawer_port
        End Get
        Set(ByVal value As String)
            m_CashDrawer_port = value
        End Set
    End Property

    Public Property ImportFolder As String
        Get
            Return m_ImportFolder
        End Get
        Set(ByVal value As String)
            m_ImportFolder = value
        End Set
    End Property


    ''' <summary>
    ''' Converts implicitly between String and the Integer field: the getter turns 1000 into "1000",
    ''' and setting "2500" stores 2500, while a non-numeric string raises InvalidCastException at
    ''' assignment.
    ''' </summary>
    Public Property UpdateIntervall As String
        Get
            Return m_UpdateIntervall
        End Get
        Set(ByVal value As String)
            m_UpdateIntervall = value
        End Set
    End Property

    Public Property KasseAufUeberBatch As Boolean
        Get
            Return m_KasseAufUeberBatch
        End Get
        Set(ByVal value As Boolean)
            m_KasseAufUeberBatch = value
        End Set
    End Property

    Public Property DateipfadKasseOpen As String
        Get
            Return m_DateipfadKasseOpen
        End Get
        Set(ByVal value As String)
            m_DateipfadKasseOpen = value

        End Set
    End Property

    Public Property BondruckerAnschluss As String
        Get
            Return m_BondruckerAnschluss
        End Get
        Set(ByVal value As String)
            m_BondruckerAnschluss = value

        End Set
    End Property


    Public Property BondruckerSchneidet As Boolean
        Get
            Return m_BondruckerSchneidet
        End Get
        Set(ByVal value As Boolean)
            m_BondruckerSchneidet = value

        End Set
    End Property

    Public Property BonDruckerTyp As BonDruck.DruckerTyp
        Get
            Return m_BonDruckerTyp
        End Get
        Set(ByVal value As BonDruck.DruckerTyp)
            m_BonDruckerTyp = value

        End Set
    End Property
#End Region

End Class
