' Builds the status text shown for an order row from two bound values: the header status and the
' sub-position status. Each status is first mapped with GetStatusFürUnterpos. If the mapped values
' differ, the header's text is shown; otherwise the sub-position's text is shown. Any failure,
' such as a missing or non-numeric value, yields "unbekannter Status".
Imports System
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data
Imports Quatero.Projektauftrag.Datenzugriff

Public Class AuftragStatusNrToStringConverter
    Implements IMultiValueConverter

    Public Function Convert(ByVal value() As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IMultiValueConverter.Convert
        Try
            ' value(0) is the header status and value(1) the sub-position status; CInt throws on a
            ' value that cannot be converted, which lands in the Catch below.
            Dim intStatusHeader As evrovanProjektauftrag.TypAuftragStatus = CInt(value(0))
            Dim intStatusUnterPos As evrovanProjektauftrag.TypAuftragStatus = CInt(value(1))
            If evrovanProjektauftrag.GetStatusFürUnterpos(intStatusHeader) <> evrovanProjektauftrag.GetStatusFürUnterpos(intStatusUnterPos) Then
                Return evrovanProjektauftrag.GetAuftragStatusText(intStatusHeader)
            Else
                Return evrovanProjektauftrag.GetAuftragStatusText(intStatusUnterPos)
            End If
        Catch ex As Exception
            Return ("unbekannter Status")
        End Try
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType() As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object() Implements System.Windows.Data.IMultiValueConverter.ConvertBack
        ' Returning Nothing means the binding can only be used one way, from source to target.
        Return Nothing
    End Function
End Class
