''' <summary>
''' Read-only print values of a line for ZUGFeRD: discount, EP with and without percentage
''' surcharge, and GP.
''' </summary>
Public Interface IZUGFeRD_Druckposition
	ReadOnly Property Rabatt() As Double

	ReadOnly Property ZUGFeRD_EP() As Double
	ReadOnly Property ZUGFeRD_EPOhneProzentZuAbschlag() As Double
	ReadOnly Property ZUGFeRD_GP() As Double
End Interface
