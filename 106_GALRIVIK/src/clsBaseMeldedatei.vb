''' <summary>
''' Describes one Meldedatei and its records in the same shape as the ELS classes. The file path set
''' in the constructor also yields the file name and folder, and the date is fixed at creation.
''' clsBaseMeldedateiPosition is a flat record per line whose fields are text, except the delivered
''' part quantity and the error flag.
''' </summary>
Public Class clsBaseMeldedatei
    Private strDateiPfad As String = ""
    Private strDateiname As String = ""
    Private strPfad As String = ""
    Private datDatum As Date

    Public Sub New(ByVal Pfad As String, ByVal Datum As Date)
        ' Going through the property also fills Dateiname and Pfad, and any later assignment to
        ' DateiPfad recomputes both.
        DateiPfad = Pfad
        datDatum = Datum
    End Sub

    Public Property DateiPfad() As String
        Get
            Return strDateiPfad
        End Get
        Set(ByVal value As String)
            strDateiPfad = value
            strDateiname = System.IO.Path.GetFileName(strDateiPfad)
            strPfad = System.IO.Path.GetDirectoryName(strDateiPfad)
        End Set
    End Property
    Public ReadOnly Property Pfad() As String
        Get
            Return strPfad
        End Get
    End Property
    Public ReadOnly Property Dateiname() As String
        Get
            Return strDateiname
        End Get
    End Property

    Public ReadOnly Property Datum() As Date
        Get
            Return datDatum
        End Get
    End Property

    ''' <summary>
    ''' Nothing until assigned, because the constructor does not create the list.
    ''' </summary>
    Private listPositionen As List(Of clsBaseMeldedateiPosition)

    Public Property Positionen() As List(Of clsBaseMeldedateiPosition)
        Get
            Return listPositionen
        End Get
        Set(ByVal value As List(Of clsBaseMeldedateiPosition))
            listPositionen = value
        End Set
    End Property

End Class

Public Class clsBaseMeldedateiPosition
    Public Property SatzArt As String = ""
    Public Property VKNAbsender As String = ""
    Public Property QualifierAbsender As String = ""
    Public Property VKNEmpfaenger As String = ""
    Public Property QualifierEmpfaenger As String = ""
    Public Property ReferenznummerRueckmeldung As String = ""
    Public Property Vorgangnr As String = ""
    Public Property PositionsNr As String = ""
    Public Property Artikelnummer As String = ""
    Public Property QualifierArtikelnummer As String = ""
    Public Property Meldenummer As String = ""
    Public Property Vormerkkennzeichen As String = ""
    Public Property Lieferdatum As String = ""
    ''' <summary>
    ''' The only numeric field in the record; it starts at 0.
    ''' </summary>
    Public Property gelieferteTeilmenge As Integer = 0
    ''' <summary>
    ''' Nothing by default, unlike the text fields, which start as "".
    ''' </summary>
    Public Property OptionalPart() As String()
    ''' <summary>
    ''' Defaults to False, and no member of this class sets it.
    ''' </summary>
    Public Property Fehlerhaft As Boolean = False
End Class
