Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Signs a request of the Amazon product service: adds access key, associate tag and time
''' stamp to the query, orders the parameters, signs "GET\nhost\n/onca/xml\nquery" with
''' HMAC-SHA256 and returns the whole request URL.
''' </summary>
Public Class SignedRequestHelper

    Private ReadOnly strAccessKey As String
    Private ReadOnly strAssociateTag As String
    Private ReadOnly strHost As String
    Private ReadOnly objSigner As HMACSHA256

    Public Sub New(ByVal accessKey As String, ByVal secretKey As String, ByVal associateTag As String, ByVal host As String)
        strAccessKey = accessKey
        strAssociateTag = associateTag
        strHost = host.ToLowerInvariant()
        objSigner = New HMACSHA256(Encoding.UTF8.GetBytes(secretKey))
    End Sub

    Public Function Sign(ByVal query As String) As String
        Dim parameter As New SortedDictionary(Of String, String)(StringComparer.Ordinal)
        For Each teil As String In query.Split("&"c)
            If teil = "" Then Continue For
            Dim pos As Integer = teil.IndexOf("="c)
            If pos < 0 Then parameter(teil) = "" Else parameter(teil.Substring(0, pos)) = Uri.UnescapeDataString(teil.Substring(pos + 1))
        Next
        parameter("AWSAccessKeyId") = strAccessKey
        If strAssociateTag <> "" Then parameter("AssociateTag") = strAssociateTag
        parameter("Timestamp") = DateTime.UtcNow.ToString("yyyy-MM-ddTHH:mm:ssZ")
        Dim kanonisch As String = String.Join("&", parameter.Select(Function(p) Kodieren(p.Key) & "=" & Kodieren(p.Value)))
        Dim signatur As String = Convert.ToBase64String(objSigner.ComputeHash(Encoding.UTF8.GetBytes("GET" & vbLf & strHost & vbLf & "/onca/xml" & vbLf & kanonisch)))
        Return "http://" & strHost & "/onca/xml?" & kanonisch & "&Signature=" & Kodieren(signatur)
    End Function

    ''' <summary>RFC 3986 encoding (upper-case hex; letters, digits and -_.~ stay).</summary>
    Private Shared Function Kodieren(ByVal wert As String) As String
        Return Uri.EscapeDataString(wert).Replace("!", "%21").Replace("'", "%27").Replace("(", "%28").Replace(")", "%29").Replace("*", "%2A")
    End Function

End Class
