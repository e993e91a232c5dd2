Namespace Global.Belletra.Adressen.AdressenAllgemein

    ''' <summary>
    ''' The address part's command entry that the settings use to write to the database
    ''' (Einstellungen through ELSSchnittstelle): it runs the statement it is given on the program's
    ''' connection and tells whether that went through.
    ''' </summary>
    Public Class ADRSchnittstelle

        Public Function KommandoAusfuehrenString(ByVal SqlText As String) As Boolean
            Return Quatero.Basis.Datenbank.SQLConnect.RunSql(SqlText)
        End Function

    End Class

End Namespace
