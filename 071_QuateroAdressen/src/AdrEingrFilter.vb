''' <summary>
''' Carries address filter settings as plain auto-properties, grouped mostly as Von/Bis ranges over
''' search name, name, number, street and postal code, plus place, remark, group and subgroup. The
''' defaults are "%" for all strings, 0 to Integer.MaxValue for numbers, -1 for UnterGruppe, Kunde
''' for Gruppe and False for Markiert. Selektion and ErweitertFilter default to Nothing and need a
''' null check before use.
''' </summary>
Public Class AdrEingrFilter
    Public Property Gruppe As AdrGruppe = AdrGruppe.Kunde
    Public Property UnterGruppe As Integer = -1
    Public Property SuchnameVon As String = "%"
    Public Property SuchnameBis As String = "%"
    Public Property Name1Von As String = "%"
    Public Property Name1Bis As String = "%"
    Public Property NummerVon As Integer = 0
    Public Property NummerBis As Integer = Integer.MaxValue
    Public Property StraßeVon As String = "%"
    Public Property StraßeBis As String = "%"
    Public Property PLZVon As String = "%"
    Public Property PLZBis As String = "%"
    Public Property Ort As String = "%"
    Public Property Selektion As Allgemein.AdrEingrenzFilterFeldEingrenzung = Nothing
    Public Property Bemerkung As String = "%"
    Public Property Markiert As Boolean = False
    Public Property ErweitertFilter As Allgemein.AdrEingrenzFilterErweitert = Nothing
End Class
