''' <summary>
''' Holds the keyword values ELODokument collects for one debtor document. Register is the target
''' register. Kurzbezeichnung is a name plus "." and KdNr. PNr is the transaction number or barcode.
''' Datum is the given document date or the record's own date. KdNr and KdRefNr are the customer and
''' reference customer. RechNr and GsNr are the invoice and credit note numbers. Nummer is the
''' document number chosen by status or type. Properties are plain get/set pairs without checks:
''' strings never assigned stay Nothing, and Datum keeps Date's default of 1 Jan 0001 until set.
''' </summary>
Public Class ELOMaskeDebitor

    Private m_Kurzbezeichnung As String
    Private m_Datum As Date
    Private m_PNr As String
    Private m_KdNr As String
    Private m_KdRefNr As String
    Private m_AngNr As String
    Private m_ABNr As String
    Private m_BlNr As String
    Private m_GsNr As String
    Private m_LsNr As String
    Private m_MahnNr As String
    Private m_MBLNr As String
    Private m_RechNr As String

    Private m_Register As DebitorRegister
    Private m_Nummer As String

    Public Sub New()

    End Sub


    Property Kurzbezeichnung() As String
        Get
            Return m_Kurzbezeichnung
        End Get
        Set(ByVal value As String)
            m_Kurzbezeichnung = value
        End Set
    End Property

    Property Datum() As Date
        Get
            Return m_Datum
        End Get
        Set(ByVal value As Date)
            m_Datum = value
        End Set
    End Property

    Property PNr() As String
        Get
            Return m_PNr
        End Get
        Set(ByVal value As String)
            m_PNr = value
        End Set
    End Property

    Property KdNr() As String
        Get
            Return m_KdNr
        End Get
        Set(ByVal value As String)
            m_KdNr = value
        End Set
    End Property

    Property KdRefNr() As String
        Get
            Return m_KdRefNr
        End Get
        Set(ByVal value As String)
            m_KdRefNr = value
        End Set
    End Property

    Property RechNr() As String
        Get
            Return m_RechNr
        End Get
        Set(ByVal value As String)
            m_RechNr = value
        End Set
    End Property

    Property GsNr() As String
        Get
            Return m_GsNr
        End Get
        Set(ByVal value As String)
            m_GsNr = value
        End Set
    End Property

    Property Register() As DebitorRegister
        Get
            Return m_Register
        End Get
        Set(ByVal value As DebitorRegister)
            m_Register = value
        End Set
    End Property

    Property Nummer() As String
        Get
            Return m_Nummer
        End Get
        Set(ByVal value As String)
            m_Nummer = value
        End Set
    End Property


End Class
