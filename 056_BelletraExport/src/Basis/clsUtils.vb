Namespace Global.Belletra.Basis
    ''' <summary>Helpers the Belletra screens share.</summary>
    Public NotInheritable Class clsUtils
        ''' <summary>Adds the standard entries for a clicked grid value to a context menu: copy it.</summary>
        Public Shared Sub addPopUpStandardItems(ByVal popup As Quatero.Basis.Forms.PopUp, ByVal Wert As String)
            popup.AddItem("Kopieren", Sub(sender As Object, e As EventArgs)
                                          If Not String.IsNullOrEmpty(Wert) Then Clipboard.SetText(Wert)
                                      End Sub)
        End Sub
    End Class
End Namespace
