Partial Class Kasse_Gutschriften_Online
    Partial Class Kasse_Gutschriften_OnlineDataTable

    End Class

End Class
