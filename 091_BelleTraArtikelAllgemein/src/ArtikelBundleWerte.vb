''' <summary>
''' Stores summed VK and EK amounts of an article bundle in Brutto and Netto form, an average MWST
''' rate, and four-element Anteile arrays for each; it computes nothing and only keeps what callers
''' assign.
''' </summary>
Public Class ArtikelBundleWerte
    Private m_MWSTSatzSchnitt As Double
    Private m_SumVKBrutto As Double
    Private m_SumVKNetto As Double
    Private m_SumEKBrutto As Double
    Private m_SumEKNetto As Double

    ''' <summary>
    ''' The bound 3 is the upper index, so each array starts with four zeroed elements, indices 0 to
    ''' 3.
    ''' </summary>
    Private m_VKAnteileBrutto(3) As Double
    Private m_VKAnteileNetto(3) As Double
    Private m_EKAnteileBrutto(3) As Double
    Private m_EKAnteileNetto(3) As Double


    Property MWSTSatzSchnitt As Double
        Get
            Return m_MWSTSatzSchnitt
        End Get
        Set(ByVal value As Double)
            m_MWSTSatzSchnitt = value
        End Set
    End Property

    Property SumVKBrutto As Double
        Get
            Return m_SumVKBrutto
        End Get
        Set(ByVal value As Double)
            m_SumVKBrutto = value
        End Set
    End Property

    Property SumVKNetto As Double
        Get
            Return m_SumVKNetto
        End Get
        Set(ByVal value As Double)
            m_SumVKNetto = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only alias that returns SumVKNetto, so changing SumVKNetto also changes VK.
    ''' </summary>
    ReadOnly Property VK As Double
        Get
            Return m_SumVKNetto
        End Get
    End Property


    Property SumEKBrutto As Double
        Get
            Return m_SumEKBrutto
        End Get
        Set(ByVal value As Double)
            m_SumEKBrutto = value
        End Set
    End Property

    Property SumEKNetto As Double
        Get
            Return m_SumEKNetto
        End Get
        Set(ByVal value As Double)
            m_SumEKNetto = value
        End Set
    End Property


    ''' <summary>
    ''' The getter returns the stored array itself, so writes into its elements change this object;
    ''' the setter accepts any array, including Nothing.
    ''' </summary>
    Property VKAnteileBrutto As Double()
        Get
            Return m_VKAnteileBrutto
        End Get
        Set(ByVal value As Double())
            m_VKAnteileBrutto = value
        End Set
    End Property


    Property VKAnteileNetto As Double()
        Get
            Return m_VKAnteileNetto
        End Get
        Set(ByVal value As Double())
            m_VKAnteileNetto = value
        End Set
    End Property


    Property EKAnteileBrutto As Double()
        Get
            Return m_EKAnteileBrutto
        End Get
        Set(ByVal value As Double())
            m_EKAnteileBrutto = value
        End Set
    End Property


    ''' <summary>
    ''' Shares and replaces its array the same way as VKAnteileBrutto.
    ''' </summary>
    Property EKAnteileNetto As Double()
        Get
            Return m_EKAnteileNetto
        End Get
        Set(ByVal value As Double())
            m_EKAnteileNetto = value
        End Set
    End Property
End Class
