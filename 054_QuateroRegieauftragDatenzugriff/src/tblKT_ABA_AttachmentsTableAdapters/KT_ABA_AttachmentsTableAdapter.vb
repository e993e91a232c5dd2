Namespace tblKT_ABA_AttachmentsTableAdapters

    ''' <summary>Reads and writes the attachments of appointment orders (table KT_ABA_Attachments).</summary>
    Partial Public Class KT_ABA_AttachmentsTableAdapter
        Inherits KleinteilTableAdapterBase(Of tblKT_ABA_Attachments.KT_ABA_AttachmentsDataTable)

        Public Sub New()
            MyBase.New("KT_ABA_Attachments", "ID")
        End Sub
    End Class
End Namespace
