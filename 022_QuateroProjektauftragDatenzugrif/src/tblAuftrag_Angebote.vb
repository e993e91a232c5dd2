Partial Class tblAuftrag_Angebote

    Partial Public Class Auftrag_AngeboteDataTable

    End Class

End Class
