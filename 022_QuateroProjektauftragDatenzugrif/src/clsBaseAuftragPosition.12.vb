' Option Compare Text makes every string comparison in this file case-insensitive, so PreisInfoArt
' = "Netto" and the "Listenpreise" checks match regardless of letter case. The partial class adds
' price, VAT, surcharge, Para35 share and from/to reference properties to an abstract order
' position. Most price values have three possible stores, checked in a fixed order: the
' calculation cache objKalkDatenCache, then the bound DataRow objRow, then private fields used
' when no row is attached. Setters raise PropertyChanged and often call UpdatePreisAusgabe so
' dependent totals refresh. The "Direkt" and "Temp" variants write the same stores with fewer side
' effects. The Von/Bis properties keep a counter and a position number in step by looking each up
' in ParentPositionCollection.
Option Compare Text
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein
Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits clsBaseProjektRegiePosition

    ''' <summary>
    ''' Holds EP as it was just before the last EP write that went to the row or field; writes that
    ''' go to objKalkDatenCache leave it unchanged.
    ''' </summary>
    Public Property LastEP As Double
    ''' <summary>
    ''' Holds Multi as it was just before the last MultiDirekt write to the row or field; cache
    ''' writes leave it unchanged.
    ''' </summary>
    Public Property LastMulti As Double

