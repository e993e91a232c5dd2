Partial Public Class tbxFuntionenAnzeige
End Class
