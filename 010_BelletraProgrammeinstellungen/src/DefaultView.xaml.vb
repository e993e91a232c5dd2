''' <summary>
''' The empty page the settings window shows at its start and for tree entries without a page of
''' their own.
''' </summary>
Public Class DefaultView
End Class
