' Shows an order status as text: the bound value is cast to evrovanProjektauftrag.TypAuftragStatus
' and the text comes from evrovanProjektauftrag.GetAuftragStatusText. ConvertBack throws, so the
' binding must be one-way.
Imports System.Globalization
Imports System.Windows.Data
Imports Quatero.Basis.DataSets

Public Class RegiestatusToStringConverter
    Implements IValueConverter
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' Nothing converts to the enum's zero value before the lookup.
        Return evrovanProjektauftrag.GetAuftragStatusText(CType(value, evrovanProjektauftrag.TypAuftragStatus))
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function
End Class
