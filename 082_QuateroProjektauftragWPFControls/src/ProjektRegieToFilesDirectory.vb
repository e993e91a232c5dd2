' Works out the file storage folder for a project order or a time-and-material order from three
' bound values. The kind code picks between two clsVorgaben path helpers. The order number and the
' third value are passed to the helper as strings. Any other kind code raises an exception, so
' this converter expects "P" or "R" only.
Option Compare Text
Option Strict On

Imports System.Data.SqlTypes
Imports System.Globalization
Imports System.Windows.Data
Imports Quatero.Basis.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis

Public Class ProjektRegieToFilesDirectory
    Implements IMultiValueConverter

    Public Function Convert(ByVal values() As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IMultiValueConverter.Convert
        ' Calling ToString on a Nothing entry throws, so all three bound values must be set before
        ' the binding converts.
        Dim strArt As String = values(0).ToString
        Dim strAuftragsNr As String = values(1).ToString
        ' Under Option Compare Text this comparison ignores case, so "p" and "r" also match.
        Dim blnAuftrag = (strArt = "P")
        Dim blnRegie = (strArt = "R")

        If blnAuftrag Then
            Return clsVorgaben.GetAuftragDateiablagePfad(strAuftragsNr, values(2).ToString)
        ElseIf blnRegie Then
            Return clsVorgaben.GetRegieDateiablagePfad(strAuftragsNr, values(2).ToString)
        Else
            ' Any kind other than P or R ends conversion with this exception instead of returning
            ' a fallback value.
            Throw New Exception("Ungültige Vorgangsart für Pfadermittlung")
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetTypes() As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object() Implements System.Windows.Data.IMultiValueConverter.ConvertBack
        ' An empty array rather than Nothing, so a two-way binding receives no values back.
        Return New Object(-1) {}
    End Function
End Class
