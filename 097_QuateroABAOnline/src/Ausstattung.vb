' Fills grdAusstattung and bNavAusstattung through a new ControlsBesetzen, passing the form's
' Ausstattungsnummer property.
Imports Quatero.Basis.Forms

Public Class Ausstattung : Inherits EvrovanForm
    Public Property Ausstattungsnummer() As Long

    ''' <summary>
    ''' Set Ausstattungsnummer before calling this method.
    ''' </summary>
    Public Sub AusstattungAnzeigen()
        Dim cb As New ControlsBesetzen
        cb.AusstattungsNummer = Ausstattungsnummer
        cb.grdAusstattungSetzen(grdAusstattung, bNavAusstattung)
    End Sub
End Class
