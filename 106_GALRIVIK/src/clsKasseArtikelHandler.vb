''' <summary>
''' Holds the till form and the current receipt, and looks up articles by ISBN through the online
''' sources configured in Grunddaten.
''' </summary>
Public Class clsKasseArtikelHandler
    Private frmKasse As GALRIVIK.Kasse
    Private objCurBeleg As clsKassenBeleg

    Public Property CurrentBeleg() As clsKassenBeleg
        Get
            Return objCurBeleg
        End Get
        Set(value As clsKassenBeleg)
            objCurBeleg = value
        End Set
    End Property

    Private objOnlineDBHandler As New clsSearchHandler()

    ''' <summary>
    ''' The online sources are built here, so lookups work without further setup once the handler
    ''' exists.
    ''' </summary>
    Public Sub New(ByRef KasseForm As GALRIVIK.Kasse)
        frmKasse = KasseForm
        initOnlineDB()

    End Sub

    Private Sub initOnlineDB()
        ' BratavanKOE and Bratavan are separate clsBratavanApi instances that differ only in the
        ' constructor flag. Each is checked against its own access settings.
        objOnlineDBHandler.BratavanKOE = New clsBratavanApi(True)
        objOnlineDBHandler.Bratavan = New clsBratavanApi(False)
        objOnlineDBHandler.KNV = New clsKNVAPI()
        objOnlineDBHandler.Umbreit = New clsUmbreitAPI()
        objOnlineDBHandler.VLB = New clsVLBAPI()
    End Sub

    Public Sub ArtikelEintragen(ISBN As String)

    End Sub

    Public Sub setMenge(menge As Integer)

    End Sub

    ''' <summary>
    ''' Sources are tried in a fixed order: BratavanKOE, KNV, Bratavan, Umbreit, VLB. The first
    ''' non-Nothing result wins, and later sources are not queried. A source is skipped unless both
    ''' propOnlineBenutzen and alleDatenVersorgt are set. The result is Nothing when no source is
    ''' enabled or none finds the ISBN.
    ''' </summary>
    Private Function getArtikelViaISBN(ISBN As String) As GALRIVIK.clsBaseArtikel
        Dim result As GALRIVIK.clsBaseArtikel

        ' And is not short-circuiting, so alleDatenVersorgt is read even when propOnlineBenutzen
        ' is False.
        If Grunddaten.KOEZugang.propOnlineBenutzen And Grunddaten.KOEZugang.alleDatenVersorgt Then
            ' The ISBN is passed as both constructor arguments of the query article.
            result = objOnlineDBHandler.BratavanKOE.getArtikelViaISBN(New GALRIVIK.clsBaseArtikel(ISBN, ISBN))
            If Not result Is Nothing Then Return result
        End If
        If Grunddaten.KNVZugang.propOnlineBenutzen And Grunddaten.KNVZugang.alleDatenVersorgt Then
            result = objOnlineDBHandler.KNV.getArtikelViaISBN(New GALRIVIK.clsBaseArtikel(ISBN, ISBN))
            If Not result Is Nothing Then Return result
        End If
        If Grunddaten.BratavanZugang.propOnlineBenutzen And Grunddaten.BratavanZugang.alleDatenVersorgt Then
            result = objOnlineDBHandler.Bratavan.getArtikelViaISBN(New GALRIVIK.clsBaseArtikel(ISBN, ISBN))
            If Not result Is Nothing Then Return result
        End If
        If Grunddaten.UmbreitZugang.propOnlineBenutzen And Grunddaten.UmbreitZugang.alleDatenVersorgt Then
            result = objOnlineDBHandler.Umbreit.getArtikelViaISBN(New GALRIVIK.clsBaseArtikel(ISBN, ISBN))
            If Not result Is Nothing Then Return result
        End If
        If Grunddaten.VLBZugang.propOnlineBenutzen And Grunddaten.VLBZugang.alleDatenVersorgt Then
            result = objOnlineDBHandler.VLB.getArtikelViaISBN(New GALRIVIK.clsBaseArtikel(ISBN, ISBN))
            If Not result Is Nothing Then Return result
        End If
        Return Nothing
    End Function
End Class
