' STAND-IN: the COM entry (InteropStart) of the Belletra order book, a separate program of the
' program's maker that can't be had here. Only the members the article parts call: Init takes the
' registry company as the real entry would; with no order book to open or tell, the calls that
' would reach it do nothing.
Public Class InteropStart
    Implements IDisposable

    Public ReadOnly Property RegistryFirma As String = ""

    Public Sub Init(RegistryFirma As String)
        _RegistryFirma = RegistryFirma
    End Sub

    ''' <summary>Tells the order book that an article changed.</summary>
    Public Sub ArtikelChanged(Artikelident As Long)
    End Sub

    ''' <summary>Would open the order book at this order process.</summary>
    Public Sub OpenBestellbuchViaVorgangNr(VorgangNr As Long)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
