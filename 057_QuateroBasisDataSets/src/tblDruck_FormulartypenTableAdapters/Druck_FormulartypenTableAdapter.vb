Namespace tblDruck_FormulartypenTableAdapters

    Partial Public Class Druck_FormulartypenTableAdapter

        ''' <summary>An adapter that works on the given connection (the print engine's form type checks).</summary>
        Public Sub New(ByVal Con As Global.System.Data.SqlClient.SqlConnection)
            Me.New()
            Me.Connection = Con
        End Sub

    End Class

End Namespace
