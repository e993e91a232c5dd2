''' <summary>
''' Liefert die mögliche Zugfeed-Varianten
''' </summary>
''' <remarks></remarks>
Public Class clsZUGFeRD_Variante
    ''' <summary>
    ''' ID carries the numeric variant code matching the Variante enum; Bez is the display text.
    ''' </summary>
    Public Property ID As Integer
    Public Property Bez As String
    Public Sub New(_ID As Integer, _Bez As String)
        ID = _ID
        Bez = _Bez
    End Sub
End Class
''' <summary>
''' Hilfsklasse für die Auswahl der ZUGFeRD-Varianten
''' </summary>
''' <remarks></remarks>
<System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)> _
Public Class clsZUGFeRD_Varianten
    Inherits ObjectModel.ObservableCollection(Of clsZUGFeRD_Variante)
    ''' <summary>
    ''' Fills the selection list in display order. Each ID equals a value of the Variante enum,
    ''' though the list order differs from the enum order.
    ''' </summary>
    Public Sub New()
        Me.Add(New clsZUGFeRD_Variante(0, "Keine"))
        Me.Add(New clsZUGFeRD_Variante(3, "PDF mit ZUGFeRD 1.0"))
        Me.Add(New clsZUGFeRD_Variante(5, "PDF mit ZUGFeRD 2.1"))
        Me.Add(New clsZUGFeRD_Variante(9, "PDF mit ZUGFeRD 2.1 in XRechnung"))
        Me.Add(New clsZUGFeRD_Variante(17, "PDF mit XRechnung"))
        Me.Add(New clsZUGFeRD_Variante(8, "XRechnung"))
    End Sub
    ''' <summary>
    ''' Names the same codes as the list entries, for use in code instead of the raw IDs.
    ''' </summary>
    Public Enum Variante
        Keine = 0
        Version1_0 = 3
        Version2_1 = 5
        XRechnung = 8
        XRechnungMitPDF = 9
        PDFMitXRechnung = 17
    End Enum
End Class
