''' <summary>The delivery file import window; the model set as DataContext does the work.</summary>
Public Class frmSWEImportieren

End Class
