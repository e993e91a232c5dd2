''' <summary>
''' Reuses clsProjektauftragLagermengenCheck under its own type name. Its only member is a
''' constructor that passes all six arguments straight to the base.
''' </summary>
Public Class clsProjektauftragLagerBuchungsprotokoll : Inherits clsProjektauftragLagermengenCheck

    Public Sub New(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String, ByVal VorlageNr As Integer, ByVal MehrereAngeboteMöglich As Boolean)
        MyBase.New(ProgID, AuftragNr, AuftragStatus, SonstKey, VorlageNr, MehrereAngeboteMöglich)
    End Sub
End Class
