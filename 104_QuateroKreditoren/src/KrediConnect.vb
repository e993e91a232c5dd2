Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Kreditoren.Allgemein

''' <summary>
''' The creditors' database calls: one connector shared by every window of this part, and the
''' procedures of the open-item, payment and credit-note lists.
''' </summary>
Public Class KrediConnect

    ''' <summary>The Quatero connection; its shared members are called through this name.</summary>
    Public Class SqlConnector
        Inherits SqlConnect
    End Class

    ''' <summary>
    ''' How a payment run was made; passed to Kreditoren_ZahlungsausgangBuchen as its integer value.
    ''' </summary>
    Public Enum KrediZahlTyp
        DirektGebucht
        DTAUSErstellt
        ÜberwGedruckt
    End Enum

End Class
