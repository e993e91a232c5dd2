' STAND-IN: the COM entry (InteropStart) of the Belletra invoicing program, a separate program of the
' program's maker that can't be had here. Only the members the address and article screens call:
' init takes the registry company as the real entry would; with no invoicing program to open, the
' calls that would open an invoice do nothing.
Public Class InteropStart

    Public ReadOnly Property RegistryFirma As String = ""

    Public Sub init(RegistryFirma As String)
        _RegistryFirma = RegistryFirma
    End Sub

    ''' <summary>Would open a new invoice for the address.</summary>
    Public Sub OpenFakturaAnlegenFromForms(Adresse As Object)
    End Sub

    ''' <summary>Would open the invoice with this number.</summary>
    Public Sub OpenFakturaProgramFromForms(VorgangNr As String)
    End Sub
End Class