#Region " Eigenschaften "
#Region "Aufgelöste Preise etc."
    ''' <summary>
    ''' Returns Verkauf divided by PreisInfoPreis. In list-price mode with no reference price it
    ''' returns the order's LPreisKalkAufschlag instead, and it returns 0 otherwise. Example:
    ''' Verkauf 150 and PreisInfoPreis 100 give 1.5.
    ''' </summary>
    Public Property PreisInfo_Multi() As Double
        Get
            Dim blnMulti As Boolean = True
            If blnMulti Then
                ' With neither a price-info kind nor a reference price there is nothing to relate
                ' Verkauf to, so control drops to the 0 result.
                If (PreisInfoArt <> "" OrElse PreisInfoPreis <> 0) Then
                    If PreisInfoArt = "Netto" Then
                        ' For "Netto" price info the order's Kalkulation_DataNorm_Art decides
                        ' list-price mode; all other kinds use KalkulationArt below.
                        If ParentPositionCollection.Projektauftrag.Kalkulation_DataNorm_Art = "Listenpreise" Then
                            If PreisInfoPreis = 0 Then
                                Return ParentPositionCollection.Projektauftrag.LPreisKalkAufschlag
                            Else
                                Return Verkauf / PreisInfoPreis
                            End If
                        Else
                            If PreisInfoPreis <> 0 Then
                                Return Verkauf / PreisInfoPreis
                            End If
                        End If
                    Else
                        If ParentPositionCollection.Projektauftrag.KalkulationArt = "Listenpreise" Then
                            If PreisInfoPreis = 0 Then
                                Return ParentPositionCollection.Projektauftrag.LPreisKalkAufschlag
                            Else
                                Return Verkauf / PreisInfoPreis
                            End If
                        Else
                            If PreisInfoPreis <> 0 Then
                                Return Verkauf / PreisInfoPreis
                            End If
                        End If
                    End If
                End If
                ' Nothing converted to Double is 0, so a missing or zero reference price yields 0
                ' rather than an error.
                Return Nothing
            End If
        End Get
        Set(ByVal value As Double)
            ' Without a purchase price the target multiplier cannot be converted, so the write is
            ' dropped and Multi stays as it was.
            If EP = 0 Then Exit Property
            ' Scales the requested multiplier by PreisInfoPreis / EP. Example: PreisInfoPreis 100,
            ' value 1.5 and EP 80 give MultiDirekt 100 * 1.5 / 80 = 1.875.
            MultiDirekt = PreisInfoPreis * value / EP
            ' MultiDirekt does not refresh the price output itself, so that refresh is done here.
            UpdatePreisAusgabe()
        End Set
    End Property
    ''' <summary>
    ''' Expresses EP as a factor of PreisInfoPreis, or 0 when there is no reference price. Example:
    ''' EP 13 and PreisInfoPreis 20 give 0.65, and setting 0.65 writes EP = 20 * 0.65 = 13 at four
    ''' decimal places.
    ''' </summary>
    Public Property Einkaufmulti() As Double
        Get
            If PreisInfoPreis = 0 Then Return 0 Else Return EP / PreisInfoPreis
        End Get
        Set(ByVal value As Double)
            If PreisInfoPreis <> 0 Then EP = evrovanProjektauftrag.SetNachkomma(PreisInfoPreis * value, 4)
            ' The notification is raised even when PreisInfoPreis is 0 and EP was not written.
            PropertyChanged("Einkaufmulti", False)
        End Set
    End Property
    ''' <summary>
    ''' EK is mapped onto EP. The setter writes both the base EK and EP so the two stay in step.
    ''' </summary>
    Public Overrides Property EK() As Double
        Get
            Return EP
        End Get
        Set(ByVal value As Double)
            MyBase.EK = value
            EP = value
        End Set
    End Property
    Public Overridable Property EP() As Double
        Get
            ' Any exception in the lookup below makes the getter return 0, so callers never
            ' receive an exception from reading EP.
            Try
                ' Hierarchy levels, row types 80 and 70, and type-0 rows with an internal order
                ' number that is not an addition number take EP from their calculation details
                ' rather than from a stored price.
                If IsHierarchiestufe OrElse Zeilentyp = 80 OrElse Zeilentyp = 70 OrElse (Zeilentyp = 0 AndAlso Projektauftrag IsNot Nothing AndAlso Projektauftrag.GetInterneBestellnummern().IsInterneBestellnummer(BestellNummer) AndAlso Not Projektauftrag.GetInterneBestellnummern().IsBestellNummer_Addition(BestellNummer)) Then
                    Dim objKalkDetails As clsKalkulationDetails = CType(MyBase.KalkDetails, clsKalkulationDetails)
                    If objKalkDetails IsNot Nothing Then
                        ' The purchase price of such rows is the sum of material, labour and
                        ' third-party purchase costs from KalkDetails; without details it is 0.
                        Return objKalkDetails.MaterialEK + objKalkDetails.LohnEK + objKalkDetails.FremdEK
                    End If
                    Return 0
                End If
                If IsPositionOhnePreis() Then Return 0
                ' The cache takes priority over row and field. Its EP is returned as stored, with
                ' no raw-material surcharge added.
                If objKalkDatenCache IsNot Nothing Then Return objKalkDatenCache.EP
                ' Without a valid row the field value is used. In both stored cases
                ' MaterialRohstoffZuschlag, set to two decimals, is added on top of the stored
                ' price.
                If Not MyBase.ValidRow() Then Return dblEP + UtilDouble.SetNachkomma(MaterialRohstoffZuschlag, 2)
                Return UtilDouble.NZ(objRow("EP"), 0.0) + UtilDouble.SetNachkomma(MaterialRohstoffZuschlag, 2)
            Catch ex As Exception
                Return 0
            End Try
        End Get
        Set(ByVal value As Double)
            ' The cache stores the value as given, while row and field store it minus the
            ' raw-material surcharge so the getter adding it back returns the value. Example:
            ' setting 12 with a surcharge of 0.5 stores 11.5, and EP reads back 12.
            If objKalkDatenCache IsNot Nothing Then
                objKalkDatenCache.EP = UtilDouble.NZ(value, 0)
            Else
                ' Reads the full getter, including any surcharge, before anything is overwritten.
                LastEP = EP
                If objRow Is Nothing Then
                    dblEP = UtilDouble.NZ(value, 0) - UtilDouble.SetNachkomma(MaterialRohstoffZuschlag, 2)
                Else
                    ' The row is only written when the requested value differs from the raw stored
                    ' column value.
                    If UtilDouble.NZ(objRow("EP"), 0.0) <> UtilDouble.NZ(value, 0) Then objRow("EP") = UtilDouble.NZ(value, 0) - UtilDouble.SetNachkomma(MaterialRohstoffZuschlag, 2)
                End If
            End If
            ' Runs on every write, changed or not, so EPDirekt listeners and the price output are
            ' always refreshed.
            EPUpdate()
        End Set
    End Property
    ''' <summary>
    ''' Reads the raw stored EP without the raw-material surcharge, and never consults the cache.
    ''' The setter writes the value unchanged, with no surcharge subtracted, and without the cache
    ''' it only refreshes when something actually changed.
    ''' </summary>
    Public Property EPDirekt() As Double
        Get
            If objRow Is Nothing Then Return dblEP Else Return CDbl(objRow("EP"))
        End Get
        Set(ByVal value As Double)
            If objKalkDatenCache IsNot Nothing Then
                objKalkDatenCache.EP = value
                EPUpdate()
            Else
                ' This compares against EP, which includes the surcharge, while the value is
                ' stored without it below.
                If EP <> value Then
                    If objRow Is Nothing Then
                        dblEP = value
                        EPUpdate()
                    Else
                        ' The row value is an Object, so this is a late-bound comparison against
                        ' the Double.
                        If objRow("EP") <> value Then
                            objRow("EP") = value
                            EPUpdate()
                        End If
                    End If
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Shared by EP and EPDirekt so both raise the same notification and recompute the price
    ''' output.
    ''' </summary>
    Private Sub EPUpdate()
        PropertyChanged("EPDirekt")
        UpdatePreisAusgabe()
    End Sub
    ''' <summary>
    ''' Reads and writes the dblEP field directly, bypassing the cache, the row, the surcharge and
    ''' the price refresh.
    ''' </summary>
    Public Property EPTemp() As Double
        Get
            Return dblEP
        End Get
        Set(ByVal value As Double)
            dblEP = value
            PropertyChanged("EPTemp")
        End Set
    End Property
    Public Overridable Property BruttoPreis() As Double
        Get
            Return dblBruttoPreis
        End Get
        Set(ByVal value As Double)
            dblBruttoPreis = value
            PropertyChanged("BruttoPreis")
        End Set
    End Property
    ''' <summary>
    ''' Hierarchy levels derive their multiplier from the aggregated material and third-party costs.
    ''' Example: material EK 100, third-party EK 50 and surcharges of 30 and 15 give 1 + 45 / 150 =
    ''' 1.3.
    ''' </summary>
    Public Overrides Property Multi() As Double
        Get
            If IsHierarchiestufe Then
                If MyBase.KalkDetails IsNot Nothing AndAlso MyBase.KalkDetails.MaterialEK + MyBase.KalkDetails.FremdEK <> 0 Then
                    ' Labour is not part of this ratio; only material and third-party surcharges
                    ' and costs are used.
                    Return 1 + (MyBase.KalkDetails.MaterialAufschlag + MyBase.KalkDetails.FremdAufschlag) / (MyBase.KalkDetails.MaterialEK + MyBase.KalkDetails.FremdEK)
                Else
                    ' With no details or zero material and third-party cost the neutral factor 1
                    ' is returned, which also avoids dividing by zero.
                    Return 1
                End If
            ElseIf Zeilentyp = 120 Then
                ' Row type 120 always reports a multiplier of 0.
                Return 0
            ElseIf objKalkDatenCache IsNot Nothing Then
                Return objKalkDatenCache.Multi
            Else
                ' A missing or detached row falls back to the dblMulti field.
                If objRow Is Nothing OrElse objRow.RowState = DataRowState.Detached Then
                    Return dblMulti
                Else
                    Return UtilDouble.NZ(objRow("Multi"))
                End If
            End If
        End Get
        Set(ByVal value As Double)
            ' Stores through MultiDirekt, then clears ZuschlagGruppe unless
            ' blnBeiZuschlaggruppeUpdate is True, so a manually typed multiplier detaches the
            ' position from its surcharge group.
            MultiDirekt = value
            If Not blnBeiZuschlaggruppeUpdate Then ZuschlagGruppe = ""
            UpdatePreisAusgabe()
        End Set
    End Property
    ''' <summary>
    ''' Reads the same value as Multi. The setter stores the value at six decimals without clearing
    ''' ZuschlagGruppe and without calling UpdatePreisAusgabe, so callers that need the price output
    ''' refreshed must do it themselves, as PreisInfo_Multi's setter does.
    ''' </summary>
    Public Overridable Property MultiDirekt() As Double
        Get
            Return Multi
        End Get
        Set(ByVal value As Double)
            If objKalkDatenCache IsNot Nothing Then
                objKalkDatenCache.Multi = UtilDouble.SetNachkomma(value, 6)
            Else
                LastMulti = Multi
                ' A missing or deleted row falls back to the dblMulti field.
                If objRow Is Nothing OrElse objRow.RowState = DataRowState.Deleted Then
                    dblMulti = UtilDouble.SetNachkomma(value, 6)
                Else
                    objRow("Multi") = UtilDouble.SetNachkomma(value, 6)
                End If
            End If
            PropertyChanged("Multi")
            PropertyChanged("MultiDirekt", True, False)
            ' MaterialEingabeOK is re-notified because it depends on the multiplier.
            PropertyChanged("MaterialEingabeOK", False)
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the dblMulti field directly, ignoring the cache and row and skipping the
    ''' price refresh.
    ''' </summary>
    Public Property MultiTemp() As Double
        Get
            Return dblMulti
        End Get
        Set(ByVal value As Double)
            dblMulti = value
            PropertyChanged("MultiTemp", False)
        End Set
    End Property
    ''' <summary>
    ''' Gives the VAT rate in percent. It is 0 when the parent collection is not a
    ''' clsPositionCollection, the order's UST when mixed rates are disabled, and the rate of MWSTID
    ''' times 100 for plain positions.
    ''' </summary>
    Public Overridable ReadOnly Property MWSTSatzProzent() As Double
        Get
            Dim objCollection As clsPositionCollection = TryCast(ParentPositionCollection, clsPositionCollection)
            If objCollection IsNot Nothing Then
                If clsProjektauftrag.GlobaleVorgaben.MehrereMWSTSaetzeMoeglich Then
                    ' Summarising positions (hierarchy levels, package starts and positions with
                    ' sub-positions) report an effective blended rate over their details grouped
                    ' by VAT.
                    If IsHierarchiestufe OrElse IsPaketAnfang OrElse HatUnterPos Then
                        If MyBase.KalkDetails IsNot Nothing Then
                            Dim lstDetails As ObservableCollection(Of Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails) = MyBase.ListeKalkDetails_NachMWST
                            Dim dblNetto As Double = 0
                            Dim dblBrutto As Double = 0
                            Dim intFehler As Integer = 0
                            Try
                                For Each objDetails As clsKalkulationDetails In lstDetails
                                    If objDetails.VKNetto <> 0 Then
                                        dblNetto += objDetails.VKNetto
                                        ' Each detail's gross is set to two decimals separately
                                        ' before summing, so the blended rate follows the per-rate
                                        ' rounding.
                                        dblBrutto += evrovanProjektauftrag.SetNachkomma(objDetails.VKNetto * (1 + objCollection.GetMWSTSatz(objDetails.MWSTID)), 2)
                                    End If
                                Next
                                ' Example: net 100 at 0.19 gives 119, and net 50 at 0.07 gives
                                ' 53.5; the totals 150 and 172.5 give 100 * (172.5 / 150 - 1) =
                                ' 15.
                                If dblNetto <> 0 Then Return evrovanProjektauftrag.SetNachkomma(100 * (dblBrutto / dblNetto - 1), 2)
                                Return 0
                            Catch ex As Exception
                                intFehler += 1
                                If intFehler = 100 Then
                                    If Debugger.IsAttached Then Debugger.Break()
                                    Return 0
                                End If
                            End Try
                        End If
                    Else
                        ' GetMWSTSatz returns a fraction, as its use in the loop above shows,
                        ' hence the factor 100.
                        Return objCollection.GetMWSTSatz(MWSTID) * 100
                    End If
                Else
                    Return Projektauftrag.UST
                End If
            End If
            ' Also reached when a summarising position has no KalkDetails or when the loop above
            ' threw.
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' The setter also notifies ZuschlagAufLohnMatBeides and ProzentZuAbschlagAnteilEP, both of
    ''' which depend on the percentage.
    ''' </summary>
    Public Overrides Property ProzentZuAbschlag() As Double
        Get
            Return MyBase.ProzentZuAbschlag
        End Get
        Set(ByVal value As Double)
            MyBase.ProzentZuAbschlag = value
            PropertyChanged("ZuschlagAufLohnMatBeides")
            PropertyChanged("ProzentZuAbschlag", True, False)
            PropertyChanged("ProzentZuAbschlagAnteilEP", True, True)
        End Set
    End Property
    ''' <summary>
    ''' Gives the percentage surcharge as an amount on the unit price, made up of the material
    ''' and/or labour shares according to ZuschlagAufMaterial and ZuschlagAufLohn. The setter
    ''' converts an amount back into a percentage of the selected base.
    ''' </summary>
    Public Property ProzentZuAbschlagAnteilEP() As Double
        Get
            ' IIf always evaluates both branches, so LohnZuAbschlagAnteilEP() runs even when
            ' ZuschlagAufLohn is False.
            Return IIf(ZuschlagAufMaterial, MaterialZuAbschlagAnteilEP, 0) + IIf(ZuschlagAufLohn, LohnZuAbschlagAnteilEP(), 0)
        End Get
        Set(ByVal value As Double)
            ' The base is the labour and/or material price before the percentage surcharge.
            ' Example: a material-only base of 200 and a value of 10 give ProzentZuAbschlag = 100
            ' * 10 / 200 = 5.
            Dim dblAnteil As Double = IIf(ZuschlagAufLohn, LohnEPOhneProzZuschlag(), 0) + IIf(ZuschlagAufMaterial, MaterialEPOhneProzZuschlag(), 0)
            If dblAnteil <> 0 Then
                ProzentZuAbschlag = 100 * value / dblAnteil
            Else
                ' With no base to apply the surcharge to, the percentage is reset to 0 instead of
                ' dividing by zero.
                ProzentZuAbschlag = 0
            End If
            PropertyChanged("ProzentZuAbschlagAnteilEP", True, True)
        End Set
    End Property
    Public Overridable Property PaketPreis() As Double
        Get
            Return dblPaketPreis
        End Get
        Set(ByVal value As Double)
            dblPaketPreis = value
            PropertyChanged("PaketPreis")
        End Set
    End Property
    Public Overridable Property PaketPreisMat() As Double
        Get
            Return dblPaketPreisMat
        End Get
        Set(ByVal value As Double)
            dblPaketPreisMat = value
            PropertyChanged("PaketPreisMat")
        End Set
    End Property
    Public Overridable Property PaketPreisLohn() As Double
        Get
            Return dblPaketPreisLohn
        End Get
        Set(ByVal value As Double)
            dblPaketPreisLohn = value
            PropertyChanged("PaketPreisLohn")
        End Set
    End Property
    ''' <summary>
    ''' Divisor for PreisInfo_Multi and Einkaufmulti. Setting it also refreshes the price-info
    ''' display.
    ''' </summary>
    Public Overridable Property PreisInfoPreis() As Double
        Get
            Return dblPreisInfoPreis
        End Get
        Set(ByVal value As Double)
            dblPreisInfoPreis = value
            PropertyChanged("PreisInfoPreis")
            UpdatePreisInfoAnzeige()
        End Set
    End Property
