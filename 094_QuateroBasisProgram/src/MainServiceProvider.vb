' Handles requests made through IEvrovanBasisProgService by opening the Adressen window and
' showing an address in it. Both methods first require the Adressen module to be unlocked and the
' customer-file access right to be granted, and they return without doing anything otherwise. Then
' they create the window, show it, select an address when one is known, and bring the window to
' the front.
Imports Quatero.Basis.WPF
Imports System.Windows.Forms
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

Public Class MainServiceProvider
    Inherits BaseServiceType
    Implements IEvrovanBasisProgService


    Public Sub ShowAdresse(_AdrNr As Integer, _AdrGruppe As Integer) Implements IEvrovanBasisProgService.ShowAdresse
        If Not RegistrierungOnline.ModulFreigeschalten(Quatero.Basis.Registrierung.Modul.Adressen, True) OrElse
            Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Adreß_Kundendatei, True) Then
            Return
        End If

        Dim AdrMain As Quatero.Adressen.AdrMain = Quatero.Adressen.AdrMain.CreateAdressen()
        AdrMain.Show()
        AdrMain.ShowAdresse(_AdrNr, CType(_AdrGruppe, Quatero.Adressen.Allgemein.AdrGruppe))
        AdrMain.Activate()
    End Sub

    Public Sub ShowAdresseByTelefonNr(_TelNr As String, _AdrGruppe As Integer) Implements IEvrovanBasisProgService.ShowAdresseByTelefonNr
        If Not RegistrierungOnline.ModulFreigeschalten(Quatero.Basis.Registrierung.Modul.Adressen, True) OrElse
           Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Adreß_Kundendatei, True) Then
            Return
        End If

        Dim AdrMain As Adressen.AdrMain = Adressen.AdrMain.CreateAdressen()
        ' The phone-number lookup runs before Show, so the window appears only after the search
        ' returns.
        Dim adr As Adressen.Adresse = Adressen.AdrConnect.AdrTelefonNrSuchen(_TelNr, CType(_AdrGruppe, Quatero.Adressen.Allgemein.AdrGruppe))
        AdrMain.Show()

        ' A missing result or a non-positive number leaves the window open with nothing selected.
        If Not adr Is Nothing AndAlso adr.Nummer > 0 Then
            AdrMain.ShowAdresse(adr.Nummer, CType(_AdrGruppe, Quatero.Adressen.Allgemein.AdrGruppe))
        End If


        AdrMain.Activate()
    End Sub

End Class
