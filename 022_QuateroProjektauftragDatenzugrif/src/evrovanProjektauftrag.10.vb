' Writes labour pricing into a late-bound position or time entry, and turns single boolean copy
' choices into one option value for an article import. CheckPreisProLohnminunte picks either
' computed surcharge rates or the order's default rates. A fixed labour share then overrides the
' price per minute. When the entry has no minutes, that share is stored as minutes at price 1.
' ReadFromArtikelObj builds the option value and hands everything to its overload, which does the
' actual copying.
Option Compare Text

Imports Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals
Imports Quatero.Projektauftrag.DatenzugriffGlobals
Imports Quatero.Basis.DB
Imports Quatero.Basis.Driver
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Const
Imports Quatero.Basis.Sprache
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Textverarbeitung
Imports Quatero.Basis.Util
Imports NVB = Quatero.Basis.Sprache.Navigationsleiste
Imports Ort = Quatero.Adressen.Allgemein.clsOrtName
Imports Telefonnummern = Quatero.Adressen.Allgemein.clsTelefonnummern
Imports AnsprechpartnerNeu = Quatero.Adressen.Allgemein.clsAnsprechpartnerNeu
Imports Partnerdaten = Quatero.Adressen.Allgemein.clsPartnerdaten
Imports evrovanVorgaben = Quatero.Basis.Vorgaben.evrovanVorgaben
Imports UtilVariant = Quatero.Basis.Datentypen.UtilVariant
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Projektauftrag.Datenzugriff.EntityClasses
Imports Quatero.Projektauftrag.Datenzugriff.ListenstrukClasses

Partial Public Class evrovanProjektauftrag

#Region "Preisermittlung und Preistopf"

    ' eintragen aller preisinformationen in einzelne Vortrag und Zeiteinträge
    Private Shared Sub CheckPreisProLohnminunte(objDest As Object, ZuschlagLohnEintragen As Boolean,
                                         RET_DMPromin As Double, RET_Gemein As Double,
                                         RET_Lohngeb As Double, dblMontageDMProMin As Double,
                                         dblAuslösungProStdVorgabe As Double, dblLohnAnteil As Double)


        ' eintrag preise in Vortrag
        If objDest.LohnMinuten <> 0 Then
            ' With ZuschlagLohnEintragen the computed RET_ values are taken, rounded to six
            ' decimals; AuslösungProStd is then left as it was, since only the default branch sets
            ' it.
            If ZuschlagLohnEintragen = True Then
                objDest.PreisProLohnMinute = UtilDouble.SetNachkomma(RET_DMPromin, 6)
                objDest.Gemeinkosten = UtilDouble.SetNachkomma(RET_Gemein, 6)
                objDest.LohngebKosten = UtilDouble.SetNachkomma(RET_Lohngeb, 6)
            Else
                objDest.PreisProLohnMinute = UtilDouble.SetNachkomma(dblMontageDMProMin, 6)
                ' The defaults come from the owning order's AuftragDaten, reached through objDest
                ' at run time, so objDest must expose Projektauftrag.
                objDest.Gemeinkosten = UtilDouble.SetNachkomma(objDest.Projektauftrag.AuftragDaten.GemeinkostenVorgabe, 6)
                objDest.LohngebKosten = UtilDouble.SetNachkomma(objDest.Projektauftrag.AuftragDaten.LohngebundeneKostenVorgabe, 6)
                objDest.AuslösungProStd = UtilDouble.SetNachkomma(dblAuslösungProStdVorgabe, 6)
            End If

            ' Aufteilung der Preise bei Eigenem/Fremden Lohn
            If dblLohnAnteil <> 0 Then
                ' A labour share replaces whichever price was set above, spread over the minutes:
                ' a share of 120 over 60 minutes gives 2 per minute.
                objDest.PreisProLohnMinute = UtilDouble.SetNachkomma(dblLohnAnteil / objDest.LohnMinuten, 6)
            End If

        Else ' wenn eingabe ohne minuten 
            ' Without minutes the share itself becomes the minute count at price 1, so minutes
            ' times price still yields it: a share of 120 gives 120 minutes, and own and external
            ' minutes each receive the full 120.
            If dblLohnAnteil <> 0 Then
                objDest.PreisProLohnMinute = 1
                objDest.LohnMinuten = dblLohnAnteil
                objDest.LohnMinutenEigen = dblLohnAnteil
                objDest.LohnMinutenFremd = dblLohnAnteil
            Else
                objDest.PreisProLohnMinute = 0
            End If

            ' Both are zeroed in every no-minutes case, whether or not a labour share was given.
            objDest.AuslösungProStd = 0
            objDest.LohngebKosten = 0
        End If
    End Sub


    ''' <summary>
    ''' Adapter for callers holding separate booleans; it adds nothing beyond building the copy
    ''' options.
    ''' </summary>
    Friend Shared Sub ReadFromArtikelObj(objSource As ArtikelSuchSatz,
                                ByVal Unterartikel As Collection,
                                ByVal Dateilinks As Collection,
                                ByVal Rohstoffe As Collection,
                                objDest As Object,
                                ByVal KurzTextÜbernehmen As Boolean,
                                ByVal LohnminutenÜbernehmen As Boolean,
                                ByVal MaterialÜbernehmen As Boolean,
                                ByVal VorhandeneUPosErhalten As Boolean,
                                ByVal VorhandeneDateilinksErhalten As Boolean,
                                ByVal VorhandeneUPosWerteErhalten As Boolean)
        ' flInfo starts at the enum's zero default, so with no option chosen the overload receives
        ' zero.
        Dim flInfo As TypPositionKopieroptionen


        ' Each chosen option adds its enum value to flInfo.
        If KurzTextÜbernehmen Then flInfo += TypPositionKopieroptionen.KurztextUebernehmen


        If LohnminutenÜbernehmen Then flInfo += TypPositionKopieroptionen.LohnUebernehmen


        If MaterialÜbernehmen Then flInfo += TypPositionKopieroptionen.MaterialUebernehmen

        ' The three Erhalten flags pass through unchanged to the overload that takes the combined
        ' options.
        ReadFromArtikelObj(objSource, Unterartikel, Dateilinks, Rohstoffe, objDest, flInfo,
                           VorhandeneUPosErhalten, VorhandeneDateilinksErhalten, VorhandeneUPosWerteErhalten)

    End Sub


#End Region

#Region " Rohstoffe"

#End Region

End Class
