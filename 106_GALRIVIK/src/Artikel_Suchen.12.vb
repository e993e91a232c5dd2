' Declares delegate signatures for the search form: stopping the search, passing an article,
' setting a typed info message, and highlighting a found count.
Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Delegaten"
    Public Delegate Sub Delegate_SucheAnhalten()
    Public Delegate Sub Delegate_ArtikeltoForm(ByVal artikel As clsBaseArtikel)
    Public Delegate Sub Delegate_SetInfoLeiste(ByVal Nachricht As String, ByVal Typ As HinweisTyp)
    ''' <summary>
    ''' The button is passed ByRef, so a target method may replace the caller's button reference.
    ''' </summary>
    Public Delegate Sub Delegate_HighlightAnzahlGefunden(ByRef cmd As ToolStripButton, ByVal Anzahl As Integer)
#End Region

End Class
