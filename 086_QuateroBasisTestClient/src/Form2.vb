''' <summary>
''' Base class EvrovanForm and all controls are declared in Form2.Designer.vb.
''' </summary>
Public Class Form2

End Class
