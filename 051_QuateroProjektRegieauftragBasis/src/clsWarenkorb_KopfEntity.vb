Namespace Global.Quatero.Warenkorb
    ''' <summary>
    ''' The header of a shopping basket exchanged with a wholesaler (a row of Warenkorb_Kopf).
    ''' </summary>
    Public Class clsWarenkorb_KopfEntity
        Public ReadOnly Property Parent As Object
        Public ReadOnly Property WarenkorbID As Integer
        Public ReadOnly Property Empfangen As Object
        Public ReadOnly Property EmpfängerHKZ As String

        Public Sub New(ByVal Parent As Object, ByVal Row As DataRow)
            _Parent = Parent
            _WarenkorbID = CInt(Row("WarenkorbID"))
            _Empfangen = If(IsDBNull(Row("Empfangen")), Nothing, Row("Empfangen"))
            _EmpfängerHKZ = If(IsDBNull(Row("EmpfängerHKZ")), "", CStr(Row("EmpfängerHKZ")))
        End Sub
    End Class
End Namespace
