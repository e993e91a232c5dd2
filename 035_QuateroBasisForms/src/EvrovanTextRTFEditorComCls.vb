Imports System.Runtime.InteropServices

Namespace Global.Quatero.Basis.ComKlassen

    ''' <summary>
    ''' Handed to the external RTF editor as its ParentForm (EvrovanTextRTFEditor.OpenEditor). The
    ''' editor returns the edited text through SetText, which passes it on to the callback.
    ''' </summary>
    <ComVisible(True)>
    Public Class EvrovanTextRTFEditorComCls

        Public Delegate Sub DelTextRTFEditorSetTextCallback(ByVal Text As String)

        Public Property EditorSetTextCallback As DelTextRTFEditorSetTextCallback

        Public Sub SetText(ByVal Text As String)
            If EditorSetTextCallback IsNot Nothing Then
                EditorSetTextCallback.Invoke(Text)
            End If
        End Sub

    End Class

End Namespace
