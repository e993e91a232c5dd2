' Holds the calculation defaults for a project order and stores them in the VorgabeBool and
' VorgabeInt stores under fixed keys. The surcharge and discount settings are read from and
' written to the linked order when there is one, and to private fields otherwise. The raw-material
' surcharge setting lives only on the order's data. The remaining settings are loaded from the
' stores when the object is built, can be reloaded with ReloadVorgaben and are written back by
' SaveChanges. Each setter raises PropertyChanged with its own property name.
Option Strict On
Option Explicit On

Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben

Public Class clsProjekauftragKalkulationVorgaben
    Inherits clsBaseDatenhandling


    'Schlüssel zum Speichern
    Const Key_UnterpositionenKalkulieren As String = "AUFTR_UPosKalk"
    Const Key_StundenlohnKalkulationArt As String = "AUFTR_StdLohnKalkArt"
    Const Key_LeiharbeiterKalkulieren As String = "AUFTR_LeiharbeiterKalk"
    Public Const Key_MaterialEKRohstoffZuschlaegeKalkulieren As String = "Artikel_MitKupferzuschlag"

    'Vorgaben
    Private Projektauftrag As clsProjektauftrag

    Private intZuschlagDBBeruecksichtigen As clsProjektauftrag.TypZuAbschlagDBBeachtung
    ''' <summary>
    ''' With an order linked, this reads and writes the order's MitZuschlaegen, so the private field
    ''' only serves an instance built without an order.
    ''' </summary>
    Property ZuschlagDBBeruecksichtigen As clsProjektauftrag.TypZuAbschlagDBBeachtung
        Get
            If Projektauftrag Is Nothing Then
                Return intZuschlagDBBeruecksichtigen
            Else
                Return Projektauftrag.MitZuschlaegen
            End If
        End Get
        Set(value As clsProjektauftrag.TypZuAbschlagDBBeachtung)
            If Projektauftrag Is Nothing Then
                intZuschlagDBBeruecksichtigen = value
            Else
                Projektauftrag.MitZuschlaegen = value
            End If

            PropertyChanged("ZuschlagDBBeruecksichtigen")
        End Set
    End Property

    Private intAbschlagDBBeruecksichtigen As clsProjektauftrag.TypZuAbschlagDBBeachtung
    ''' <summary>
    ''' Same split as ZuschlagDBBeruecksichtigen, but backed by the order's MitAbschlaegen.
    ''' </summary>
    Property AbschlagDBBeruecksichtigen As clsProjektauftrag.TypZuAbschlagDBBeachtung
        Get
            If Projektauftrag Is Nothing Then
                Return intAbschlagDBBeruecksichtigen
            Else
                Return Projektauftrag.MitAbschlaegen
            End If
        End Get
        Set(value As clsProjektauftrag.TypZuAbschlagDBBeachtung)
            If Projektauftrag Is Nothing Then
                intAbschlagDBBeruecksichtigen = value
            Else
                Projektauftrag.MitAbschlaegen = value
            End If

            PropertyChanged("AbschlagDBBeruecksichtigen")
        End Set
    End Property


    ''' <summary>
    ''' Field initializers run on every construction, so each new instance starts from the stored
    ''' default, not from the last value set on another instance.
    ''' </summary>
    Private blnUnterpositionenKalkulieren As Boolean = VorgabeBool.GetVorgabewert(Key_UnterpositionenKalkulieren)
    Property UnterpositionenKalkulieren As Boolean
        Get
            Return blnUnterpositionenKalkulieren
        End Get
        Set(value As Boolean)
            blnUnterpositionenKalkulieren = value
            PropertyChanged("UnterpositionenKalkulieren")
        End Set
    End Property

    Private blnMaterialEKRohstoffZuschlaegeKalkulieren As Boolean = VorgabeBool.GetVorgabewert(Key_MaterialEKRohstoffZuschlaegeKalkulieren)
    Property MaterialEKRohstoffZuschlaegeKalkulieren As Boolean
        Get
            ' Without an order the getter returns False whatever the stored default is.
            If Projektauftrag IsNot Nothing Then
                Return Projektauftrag.AuftragDaten.RohstoffeKalkulieren
            End If
            Return False
        End Get
        Set(value As Boolean)
            If Projektauftrag IsNot Nothing Then
                Projektauftrag.AuftragDaten.RohstoffeKalkulieren = value
            Else
                ' Without an order the value has nowhere to go and is dropped; the change
                ' notification is still raised.
                If Diagnostics.Debugger.IsAttached Then Diagnostics.Debugger.Break()
            End If
            PropertyChanged("MaterialEKRohstoffZuschlaegeKalkulieren")
        End Set
    End Property

    Private blnLeiharbeiterKalkulieren As Boolean = VorgabeBool.GetVorgabewert(Key_LeiharbeiterKalkulieren)
    Property LeiharbeiterKalkulieren As Boolean
        Get
            Return blnLeiharbeiterKalkulieren
        End Get
        Set(value As Boolean)
            blnLeiharbeiterKalkulieren = value
            PropertyChanged("LeiharbeiterKalkulieren")
        End Set
    End Property

    Enum TypStundenLohnKalkart
        GemeinkostenWieBeiLohnminuten
        SelbstkostenWieBeiLohnminuten
    End Enum
    ''' <summary>
    ''' The stored integer is cast without a range check: 0 gives GemeinkostenWieBeiLohnminuten, 1
    ''' gives SelbstkostenWieBeiLohnminuten, and any other number stays an unnamed enum value.
    ''' </summary>
    Private intStundenlohnKalkulationArt As TypStundenLohnKalkart = CType(VorgabeInt.GetVorgabewert(Key_StundenlohnKalkulationArt), TypStundenLohnKalkart)
    Property StundenlohnKalkulationArt As TypStundenLohnKalkart
        Get
            Return intStundenlohnKalkulationArt
        End Get
        Set(value As TypStundenLohnKalkart)
            intStundenlohnKalkulationArt = value
            PropertyChanged("StundenlohnKalkulationArt")
        End Set
    End Property


    ''' <summary>
    ''' Assigns through the setters, so every setting raises PropertyChanged. The raw-material
    ''' default overwrites the linked order's RohstoffeKalkulieren, or is dropped when there is no
    ''' order.
    ''' </summary>
    Public Sub ReloadVorgaben()
        StundenlohnKalkulationArt = CType(VorgabeInt.GetVorgabewert(Key_StundenlohnKalkulationArt), TypStundenLohnKalkart)
        UnterpositionenKalkulieren = VorgabeBool.GetVorgabewert(Key_UnterpositionenKalkulieren)
        MaterialEKRohstoffZuschlaegeKalkulieren = VorgabeBool.GetVorgabewert(Key_MaterialEKRohstoffZuschlaegeKalkulieren)
        LeiharbeiterKalkulieren = VorgabeBool.GetVorgabewert(Key_LeiharbeiterKalkulieren)
    End Sub

    ''' <summary>
    ''' Writes the current values back under the same keys they were read from. For the raw-material
    ''' key this is the order's value, or False without an order.
    ''' </summary>
    Public Overrides Sub SaveChanges()
        'Vorgaben speichern
        VorgabeBool.SaveVorgabewert(Key_UnterpositionenKalkulieren, UnterpositionenKalkulieren)
        VorgabeInt.SaveVorgabewert(Key_StundenlohnKalkulationArt, CInt(StundenlohnKalkulationArt))
        VorgabeBool.SaveVorgabewert(Key_MaterialEKRohstoffZuschlaegeKalkulieren, MaterialEKRohstoffZuschlaegeKalkulieren)
        VorgabeBool.SaveVorgabewert(Key_LeiharbeiterKalkulieren, LeiharbeiterKalkulieren)
    End Sub

    ''' <summary>
    ''' There is nothing of this object's own to remove, so the stored defaults stay in place.
    ''' </summary>
    Public Overrides Sub Delete()
        'Nothing
    End Sub


    ''' <summary>
    ''' P may be Nothing. In that case the surcharge and discount settings fall back to this
    ''' object's fields.
    ''' </summary>
    Sub New(P As clsProjektauftrag)
        Projektauftrag = P
    End Sub
    ''' <summary>
    ''' Builds an instance that is not tied to an order.
    ''' </summary>
    Sub New()
        Me.New(Nothing)
    End Sub

End Class
