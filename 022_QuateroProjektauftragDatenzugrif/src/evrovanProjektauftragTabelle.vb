' Adds only constructors, each chaining to the next and filling omitted arguments with defaults
' until the last hands everything to the base class.
Imports Quatero.ProjektRegieauftrag.Basis
Public Class evrovanProjektauftragTabelle
    Inherits clsBaseProjektRegieCopyTabelle

    Sub New(Name As String)
        ' E.g. New("X") reaches the base as ("X", "AuftragNr", {""}, {""}), where the defaults are
        ' one-element arrays holding an empty string, not empty arrays.
        Me.New(Name, "AuftragNr", New String() {""})
    End Sub
    Sub New(Name As String, FeldNameAuftragNr As String)
        Me.New(Name, FeldNameAuftragNr, New String() {""})
    End Sub
    Sub New(Name As String, FeldNameAuftragNr As String, FeldNameLfdZaehler() As String)
        Me.New(Name, FeldNameAuftragNr, FeldNameLfdZaehler, New String() {""})
    End Sub
    Sub New(Name As String, FeldNameAuftragNr As String, FeldNameLfdZaehler() As String, IgnoreFelder() As String)
        MyBase.New(Name, FeldNameAuftragNr, FeldNameLfdZaehler, IgnoreFelder)
    End Sub
End Class
