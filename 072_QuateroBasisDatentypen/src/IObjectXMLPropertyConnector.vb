Imports System.Xml

''' <summary>
''' Maps one XML field at a time onto a property. SetToWert is ByRef so the stored value, such
''' as a numeric code, can be passed back.
''' </summary>
Public Interface IObjectXMLPropertyConnector
    ''' <summary>
    ''' Setzt die Property mit dem Wert PropertyName auf den Wert "Wert".
    ''' </summary>
    ''' <param name="Wert">Der Wert aus der XML</param>
    ''' <param name="PropertyName">Das Feld in der XML</param>
    ''' <param name="SetToWert">Wert, welcher in der Property gespeichert wird. Kann z.B. ein Zahlenkürzel halten.</param>
    ''' <returns>True wenn die Property gefunden wurde, false wenn nicht</returns>
    Function WertVonXMLUebernehmen(ByVal Wert As Object, ByVal PropertyName As String, ByRef SetToWert As Object) As Boolean
End Interface