#End Region
#Region " DB Para 35 "
    ''' <summary>
    ''' Para35Anteil is held as a fraction; this shows and accepts it in percent, so 25 here stores
    ''' 0.25.
    ''' </summary>
    Public Property Para35AnteilProzent() As Double
        Get
            Return Para35Anteil * 100
        End Get
        Set(ByVal value As Double)
            Para35Anteil = value / 100
            PropertyChanged("Para35AnteilProzent", False)
        End Set
    End Property
    ''' <summary>
    ''' Reads the share from the row when one is attached, treating null as 0, or otherwise from the
    ''' field.
    ''' </summary>
    Public Overrides Property Para35Anteil() As Double
        Get
            If objRow Is Nothing Then
                Return dblPara35Anteil
            Else
                Return UtilDouble.NZ(objRow("Para35Anteil"), 0)
            End If
        End Get
        Set(ByVal value As Double)
            ' Only values above 1 are divided, so 25 becomes 0.25 while exactly 1 is kept as 100
            ' percent.
            If value > 1 Then value /= 100 'Bessere Handhabung in DB (erst nur Prozent, mittlerweile: Prozent/100==DB)
            ' Closing-invoice positions ignore any new share.
            If IsRechAbschlussPosition Then Return
            ' Negative shares are rejected, and unchanged values raise no notifications.
            If Para35Anteil <> value AndAlso value >= 0 Then
                If objRow Is Nothing Then
                    dblPara35Anteil = value
                Else
                    objRow("Para35Anteil") = value
                End If
                PropertyChanged("Para35Anteil", True, True)
                PropertyChanged("Para35AnteilProzent", False)
                PropertyChanged("Para35AnteilBetrag")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stores the share under the same rules as Para35Anteil's setter but raises a different set of
    ''' notifications, without Para35AnteilBetrag. Para35AnteilBetrag's setter writes through it and
    ''' raises that notice itself.
    ''' </summary>
    Public Property Para35AnteilDirekt() As Double
        Get
            Return Para35Anteil
        End Get
        Set(ByVal value As Double)
            If value > 1 Then value /= 100 'Bessere Handhabung in DB (erst nur Prozent, mittlerweile: Prozent/100==DB)
            If IsRechAbschlussPosition Then Return
            If Para35Anteil <> value AndAlso value >= 0 Then
                If objRow Is Nothing Then
                    dblPara35Anteil = value
                Else
                    objRow("Para35Anteil") = value
                End If
                PropertyChanged("Para35Anteil")
                PropertyChanged("Para35AnteilProzent", False)
                PropertyChanged("Para35AnteilDirekt")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only row types 0 and 130 with a positive share have an amount. It is Verkauf, raised by
    ''' ProzentZuAbschlag when ZuschlagAufMaterial is set and taken to two decimals, times the
    ''' share. Example: Verkauf 200 with 10 percent gives 220, and a share of 0.25 gives 55.
    ''' </summary>
    Public Overridable Property Para35AnteilBetrag() As Double
        Get
            If Zeilentyp = 0 OrElse Zeilentyp = 130 Then
                If Para35Anteil > 0 Then
                    Dim sat As Double
                    sat = ProzentZuAbschlag
                    Return UtilDouble.SetNachkomma(UtilDouble.SetNachkomma(Verkauf * (1 + IIf(ZuschlagAufMaterial, sat / 100, 0)), 2) * Para35Anteil, 2)
                End If
            End If
            ' Nothing for a Double is 0, which covers other row types and a zero share.
            Return Nothing
        End Get
        Set(ByVal value As Double)
            If Zeilentyp = 0 OrElse Zeilentyp = 130 Then
                If value > 0 Then
                    ' The setter inverts the getter, so 55 on a base of 220 stores a share of
                    ' 0.25. A zero base leaves the share unchanged to avoid dividing by zero.
                    If UtilDouble.SetNachkomma(Verkauf * (1 + IIf(ZuschlagAufMaterial, ProzentZuAbschlag / 100, 0)), 2) <> 0 Then
                        Para35AnteilDirekt = value / UtilDouble.SetNachkomma(Verkauf * (1 + IIf(ZuschlagAufMaterial, ProzentZuAbschlag / 100, 0)), 2)
                    End If
                    PropertyChanged("Para35AnteilBetrag")
                End If
            End If
            ' Runs for every write, including ignored ones.
            UpdatePreisAusgabe()
        End Set
    End Property
