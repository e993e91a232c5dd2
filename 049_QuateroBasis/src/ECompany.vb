Namespace Global.Quatero

    ''' <summary>
    ''' The software houses that App.Softwarehaus names, numbered as BaseSoftwarehausOption.
    ''' </summary>
    Public Enum ECompany As Byte
        EVROVAN = Basis.Datentypen.BaseSoftwarehausOption.Evrovan
    End Enum

End Namespace
