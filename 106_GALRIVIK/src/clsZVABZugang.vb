''' <summary>
''' Holds search and price-display settings on top of clsBaseZugang: records per read, one database
''' switch, a region number, and price and postage surcharges, kept as strings. propURL falls back
''' to a fixed search URL when strURL is empty. Each ÜberSockel getter whose own field is "0" or
''' empty copies the matching base field (Portoaufschlag, PreisProzentsatz or PreisFix) into it and
''' returns that. For example, PreisProzentsatz "10" with PreisProzentsatzÜberSockel "0" reads as
''' "10", and it stays "10" even if PreisProzentsatz changes later.
''' </summary>
Public Class clsZVABZugang

    Inherits clsBaseZugang

    Private strRecordsPerRead As String = "2"
    Private strMaxHits As String = "100"

    Private UseDB_ZVAB As UseDBArt = UseDBArt.Deaktiviert
    Private intRegion As Integer = 0
    Private blnPreisanzeigeerhoehen As Boolean = False
    Private strPreisProzentsatz As String = "0"
    Private strPreisFix As String = "0"
    Private blnPreisanzeigeErhoehenFix As Boolean = False
    Private blnPortoAufschlagen As Boolean
    Private strPortoaufschlag As String = "0"
    Private strPortoaufschlagÜberSockel As String = "0"
    Private strPreisProzentsatzÜberSockel As String = "0"
    Private strPreisFixÜberSockel As String = "0"

    Public Property Region() As Integer
        Get
            Return intRegion
        End Get
        Set(ByVal value As Integer)
            intRegion = value
        End Set
    End Property

    Public Property propRecordsPerRead() As String
        Get
            Return strRecordsPerRead
        End Get
        Set(ByVal value As String)
            strRecordsPerRead = value
        End Set
    End Property

    Public Property propUseDB_ZVAB() As UseDBArt
        Get
            Return UseDB_ZVAB
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_ZVAB = value
        End Set
    End Property


    Public Property PreisanzeigeErhoehen() As Boolean
        Get
           Return blnPreisanzeigeerhoehen
        End Get
        Set(ByVal value As Boolean)
            blnPreisanzeigeerhoehen = value
        End Set
    End Property


    Public Property PreisProzentsatz() As String
        Get
            Return strPreisProzentsatz
        End Get
        Set(ByVal value As String)
            strPreisProzentsatz = value
        End Set
    End Property

    Public Property PreisFix() As String
        Get
            Return strPreisFix
        End Get
        Set(ByVal value As String)
            strPreisFix = value
        End Set
    End Property

    Public Property PreisanzeigeErhoehenFix() As Boolean
        Get
            Return blnPreisanzeigeErhoehenFix
        End Get
        Set(ByVal value As Boolean)
            blnPreisanzeigeErhoehenFix = value
        End Set
    End Property


    Public Overrides Property propURL() As String
        Get
            If strURL = "" Then Return "http://search2.abebooks.com/search?"
            Return strURL
        End Get
        Set(ByVal value As String)
            strURL = value
        End Set
    End Property

    Public Property PortoAufschlagen As Boolean
        Get
            Return blnPortoAufschlagen
        End Get
        Set(value As Boolean)
            blnPortoAufschlagen = value
        End Set
    End Property

    Public Property Portoaufschlag As String
        Get
            Return strPortoaufschlag
        End Get
        Set(value As String)
            strPortoaufschlag = value
        End Set
    End Property

    Public Property PortoaufschlagÜberSockel As String
        Get
            If strPortoaufschlagÜberSockel = "0" Or strPortoaufschlagÜberSockel = "" Then
                strPortoaufschlagÜberSockel = strPortoaufschlag
            End If
            Return strPortoaufschlagÜberSockel
        End Get
        Set(value As String)
            strPortoaufschlagÜberSockel = value
        End Set
    End Property

    Public Property PreisProzentsatzÜberSockel As String
        Get
            If strPreisProzentsatzÜberSockel = "0" Or strPreisProzentsatzÜberSockel = "" Then
                strPreisProzentsatzÜberSockel = strPreisProzentsatz
            End If
            Return strPreisProzentsatzÜberSockel
        End Get
        Set(value As String)
            strPreisProzentsatzÜberSockel = value
        End Set
    End Property

    Public Property PreisFixÜberSockel As String
        Get
            If strPreisFixÜberSockel = "0" Or strPreisFixÜberSockel = "" Then
                strPreisFixÜberSockel = strPreisFix
            End If
            Return strPreisFixÜberSockel
        End Get
        Set(value As String)
            strPreisFixÜberSockel = value
        End Set
    End Property

End Class