#End Region
#Region " DB Preise "
    ''' <summary>
    ''' Without a valid row the base value is used. A null column in the row reads as 1.
    ''' </summary>
    Public Overrides Property MWSTID() As Byte
        Get
            If Not MyBase.ValidRow() Then Return MyBase.MWSTID
            Return UtilInt.NZ(objRow("MWSTID"), 1)
        End Get
        Set(ByVal value As Byte)
            ' Both the row and the base property are written so the value survives with or without
            ' an attached row.
            If objRow IsNot Nothing Then
                objRow("MWSTID") = value
            End If
            MyBase.MWSTID = value
        End Set
    End Property
    Public Overridable Property AuslösungProStd() As Double
        Get
            Return dblAuslösungProStd
        End Get
        Set(ByVal value As Double)
            dblAuslösungProStd = value
            PropertyChanged("AuslösungProStd")
        End Set
    End Property
    ''' <summary>
    ''' Converts an hourly allowance to one per work value. Example: 30 per hour with 6 minutes per
    ''' work value gives 30 / 60 * 6 = 3.
    ''' </summary>
    Private Function AuslösungProAW() As Double
        Return AuslösungProStd / 60 * Projektauftrag.MinutenProArbeitswert
    End Function
    ''' <summary>
    ''' This and the following Zu_ and Gaeb properties are plain fields; setting them raises a
    ''' notification but recalculates nothing.
    ''' </summary>
    Public Overridable Property Zu_Material() As Double
        Get
            Return dblZu_Material
        End Get
        Set(ByVal value As Double)
            dblZu_Material = value
            PropertyChanged("Zu_Material")
        End Set
    End Property
    Public Overridable Property Zu_Lohn() As Double
        Get
            Return dblZu_Lohn
        End Get
        Set(ByVal value As Double)
            dblZu_Lohn = value
            PropertyChanged("Zu_Lohn")
        End Set
    End Property
    Public Overridable Property Zu_Fremd() As Double
        Get
            Return dblZu_Fremd
        End Get
        Set(ByVal value As Double)
            dblZu_Fremd = value
            PropertyChanged("Zu_Fremd")
        End Set
    End Property
    Public Overridable Property Zu_Material_EK() As Double
        Get
            Return dblZu_Material_EK
        End Get
        Set(ByVal value As Double)
            dblZu_Material_EK = value
            PropertyChanged("Zu_Material_EK")
        End Set
    End Property
    Public Overridable Property Zu_Lohn_EK() As Double
        Get
            Return dblZu_Lohn_EK
        End Get
        Set(ByVal value As Double)
            dblZu_Lohn_EK = value
            PropertyChanged("Zu_Lohn_EK")
        End Set
    End Property
    Public Overridable Property Zu_Fremd_EK() As Double
        Get
            Return dblZu_Fremd_EK
        End Get
        Set(ByVal value As Double)
            dblZu_Fremd_EK = value
            PropertyChanged("Zu_Fremd_EK")
        End Set
    End Property
    Public Overridable Property GaebEP() As Double
        Get
            Return dblGaebEP
        End Get
        Set(ByVal value As Double)
            dblGaebEP = value
            PropertyChanged("GaebEP")
        End Set
    End Property
    Public Overridable Property GaebGP() As Double
        Get
            Return dblGaebGB
        End Get
        Set(ByVal value As Double)
            dblGaebGB = value
            PropertyChanged("GaebGP")
        End Set
    End Property
    Public Overridable Property EPAUFGL() As Boolean
        Get
            Return blnEPAUFGL
        End Get
        Set(ByVal value As Boolean)
            blnEPAUFGL = value
            PropertyChanged("EPAUFGL")
        End Set
    End Property
    Public Overridable Property MA() As Boolean
        Get
            Return blnMA
        End Get
        Set(ByVal value As Boolean)
            blnMA = value
            PropertyChanged("MA")
        End Set
    End Property
    Public Overridable Property In_Auftrag_Positionen_gemovt() As Boolean
        Get
            Return blnIn_Auftrag_Positionen_gemovt
        End Get
        Set(ByVal value As Boolean)
            blnIn_Auftrag_Positionen_gemovt = value
            PropertyChanged("In_Auftrag_Positionen_gemovt")
        End Set
    End Property
    Public Overridable Property KalkIstOK() As Boolean
        Get
            Return blnKalkIstOK
        End Get
        Set(ByVal value As Boolean)
            blnKalkIstOK = value
            PropertyChanged("KalkIstOK")
        End Set
    End Property
    ''' <summary>
    ''' Writing here only changes this position's own flag; ChildsAusblenden is what propagates it
    ''' to following positions.
    ''' </summary>
    Public Overridable Property Ausblenden() As Boolean
        Get
            Return blnAusblenden
        End Get
        Set(ByVal value As Boolean)
            blnAusblenden = value
            PropertyChanged("Ausblenden", False)
        End Set
    End Property
    ''' <summary>
    ''' Read-only and negated views of the same flag, offered separately for binding.
    ''' </summary>
    Public Overridable ReadOnly Property ChildsAusgeblendet As Boolean
        Get
            Return blnChildsAusblenden
        End Get
    End Property
    Public Overridable ReadOnly Property ChildsSichtbar As Boolean
        Get
            Return Not blnChildsAusblenden
        End Get
    End Property
    ''' <summary>
    ''' Stores the flag for any position, but only a hierarchy level pushes it to the positions
    ''' below it and raises the notifications.
    ''' </summary>
    Public Overridable Property ChildsAusblenden As Boolean
        Get
            Return blnChildsAusblenden
        End Get
        Set(ByVal value As Boolean)
            blnChildsAusblenden = value
            If IsHierarchiestufe Then
                Dim objPosition As clsAuftragPosition = CType(NextPosition, clsAuftragPosition)
                ' Walks forward through NextPosition while each position ranks below this one in
                ' the hierarchy, stopping at the first that does not. CType throws if a following
                ' position is not a clsAuftragPosition.
                While objPosition IsNot Nothing AndAlso objPosition.HierarchieKleiner(Me)
                    ' Only positions whose visibility differs are touched, which avoids needless
                    ' notifications.
                    If objPosition.Ausblenden <> value Then objPosition.SetAusblenden(value)
                    objPosition = CType(objPosition.NextPosition, clsAuftragPosition)
                End While
                PropertyChanged("ChildsAusgeblendet", False)
                PropertyChanged("ChildsAusblenden", False)
                PropertyChanged("ChildsSichtbar", False)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same effect as setting Ausblenden; ChildsAusblenden calls it for each child.
    ''' </summary>
    Public Overridable Sub SetAusblenden(ByVal Value As Boolean)
        blnAusblenden = Value
        PropertyChanged("Ausblenden", False)
    End Sub
    Public Overridable Property GAEB_FrMenge() As Boolean
        Get
            Return blnGAEB_FrMenge
        End Get
        Set(ByVal value As Boolean)
            blnGAEB_FrMenge = value
            PropertyChanged("GAEB_FrMenge")
        End Set
    End Property
    Public Overridable Property KalkManuellNichtOk() As Byte
        Get
            Return blnKalkManuellNichtOk
        End Get
        Set(ByVal value As Byte)
            blnKalkManuellNichtOk = value
            PropertyChanged("KalkManuellNichtOk")
        End Set
    End Property
    Public Overridable Property UB() As String
        Get
            Return strUB
        End Get
        Set(ByVal value As String)
            strUB = value
            PropertyChanged("UB")
        End Set
    End Property
    Public Overridable Property AUSNR() As String
        Get
            Return strAUSNR
        End Get
        Set(ByVal value As String)
            strAUSNR = value
            PropertyChanged("AUSNR")
        End Set
    End Property
    Public Overridable Property ZZ3() As String
        Get
            Return strZZ3
        End Get
        Set(ByVal value As String)
            strZZ3 = value
            PropertyChanged("ZZ3")
        End Set
    End Property
    Public Overridable Property ZZ4() As String
        Get
            Return strZZ4
        End Get
        Set(ByVal value As String)
            strZZ4 = value
            PropertyChanged("ZZ4")
        End Set
    End Property
    ''' <summary>
    ''' Uses the base value when no row is attached, otherwise the row column, which turns null into
    ''' "" through ToString.
    ''' </summary>
    Public Overrides Property Einheit() As String
        Get
            If objRow Is Nothing Then Return MyBase.Einheit
            Return objRow("Einheit").ToString
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                ' Left keeps at most four characters, and returns "" for Nothing.
                MyBase.Einheit = Left(value, 4)
            Else
                ' Nothing clears a non-empty row value. If the row value is already empty, the
                ' property is left at once with no notification.
                If value Is Nothing AndAlso objRow("Einheit").ToString <> "" Then
                    objRow("EINHEIT") = ""
                ElseIf value Is Nothing Then
                    Exit Property
                Else
                    objRow("EINHEIT") = Left(value, 4)
                End If
            End If
            PropertyChanged("Einheit")
        End Set
    End Property
    Public Overridable Property POSART1() As String
        Get
            Return strPOSART1
        End Get
        Set(ByVal value As String)
            strPOSART1 = value
            PropertyChanged("POSART1")
        End Set
    End Property
    Public Overridable Property POSART2() As String
        Get
            Return strPOSART2
        End Get
        Set(ByVal value As String)
            strPOSART2 = value
            PropertyChanged("POSART2")
        End Set
    End Property
    Public Overridable Property STLNR() As String
        Get
            Return strSTLNR
        End Get
        Set(ByVal value As String)
            strSTLNR = value
            PropertyChanged("STLNR")
        End Set
    End Property
    Public Overridable Property POSTYP() As String
        Get
            Return strPOSTYP
        End Get
        Set(ByVal value As String)
            strPOSTYP = value
            PropertyChanged("POSTYP")
        End Set
    End Property
    Public Overridable Property POSSTAT() As String
        Get
            Return strPOSSTAT
        End Get
        Set(ByVal value As String)
            strPOSSTAT = value
            PropertyChanged("POSSTAT")
        End Set
    End Property
    Public Overridable Property ZUSCHLAG() As String
        Get
            Return strZUSCHLAG
        End Get
        Set(ByVal value As String)
            strZUSCHLAG = value
            PropertyChanged("ZUSCHLAG")
        End Set
    End Property
    Public Overridable Property WIEVOR() As String
        Get
            Return strWIEVOR
        End Get
        Set(ByVal value As String)
            strWIEVOR = value
            PropertyChanged("WIEVOR")
        End Set
    End Property
    Public Overridable Property KZFRMENG() As String
        Get
            Return strKZFRMENG
        End Get
        Set(ByVal value As String)
            strKZFRMENG = value
            PropertyChanged("KZFRMENG")
        End Set
    End Property
    Public Overridable Property NACHTRKZ() As String
        Get
            Return strNACHTRKZ
        End Get
        Set(ByVal value As String)
            strNACHTRKZ = value
            PropertyChanged("NACHTRKZ")
        End Set
    End Property
    Public Overridable Property TA() As String
        Get
            Return strTA
        End Get
        Set(ByVal value As String)
            strTA = value
            PropertyChanged("TA")
        End Set
    End Property
    Public Overridable Property TB() As String
        Get
            Return strTB
        End Get
        Set(ByVal value As String)
            strTB = value
            PropertyChanged("TB")
        End Set
    End Property
    ''' <summary>
    ''' bytTAVorhanden is a three-state cache where 2 means not yet checked. The first read scans
    ''' Langtext case-insensitively for either marker, stores 1 or 0, and the result stays until the
    ''' byte is set back to 2.
    ''' </summary>
    Public ReadOnly Property TAVorhanden() As Boolean
        Get
            If bytTAVorhanden = 2 Then
                If InStr(Langtext, "<TA|", CompareMethod.Text) > 0 OrElse InStr(Langtext, "\bkmkstart TA", CompareMethod.Text) > 0 Then
                    bytTAVorhanden = 1
                Else
                    bytTAVorhanden = 0
                End If
            End If
            ' The Byte is converted to Boolean on return, so 1 reads as True and 0 as False.
            Return bytTAVorhanden
        End Get
    End Property
    ''' <summary>
    ''' Same cached three-state check as TAVorhanden, for the TB markers.
    ''' </summary>
    Public ReadOnly Property TBVorhanden() As Boolean
        Get
            If bytTBVorhanden = 2 Then
                If InStr(Langtext, "<TB|", CompareMethod.Text) > 0 OrElse InStr(Langtext, "\bkmkstart TB", CompareMethod.Text) > 0 Then
                    bytTBVorhanden = 1
                Else
                    bytTBVorhanden = 0
                End If
            End If
            Return bytTBVorhanden
        End Get
    End Property
    Public Overridable Property TEXTSYST() As String
        Get
            Return strTEXTSYST
        End Get
        Set(ByVal value As String)
            strTEXTSYST = value
            PropertyChanged("TEXTSYST")
        End Set
    End Property
    Public Overridable Property DataNorm() As String
        Get
            Return strDataNorm
        End Get
        Set(ByVal value As String)
            strDataNorm = value
            PropertyChanged("DataNorm")
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Setting a nonzero counter while a from-collection exists looks up the referenced position,
    ''' copies its number, and recalculates this position. The summary text is refreshed in every
    ''' case, including for 0.
    ''' </summary>
    Public Overrides Property VonLfdZaehler() As Integer
        Get
            Return MyBase.VonLfdZaehler
        End Get
        Set(ByVal value As Integer)
            MyBase.VonLfdZaehler = value
            Dim objPosition As clsBaseAuftragPosition
            If VonPositionCollection IsNot Nothing AndAlso value <> 0 Then
                objPosition = Me.ParentPositionCollection.Item_LfdZaehler(value)
                Try
                    ' VonLfdNrDirekt only stores the string and notifies, so this does not look
                    ' the position up again through VonLfdNr's setter. Any exception from the
                    ' lookup is discarded.
                    If objPosition IsNot Nothing Then VonLfdNrDirekt = objPosition.LfdNummer
                Catch exNothing As Exception
                End Try
                PositionKalkulieren()
            End If
            UpdateZuschlagSummeKurztext()
        End Set
    End Property
    ''' <summary> Only for copy-paste internal use, dont use it otherwise, value in Database is not modified!!!</summary>
    Public Overridable Property VonLfdZaehlerDirekt() As Integer
        Get
            Return MyBase.VonLfdZaehler
        End Get
        Set(ByVal value As Integer)
            ' Writes the field only, with no lookup, no number update and no recalculation.
            intVonLfdZaehler = value
            PropertyChanged("VonLfdZaehler")
        End Set
    End Property
    ''' <summary>
    ''' Same flow as VonLfdZaehler for the upper end of the range, reading the intBisLfdZaehler
    ''' field.
    ''' </summary>
    Public Overrides Property BisLfdZaehler() As Integer
        Get
            Return intBisLfdZaehler
        End Get
        Set(ByVal value As Integer)
            MyBase.BisLfdZaehler = value
            Dim objPosition As clsBaseAuftragPosition
            If BisPositionCollection IsNot Nothing AndAlso value <> 0 Then
                objPosition = Me.ParentPositionCollection.Item_LfdZaehler(value)
                Try
                    If objPosition IsNot Nothing Then BisLfdNrDirekt = objPosition.LfdNummer
                Catch exNothing As Exception
                End Try
                PositionKalkulieren()
            End If
            UpdateZuschlagSummeKurztext()
        End Set
    End Property
    ''' <summary> Only for copy-paste internal use, dont use it otherwise, value in Database is not modified!!!</summary>
    Public Overridable Property BisLfdZaehlerDirekt() As Integer
        Get
            Return intBisLfdZaehler
        End Get
        Set(ByVal value As Integer)
            ' Writes through MyBase.BisLfdZaehler with no lookup, no recalculation and no
            ' notification of its own.
            MyBase.BisLfdZaehler = value
        End Set
    End Property
    ''' <summary>
    ''' Resolves the number to a position in the parent collection, copies its counter without
    ''' recalculating, and sets VonPosition. An unknown number sets VonPosition to Nothing, as does
    ''' an empty string. Without a from-collection only the string is stored.
    ''' </summary>
    Public Overridable Property VonLfdNr() As String
        Get
            Return strVonLfdNr
        End Get
        Set(ByVal value As String)
            strVonLfdNr = value
            If VonPositionCollection IsNot Nothing Then
                If strVonLfdNr <> "" Then
                    Dim objPosition As clsBaseAuftragPosition = Me.ParentPositionCollection.Item_LfdNummer(VonLfdNr)
                    If objPosition IsNot Nothing Then VonLfdZaehlerDirekt = objPosition.LfdZaehler
                    VonPosition = objPosition
                Else
                    VonPosition = Nothing
                End If
            End If
            PropertyChanged("VonLfdNr")
        End Set
    End Property

    ''' <summary> Only for copy-paste internally, value in Databank is NOT changed!!!</summary>
    Public Overridable Property VonLfdNrDirekt() As String
        Get
            Return strVonLfdNr
        End Get
        Set(ByVal value As String)
            strVonLfdNr = value
            PropertyChanged("VonLfdNr")
        End Set
    End Property
    ''' <summary>
    ''' Same resolution as VonLfdNr for the upper end, setting BisLfdZaehlerDirekt and BisPosition.
    ''' </summary>
    Public Overridable Property BisLfdNr() As String
        Get
            Return strBisLfdNr
        End Get
        Set(ByVal value As String)
            strBisLfdNr = value
            If BisPositionCollection IsNot Nothing Then
                If strBisLfdNr <> "" Then
                    Dim objPosition As clsBaseAuftragPosition = ParentPositionCollection.Item_LfdNummer(BisLfdNr)
                    If objPosition IsNot Nothing Then BisLfdZaehlerDirekt = objPosition.LfdZaehler
                    BisPosition = objPosition
                Else
                    BisPosition = Nothing
                End If
            End If
            PropertyChanged("BisLfdNr")
        End Set
    End Property
    ''' <summary>
    ''' Stores the string only and raises the BisLfdNr notification, without looking up a position.
    ''' </summary>
    Public Overridable Property BisLfdNrDirekt() As String
        Get
            Return strBisLfdNr
        End Get
        Set(ByVal value As String)
            strBisLfdNr = value
            PropertyChanged("BisLfdNr")
        End Set
    End Property
    ''' <summary>
    ''' Chooses which order setting PreisInfo_Multi consults for list-price mode. Changing it also
    ''' refreshes the price-info display.
    ''' </summary>
    Public Overridable Property PreisInfoArt() As String
        Get
            Return strPreisInfoArt
        End Get
        Set(ByVal value As String)
            strPreisInfoArt = value
            PropertyChanged("PreisInfoArt")
            UpdatePreisInfoAnzeige()
        End Set
    End Property
    Public Overridable Property KURZAN() As String
        Get
            Return strKURZAN
        End Get
        Set(ByVal value As String)
            strKURZAN = value
            PropertyChanged("KURZAN")
        End Set
    End Property
#End Region

End Class
