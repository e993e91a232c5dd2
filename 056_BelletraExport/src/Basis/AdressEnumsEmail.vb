Namespace Global.Belletra.Basis
    Partial Public NotInheritable Class AdressEnums
        ''' <summary>Kind of an address's e-mail address (column Adressen_Email.EmailTyp).</summary>
        Public Enum eEmailTyp As Byte
            EmailAdresse = 0
        End Enum
    End Class
End Namespace
