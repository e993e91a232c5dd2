''' <summary>
''' The search services of one search: each bibliography or market place that the search window
''' starts gets its object here, and closing the program closes all their connections.
''' </summary>
Public Class clsSearchHandler

    Public Property KNV As clsKNVAPI
    Public Property KNVBG As clsKNVAPI
    Public Property VLB As clsVLBAPI
    Public Property VLB_Schulbuch As clsVLBAPI
    Public Property Umbreit As clsUmbreitAPI
    Public Property Bratavan As clsBratavanApi
    Public Property BratavanKOE As clsBratavanApi
    Public Property Libras As clsLibrasAPI
    Public Property Buchfreund As clsBuchfreundAPI
    Public Property Booklooker As clsBooklookerAPI
    Public Property Amazon As clsAmazonAPI
    Public Property AbeBooks As clsAbeBooksAPI
    Public Property BelletraAngebote As clsBelletraWebserviceAPI
    Public Property BelletraGesuche As clsBelletraWebserviceAPI
    Public Property BelletraLibrasAngebote As clsBelletraWebserviceAPI

    ''' <summary>Closes the connection of every search service that was opened; a failing one does
    ''' not keep the others open. With mitBelletra the Belletra web service searches are closed too.</summary>
    Public Sub CloseAllDatabases(ByVal mitBelletra As Boolean)
        Dim apis As New List(Of clsBaseBibliographieAPI) From {KNV, KNVBG, VLB, VLB_Schulbuch, Umbreit, Libras, Buchfreund, Booklooker, Amazon, AbeBooks}
        If mitBelletra Then apis.AddRange({BelletraAngebote, BelletraGesuche, BelletraLibrasAngebote})
        For Each api As clsBaseBibliographieAPI In apis
            If api Is Nothing Then Continue For
            Try
                api.CloseDatabase()
            Catch ex As Exception
            End Try
        Next
    End Sub

End Class
