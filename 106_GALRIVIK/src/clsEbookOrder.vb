''' <summary>
''' Holds the data of one e-book order: the customer, the title ID, the token, the download link,
''' the supplier chosen, the article and the order time. Each value sits in a private field behind a
''' plain get/set property. The Serializable attribute lets the whole object, artikel included, be
''' serialized, which needs clsBaseArtikel to be serializable as well.
''' </summary>
<Serializable()> _
Public Class clsEbookOrder

  ''' <summary>
  ''' String fields start as "" rather than Nothing.
  ''' </summary>
  Private strTitelID As String = ""
  Private strToken As String = ""
  Private strDownloadLink As String = ""
  ''' <summary>
  ''' Stays DateTime.MinValue until Bestelldatum is set.
  ''' </summary>
  Private datOrderTime As DateTime
  ''' <summary>
  ''' Stays Nothing until artikel is assigned.
  ''' </summary>
  Private m_artikel As clsBaseArtikel
  ''' <summary>
  ''' Takes the enum's zero value until BestelltBei is set.
  ''' </summary>
  Private enum_BestelltBei As BestellenBeiBarsortiment

  Private strKundenname As String = ""
  Private strKundenID As String = ""

  Public Property Kundenname() As String
    Get
      Return strKundenname
    End Get
    Set(ByVal value As String)
      strKundenname = value
    End Set
  End Property

  Public Property KundenID() As String
    Get
      Return strKundenID
    End Get
    Set(ByVal value As String)
      strKundenID = value
    End Set
  End Property

  Public Property TitelID() As String
    Get
      Return strTitelID
    End Get
    Set(ByVal value As String)
      strTitelID = value
    End Set
  End Property
  Public Property Token() As String
    Get
      Return strToken
    End Get
    Set(ByVal value As String)
      strToken = value
    End Set
  End Property
  Public Property DownloadLink() As String
    Get
      Return strDownloadLink
    End Get
    Set(ByVal value As String)
      strDownloadLink = value
    End Set
  End Property
  Public Property BestelltBei() As BestellenBeiBarsortiment
    Get
      Return enum_BestelltBei
    End Get
    Set(ByVal value As BestellenBeiBarsortiment)
      enum_BestelltBei = value
    End Set
  End Property
  Public Property artikel() As clsBaseArtikel
    Get
      Return m_artikel
    End Get
    Set(ByVal value As clsBaseArtikel)
      m_artikel = value
    End Set
  End Property
  Public Property Bestelldatum() As DateTime
    Get
      Return datOrderTime
    End Get
    Set(ByVal value As DateTime)
      datOrderTime = value
    End Set
  End Property

End Class
