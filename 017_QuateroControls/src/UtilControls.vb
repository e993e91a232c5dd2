Module UtilControls

#Region "IsDesignerHosted"
    ''' <summary>
    ''' Prüft ob Control im Designer gehostet wird in Laufzeit
    ''' </summary>
    ''' <param name="myControl"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsControlDesignerHosted(ByVal myControl As System.Windows.Forms.Control) As Boolean
        Dim tParent As System.Windows.Forms.Control

        tParent = myControl

        While Not tParent Is Nothing
            If TypeOf tParent Is System.ComponentModel.Design.IDesignerHost OrElse _
                tParent.Site IsNot Nothing AndAlso tParent.Site.DesignMode = True Then

                Return True
            End If
            tParent = tParent.Parent
        End While
        Return False
    End Function
#End Region

End Module
