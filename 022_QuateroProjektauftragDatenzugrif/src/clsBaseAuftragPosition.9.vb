' Computes the per-unit price parts of an order position (labour LohnEP, material MaterialEP,
' external service FremdEP and sale Verkauf) from the shared fields EP and Multi, the percentage
' surcharge, Para35Anteil and the parent collection's print-currency and rounding options. Edited
' parts are turned back into EP, Multi, Lohnminuten, PreisProLohnMinute or StundenBetrag,
' depending on the selected edit mode. Getters branch on the row type. Z_Pos and Material2 rows
' feed the material side, Z_Fremdleistung rows feed the external side, and rows for which
' KalkDetailsVerwenden holds read KalkDetails instead. A Para35Anteil share is taken off the
' material amount and added to the labour amount; LohnEP sets Para35AuswertungAussetzen around its
' nested material read so that read skips the deduction. Setters end by raising PropertyChanged or
' calling UpdatePreisAusgabe / UpdateMaterialPreise, and the Vorschau functions repeat setter
' arithmetic without assigning members.
#Region "Imports"

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Vorgaben
Imports Quatero.GOBD.Interfaces
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.IxmeTo
Imports Quatero.ProjektRegieauftrag.Basis

#End Region

Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits clsBaseProjektRegiePosition


#Region "Felder"

#Region "Material"


#Region "Druckwerte"

    ''' <summary>
    ''' Gibt den aufzurechnenden Anteil ohne Lohnkosten und ohne Zuschlag (Lohnkosten sind jedoch enthalten
    ''' </summary>
    ''' <remarks>A.4.018.001.001 geändert auf Grundlage von exproject Version 3.9.021
    '''                              -> nur EP einer Position wird 2-Nachkomma gerundet, GP nur aufaddiert und  anschließend 2-Nachkommarundung
    ''' </remarks>
    Public Function DruckEPOhneProzZuAbschlag() As Double
        ' Only the sum of the three parts is rounded to 2 decimals, not each part, so rounding
        ' differences do not add up. Example: 10.1234 + 5.0049 + 0 = 15.1283 gives 15.13.
        Return SetNachkomma(LohnEPOhneProzZuschlag + MaterialEPOhneProzZuschlag + FremdEPOhneProzZuschlag, 2)
    End Function

    ''' <summary>
    ''' Gibt den aufzurechnenden Anteil ohne Lohnkosten und mit Zuschlag (Lohnkosten sind jedoch enthalten
    ''' </summary>
    ''' <remarks>A.4.018.001.001 geändert auf Grundlage von exproject Version 3.9.021
    '''                              -> nur EP einer Position wird 2-Nachkommarundung gerundet, GP nur aufaddiert  und anschließend 2-Nachkommarundung
    '''                    A.4.021.001.001 Lohn Materialkosten im Druck wieder rauszugeben</remarks>
    Public Overridable Property DruckEP() As Double
        Get
            If IsRechAbschlussPosition = True Then
            End If

            ' The three parts are summed first and the total is rounded once to 2 decimals. The
            ' parts themselves may already carry their own rounding from their getters.
            Return SetNachkomma(Me.LohnEP + Me.MaterialEP + Me.FremdEP, 2)
        End Get
        Set(ByVal value As Double)
            ' The assigned value is not stored. The setter only raises notifications, so bound
            ' views re-read the computed getter; at a package start the package values are
            ' refreshed as well.
            Me.PropertyChanged("DruckEP")
            Me.PropertyChanged("DruckGP")

            If Me.IsPaketAnfang Then
                Me.PropertyChanged("PaketEP")
                Me.PropertyChanged("PaketGP")
                Me.PropertyChanged("EingabePaketEP")
            End If

        End Set
    End Property


#End Region

#Region "Normaleinträge (Material)"

    ''' <summary>
    ''' For Z_Pos rows the purchase price is EP itself. Other rows report KalkDetails.MaterialEK
    ''' when KalkDetailsVerwenden holds, and 0 otherwise. The setter writes EP only for Z_Pos rows
    ''' but raises the notification for every row type.
    ''' </summary>
    Public Property MaterialEK() As Double
        Get
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos Then
                Return EP
            Else
                If Me.KalkDetailsVerwenden = True Then
                    Return KalkDetails.MaterialEK
                Else
                    Return 0
                End If

            End If
        End Get
        Set(ByVal Value As Double)
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos Then
                EP = Value
            End If
            Me.PropertyChanged("MaterialEK")
        End Set
    End Property

    ''' <summary>
    ''' Gibt den Materialeinkaufspreis ohne Delchgeszuschlaege zurück; das gibt natürlich nur einen Sinn, wenn diese Zuschlaege in die Berechnung einfliessen
    ''' </summary>
    Public ReadOnly Property MaterialEKOhneDELZuschlaege() As Double
        Get
            ' MaterialRohstoffZuschlag is subtracted only when the collection's calculation
            ' options include these surcharges; otherwise the full MaterialEK is returned.
            ' ParentPositionCollection is read without a null check.
            If Me.ParentPositionCollection.KalkulationOptionen.MaterialEKRohstoffZuschlaegeKalkulieren = True Then
                Return MaterialEK - MaterialRohstoffZuschlag
            Else
                Return MaterialEK
            End If
        End Get
    End Property


    ''' <summary>
    ''' The markup amount per unit comes from one of two formulas. EP * (Multi - 1) is the sale
    ''' price minus EP. MaterialEP - MaterialEK - MaterialZuAbschlagAnteilEP is the gross material
    ''' amount minus purchase price and surcharge share. Which formula applies, and whether 4 or 2
    ''' decimals are used, depends on the combination of DruckwerteKalk and the raw-material option.
    ''' Example: EP 10, Multi 1.25 gives 2.50. Non-Z_Pos rows return 0.
    ''' </summary>
    Public Property MaterialAufschlagEP() As Double
        Get
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos Then
                If Me.DruckwerteKalk Then
                    If Me.ParentPositionCollection.KalkulationOptionen.MaterialEKRohstoffZuschlaegeKalkulieren = True Then
                        Return SetNachkomma(EP * (Multi - 1), 4)
                    Else
                        Return SetNachkomma(MaterialEP - MaterialEK - MaterialZuAbschlagAnteilEP, 4)
                    End If
                Else
                    'jetzt muss man differenzieren, ob EK-Ges-Zuschlaege kalkuliert werden, geshalb zuerst diese abziehen um dann, den echten Zuschlag zu erhalten.
                    If Me.ParentPositionCollection.KalkulationOptionen.MaterialEKRohstoffZuschlaegeKalkulieren = True Then
                        Return SetNachkomma(MaterialEP - MaterialEK - MaterialZuAbschlagAnteilEP, 4)
                    Else
                        Return SetNachkomma(EP * (Multi - 1), 2)
                    End If

                End If
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Double)
            ' Inverts EP * (Multi - 1): Multi = 1 + value / EP, rounded to 6 decimals. Example: EP
            ' 10, value 2.5 gives Multi 1.25. When EP is 0 nothing is changed, so no division by
            ' zero happens.
            If EP <> 0 Then
                Me.Multi = SetNachkomma(1 + Value / EP, 6)
            End If
        End Set
    End Property

#Region "Fremdleistungsumlage"

    Public Property MaterialZuAbschlagAnteilEP() As Double
        Get
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos Then
                If Me.ZuschlagAufMaterial Then

                    ' The share is the difference between the gross material amount and the amount
                    ' without the percentage surcharge rounded to 2 decimals. It therefore also
                    ' absorbs rounding differences. Assignments to the property are ignored.
                    Return MaterialEP - evrovanProjektauftrag.SetNachkomma(MaterialEPOhneProzZuschlag, 2)
                Else
                    Return 0
                End If
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Double)
        End Set
    End Property

#End Region

#End Region

#End Region

#Region "Normaleinträge (Fremdleistung)"

    ''' <summary>
    ''' For Z_Fremdleistung rows the purchase price is EP; other rows report 0. The setter writes EP
    ''' only for those rows and raises no notification.
    ''' </summary>
    Public Property FremdEK() As Double
        Get
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung Then
                Return EP
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Double)
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung Then
                EP = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same markup formula as the material side, limited to Z_Fremdleistung rows and rounded to 4
    ''' decimals. The setter below solves Multi in the same way and likewise leaves it unchanged
    ''' when EP is 0.
    ''' </summary>
    Public Property FremdAufschlagEP() As Double
        Get
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung Then
                Return SetNachkomma(EP * (Multi - 1), 4)
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Double)
            If EP <> 0 Then
                Me.Multi = SetNachkomma(1 + Value / EP, 6)
            End If
        End Set
    End Property

    ''' <summary>
    ''' EP * Multi is rounded to 4 decimals. When the collection calculates print values, it is
    ''' converted through GetDruckwaehrungsbetrag with 4 decimals. Rows without a price, or of
    ''' another type, give 0.
    ''' </summary>
    Public Function FremdEPOhneProzZuschlag() As Double
        If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung Then
            If Me.ParentPositionCollection IsNot Nothing AndAlso Me.ParentPositionCollection.DruckwerteKalkulieren = True Then
                If Me.IsPositionMitPreis Then
                    Return ParentPositionCollection.GetDruckwaehrungsbetrag(SetNachkomma(EP * Multi, 4), 4, True)
                End If
            Else
                If Me.IsPositionMitPreis Then
                    Return SetNachkomma(EP * Multi, 4)
                End If
            End If
        End If
        Return 0
    End Function



    Public Property FremdZuAbschlagAnteilEP() As Double
        Get
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung Then
                If Me.ZuschlagAufMaterial Then
                    ' Example without print conversion: EP 10, Multi 1.2, 10 % surcharge. FremdEP
                    ' = 12.00 * 1.1 = 13.20 and the amount without surcharge is 12.0000, so the
                    ' share is 1.20.
                    Return FremdEP - FremdEPOhneProzZuschlag()
                Else
                    Return 0
                End If
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Double)
        End Set
    End Property

    ''' <summary>
    ''' liefert den EK Zuschlagsbetrag ohne Aufschlag
    ''' </summary>
    Friend Function FremdEKZuAbschlagAnteilEP() As Double
        If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung Then
            If Me.IsPositionMitPreis = True AndAlso Me.ZuschlagAufMaterial = True Then
                ' Unlike FremdZuAbschlagAnteilEP, the percentage is applied to the purchase price
                ' EP and not to the sale price. Example: EP 10 at 10 % gives 1.0000. Rows without
                ' a price, or without surcharge on material, give 0.
                Return SetNachkomma(EP * ProzentZuAbschlag / 100, 4)
            End If
        End If
        Return 0
    End Function

    Public Overrides Property FremdEP() As Double
        Get
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung Then
                ' External-service rows reuse the shared gross computation in MaterialFremdEP.
                ' That computation skips the Para35Anteil deduction for this row type.
                Return MaterialFremdEP()
            Else

                ' Other row types take the external part from KalkDetails when
                ' KalkDetailsVerwenden holds and details exist, and 0 otherwise.
                If (Me.KalkDetailsVerwenden = True) Then
                    If Me.KalkDetails Is Nothing = False Then
                        If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Material Then
                            Return KalkDetails.Fremd
                        Else
                            Return KalkDetails.Fremd
                        End If

                    End If
                End If
                Return 0
            End If

        End Get
        Set(ByVal Value As Double)


            '((35% + 15 %) +/- Aufschlag/Rabatt

            '((EP - Y) - EK-Zuschlagsbetrag ohne Aufschlag)*(1-x)

            'Factor bei Aufschläge mit Zuschlag (x) = 
            '(Y+EK-Zuschlagsbetrag ohne Aufschlag)/(EP-Y)- 1
            'Factor bei Aufschlage ohne Zuschlag (x) = 
            'Y/(EP-Y)- 1

            Dim ZuschlagFactor As Double = CType(IIf(ZuschlagAufMaterial, ProzentZuAbschlag / 100, 0), Double)
            ' Inverts gross = EP * Multi * (1 + surcharge) * (1 - Para35Anteil). The price modes
            ' solve EP; the Multi mode solves Multi. Example with Para35Anteil 0, 10 % surcharge
            ' and Multi 1.2: value 13.20 gives EP = 13.2 / (1.1 * 1.2) = 10.
            Select Case Me.ModusFremdEPAenderung
                Case clsBaseAuftragPosition.TypPositionMaterialEPAenderung.PreisProMinAendernAnzahlLohnminGleich, clsBaseAuftragPosition.TypPositionMaterialEPAenderung.AnzahlLohnminAendernPreisProMinGleich
                    If Multi = 0 Then
                        MultiDirekt = 1
                    End If
                    EP = Value / ((1 - Para35Anteil) * (1 + ZuschlagFactor) * Multi)
                Case clsBaseAuftragPosition.TypPositionMaterialEPAenderung.MultiAendernVkGleich
                    ' EP is set to 1 before Multi is solved from it, so the entered amount is
                    ' carried by Multi.
                    If EP = 0 Then
                        EP = 1
                    End If
                    Multi = Value / ((1 - Para35Anteil) * (1 + ZuschlagFactor) * EP)
            End Select

            'wandle EP in Einheitenpositionspreise und EE-Einkaufspreis um

            UpdatePreisAusgabe()

        End Set
    End Property
#Region "Fremdleistungsumlage"

    ''' <summary>
    ''' A 4-decimal variant of FremdEP. EP * Multi is rounded to 4, the surcharge is applied and the
    ''' result is rounded to 4 again. Unlike FremdEP, the Para35Anteil share is deducted here when
    ''' the options allow it. Example: EP 10, Multi 1.2, 10 %, Para35Anteil 0.2 gives 13.2 - 2.64 =
    ''' 10.56. The setter only raises notifications.
    ''' </summary>
    Public Overridable Property FremdEP4NK() As Double
        Get
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung Then
                Dim BruttoFremdGP As Double

                BruttoFremdGP = SetNachkomma(SetNachkomma(EP * Multi, 4) * (1 + CType(IIf(ZuschlagAufMaterial, ProzentZuAbschlag / 100, 0), Double)), 4)

                If Para35AuswertungAussetzen = False And Para35Anteil > 0 And Me.ParentPositionCollection.VerarbeitungsOptionen.Para35Auswerten() = True Then

                    BruttoFremdGP = BruttoFremdGP - SetNachkomma(BruttoFremdGP * Para35Anteil, 4)

                End If

                Return BruttoFremdGP
            Else

                ' Other row types fall back to KalkDetails.Fremd when KalkDetailsVerwenden holds,
                ' and to 0 otherwise.
                If (Me.KalkDetailsVerwenden = True) Then
                    If Me.KalkDetails Is Nothing = False Then
                        If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Material Then
                            Return KalkDetails.Fremd
                        Else
                            Return KalkDetails.Fremd
                        End If

                    End If
                End If
                Return 0
            End If

        End Get
        Set(ByVal Value As Double)


            '((35% + 15 %) +/- Aufschlag/Rabatt

            '((EP - Y) - EK-Zuschlagsbetrag ohne Aufschlag)*(1-x)

            'Factor bei Aufschläge mit Zuschlag (x) = 
            '(Y+EK-Zuschlagsbetrag ohne Aufschlag)/(EP-Y)- 1
            'Factor bei Aufschlage ohne Zuschlag (x) = 
            'Y/(EP-Y)- 1
            Me.PropertyChanged("MaterialEP")
            Me.PropertyChanged("MaterialGP")
        End Set
    End Property


#End Region
#End Region

#Region "Properties"

    ''' <summary>
    ''' Gibt den Verkaufspreis für eine Position zurück
    ''' </summary>
    Public Overridable Property Verkauf() As Double
        Get
            ' The sale price is EP * Multi rounded to 2 decimals. Example: EP 10, Multi 1.25 gives
            ' 12.50.
            Return evrovanProjektauftrag.SetNachkomma(EP * Multi, 2)
        End Get
        Set(ByVal value As Double)
            Dim DeltaVerkauf As Double = MaterialEP
            Dim neueMultiplika As Double = 0
            ' The entered sale price is split back into EP and Multi according to
            ' ModusVerkaufAenderung. In the two price modes EP = value / Multi. In the Multi mode
            ' Multi = value / EP.
            Select Case Me.ModusVerkaufAenderung
                Case clsBaseAuftragPosition.TypPositionVerkaufAenderung.PreisProMinAendernAnzahlLohnminGleich, clsBaseAuftragPosition.TypPositionVerkaufAenderung.AnzahlLohnminAendernPreisProMinGleich
                    If Multi = 0 Then
                        MultiDirekt = 1
                    End If
                    EP = value / Multi

                Case clsBaseAuftragPosition.TypPositionVerkaufAenderung.MultiAendernVkGleich
                    If EP <> 0 Then
                        ' MultiDirekt is written only when the 6-decimal result differs from the
                        ' current Multi. Example: EP 10, value 12.5 gives 1.25.
                        If SetNachkomma(Multi, 6) <> SetNachkomma(value / EP, 6) Then
                            MultiDirekt = SetNachkomma(value / EP, 6)
                        End If
                    Else
                        ' With EP 0 the sale price cannot be expressed through Multi, so EP is
                        ' derived instead. A zero Multi is first replaced by 1. An entered value
                        ' of 0 with Multi 0 leaves both unchanged.
                        If Multi = 0 Then
                            If value = 0 Then
                            Else
                                MultiDirekt = 1
                                EPDirekt = SetNachkomma(value / Multi, 2)
                            End If
                        Else
                            EPDirekt = SetNachkomma(value / Multi, 2)
                        End If
                    End If
                    ' The flag blocks a nested pass of this block while CalcPos2Upos runs. A
                    ' Verkauf assignment reached again during that call therefore does not
                    ' recalculate the sub-positions a second time.
                    If blnBeiVerkaufUpdate = False Then
                        blnBeiVerkaufUpdate = True
                        If Me.Unterpositionen IsNot Nothing Then
                            If Me.Unterpositionen.Count > 0 Then
                                CType(Me.Unterpositionen, clsUnterpositionCollection).CalcPos2Upos(True, True)
                            End If
                        End If
                        blnBeiVerkaufUpdate = False
                    End If
            End Select

            ' Both update calls run for every mode, after EP or Multi has been changed.
            UpdateMaterialPreise()

            UpdatePreisInfoAnzeige()

        End Set
    End Property
    ''' <summary>
    ''' Gross per-unit amount shared by MaterialEP and FremdEP. Verkauf (converted to print currency
    ''' when print values are calculated) is multiplied by 1 + surcharge and rounded to 2.
    ''' Spezialposition rows return 0 here, and LohnEP adds their EP * Multi to labour instead.
    ''' </summary>
    Private Function MaterialFremdEP() As Double
        If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Spezialposition Then
            Return 0
        Else

            Dim BruttoMaterialFremdEP As Double

            If Me.ParentPositionCollection IsNot Nothing AndAlso Me.ParentPositionCollection.DruckwerteKalkulieren = True Then
                BruttoMaterialFremdEP = SetNachkomma(ParentPositionCollection.GetDruckwaehrungsbetrag(Verkauf, 2, False) * (1 + CType(IIf(ZuschlagAufMaterial, ProzentZuAbschlag / 100, 0), Double)), 2)
            Else
                BruttoMaterialFremdEP = SetNachkomma(Verkauf * (1 + CType(IIf(ZuschlagAufMaterial, ProzentZuAbschlag / 100, 0), Double)), 2)

            End If

            If Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung Then
                ' The Para35Anteil share is deducted for every type except Z_Fremdleistung. A
                ' missing collection counts as permitting the deduction. It is skipped while
                ' LohnEP has set Para35AuswertungAussetzen. Example: Verkauf 12.50, 10 % gives
                ' 13.75; with Para35Anteil 0.2 the result is 13.75 - 2.75 = 11.00.
                If Para35AuswertungAussetzen = False AndAlso Para35Anteil > 0 AndAlso ((Me.ParentPositionCollection Is Nothing) OrElse (Me.ParentPositionCollection.VerarbeitungsOptionen.Para35Auswerten() = True)) Then
                    BruttoMaterialFremdEP = BruttoMaterialFremdEP - SetNachkomma(BruttoMaterialFremdEP * Para35Anteil, 2)
                End If
            End If
            Return BruttoMaterialFremdEP

        End If

    End Function


    Public Overrides Property MaterialEP() As Double
        Get


            ' The row type is taken from ZeilentypKalkulation, not Zeilentyp. Z_Pos and Material2
            ' rows compute the gross amount. Other rows report KalkDetails.Material when
            ' KalkDetailsVerwenden holds and details exist, and 0 otherwise.
            If (ZeilentypKalkulation() = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos) OrElse (CType(ZeilentypKalkulation(), evrovanProjektauftrag.AuftragPositionsarten) = evrovanProjektauftrag.AuftragPositionsarten.Material2) Then
                Return MaterialFremdEP()
            Else
                If (Me.KalkDetailsVerwenden = True) Then
                    If KalkDetails Is Nothing = False Then
                        Return KalkDetails.Material
                    End If
                End If

                Return 0

            End If

        End Get
        Set(ByVal Value As Double)


            '((35% + 15 %) +/- Aufschlag/Rabatt

            '((EP - Y) - EK-Zuschlagsbetrag ohne Aufschlag)*(1-x)

            'Factor bei Aufschläge mit Zuschlag (x) = 
            '(Y+EK-Zuschlagsbetrag ohne Aufschlag)/(EP-Y)- 1
            'Factor bei Aufschlage ohne Zuschlag (x) = 
            'Y/(EP-Y)- 1

            Dim ZuschlagFactor As Double = CType(IIf(ZuschlagAufMaterial, ProzentZuAbschlag / 100, 0), Double)
            ' Inverts MaterialFremdEP: value = EP * Multi * (1 + surcharge) * (1 - Para35Anteil).
            ' Example: value 11.00, Para35Anteil 0.2, surcharge 10 %, Multi 1.25 gives EP = 11 /
            ' (0.8 * 1.1 * 1.25) = 10.00. In the Multi mode Multi is solved instead and rounded to
            ' 6 decimals.
            Select Case Me.ModusMaterialEPAenderung
                Case clsBaseAuftragPosition.TypPositionMaterialEPAenderung.PreisProMinAendernAnzahlLohnminGleich, clsBaseAuftragPosition.TypPositionMaterialEPAenderung.AnzahlLohnminAendernPreisProMinGleich
                    ' A zero Multi is set to 1 before it is used as divisor.
                    If Multi = 0 Then
                        Multi = 1
                    End If
                    EP = SetNachkomma(Value / ((1 - Para35Anteil) * (1 + ZuschlagFactor) * Multi), 2)
                Case clsBaseAuftragPosition.TypPositionMaterialEPAenderung.MultiAendernVkGleich
                    If EP = 0 Then
                        EP = 1
                    End If
                    Multi = SetNachkomma(Value / ((1 - Para35Anteil) * (1 + ZuschlagFactor) * EP), 6)

            End Select

            'wandle EP in Einheitenpositionspreise und EE-Einkaufspreis um

            UpdatePreisAusgabe()

        End Set
    End Property
    ''' <summary>
    ''' Previews the EP that a new sale price would produce, using local copies so no member is
    ''' changed. The divisor is (1 - Para35Anteil) * Multi. Example: VerkaufNeu 12, Para35Anteil
    ''' 0.2, Multi 1.5 gives 12 / 1.2 = 10.00. The Multi mode returns the current EP unchanged.
    ''' </summary>
    Public Function VorschauEPNachVerkaufÄnderung(VerkaufNeu As Double) As Double
        Dim ZuschlagFactor As Double = CType(IIf(ZuschlagAufMaterial, ProzentZuAbschlag / 100, 0), Double)
        Dim Multi As Double = Me.Multi

        Select Case Me.ModusMaterialEPAenderung

            Case clsBaseAuftragPosition.TypPositionMaterialEPAenderung.PreisProMinAendernAnzahlLohnminGleich, clsBaseAuftragPosition.TypPositionMaterialEPAenderung.AnzahlLohnminAendernPreisProMinGleich

                ' Only the local copy is replaced by 1; the Multi property stays unchanged.
                If Multi = 0 Then
                    Multi = 1
                End If

                Return SetNachkomma(VerkaufNeu / ((1 - Para35Anteil) * Multi), 2)

            Case clsBaseAuftragPosition.TypPositionMaterialEPAenderung.MultiAendernVkGleich

                Return Me.EP
        End Select
        Return 0
    End Function
    ''' <summary>
    ''' Counterpart for Multi, also switched by ModusMaterialEPAenderung. The Multi mode gives
    ''' VerkaufNeu / ((1 - Para35Anteil) * EP); example: 12 / (0.8 * 10) = 1.5. The price modes
    ''' return the current Multi.
    ''' </summary>
    Public Function VorschauMultiNachVerkaufÄnderung(VerkaufNeu As Double) As Double
        Dim ZuschlagFactor As Double = CType(IIf(ZuschlagAufMaterial, ProzentZuAbschlag / 100, 0), Double)
        Dim EP As Double = Me.EP

        Select Case Me.ModusMaterialEPAenderung

            Case clsBaseAuftragPosition.TypPositionMaterialEPAenderung.PreisProMinAendernAnzahlLohnminGleich, clsBaseAuftragPosition.TypPositionMaterialEPAenderung.AnzahlLohnminAendernPreisProMinGleich

                Return Me.Multi
            Case clsBaseAuftragPosition.TypPositionMaterialEPAenderung.MultiAendernVkGleich
                If EP = 0 Then
                    EP = 1
                End If
                Return SetNachkomma(VerkaufNeu / ((1 - Para35Anteil) * EP), 6)

        End Select
        Return 0
    End Function

    ''' <summary>
    ''' A 4-decimal variant of the material gross amount for Z_Pos rows, with Para35Anteil deducted
    ''' at 4 decimals. LohnEP4NK reads it with Para35AuswertungAussetzen set, so it gets the amount
    ''' before deduction. The setter passes the value to MaterialEP, which rounds EP to 2 or Multi
    ''' to 6 decimals.
    ''' </summary>
    Public Overridable Property MaterialEP4NK() As Double
        Get
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos Then
                Dim BruttoMaterialGP As Double

                If Me.ParentPositionCollection IsNot Nothing AndAlso Me.ParentPositionCollection.UseRundung = True Then
                    BruttoMaterialGP = SetNachkomma(SetNachkomma(EP * Multi, 4) * (1 + CType(IIf(ZuschlagAufMaterial, ProzentZuAbschlag / 100, 0), Double)), 4)
                Else
                    BruttoMaterialGP = SetNachkomma(SetNachkomma(EP * Multi, 4) * (1 + CType(IIf(ZuschlagAufMaterial, ProzentZuAbschlag / 100, 0), Double)), 4)
                End If

                ' ParentPositionCollection is read here without a null check.
                If Para35AuswertungAussetzen = False And Para35Anteil > 0 And Me.ParentPositionCollection.VerarbeitungsOptionen.Para35Auswerten() = True Then

                    BruttoMaterialGP = BruttoMaterialGP - SetNachkomma(BruttoMaterialGP * Para35Anteil, 4)

                End If

                Return BruttoMaterialGP
            Else
                If (Me.KalkDetailsVerwenden = True) Then
                    If Me.KalkDetails Is Nothing = False Then
                        Return KalkDetails.Material
                    End If
                End If
                Return 0

            End If

        End Get
        Set(ByVal Value As Double)
            Me.MaterialEP = Value
            '((35% + 15 %) +/- Aufschlag/Rabatt

            '((EP - Y) - EK-Zuschlagsbetrag ohne Aufschlag)*(1-x)

            'Factor bei Aufschläge mit Zuschlag (x) = 
            '(Y+EK-Zuschlagsbetrag ohne Aufschlag)/(EP-Y)- 1
            'Factor bei Aufschlage ohne Zuschlag (x) = 
            'Y/(EP-Y)- 1
        End Set
    End Property

    ''' <summary>
    ''' Legt den Eingabemodus bei der Verkaufsänderung fest
    ''' </summary>
    Public Property ModusVerkaufAenderung() As TypPositionVerkaufAenderung
        Get
            Return intModusVerkaufAenderung
        End Get
        Set(ByVal Value As TypPositionVerkaufAenderung)
            intModusVerkaufAenderung = Value
        End Set
    End Property

    ''' <summary>
    ''' Legt den Eingabemodus bei der Materialänderung fest
    ''' </summary>
    Public Property ModusMaterialEPAenderung() As TypPositionMaterialEPAenderung
        Get
            ' Besides the MaterialEP setter, this mode also selects the branch in both Verkauf
            ' preview functions. The Verkauf setter itself follows ModusVerkaufAenderung.
            Return intModusMaterialEPAenderung
        End Get
        Set(ByVal Value As TypPositionMaterialEPAenderung)
            intModusMaterialEPAenderung = Value
        End Set
    End Property

    ''' <summary>
    ''' True for hierarchy levels, Z_Leerzeilen rows, Material rows and any RechAbschlussPosition;
    ''' those rows read prepared values from KalkDetails. An ordinary Z_Pos row that is not a
    ''' hierarchy level gives False and computes from its own fields.
    ''' </summary>
    Private Function KalkDetailsVerwenden() As Boolean
        If Not ((Me.IsHierarchiestufe = False) AndAlso _
            (Not Me.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Leerzeilen) AndAlso _
            (Not Me.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Material)) OrElse Me.IsRechAbschlussPosition = True Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Null-safe check that print values are calculated for the parent collection. It decides
    ''' whether amounts pass through GetDruckwaehrungsbetrag.
    ''' </summary>
    Private Function DruckwerteKalk() As Boolean
        Return Me.ParentPositionCollection IsNot Nothing AndAlso Me.ParentPositionCollection.DruckwerteKalkulieren = True
    End Function

    ''' <summary>
    ''' Labour per unit. The base is (StundenBetrag + Lohnminuten * PreisProLohnMinute), times 1 +
    ''' surcharge when ZuschlagAufLohn is set. Special rows add their EP * Multi, and the
    ''' Para35Anteil share of the material amount is added on top. Example: 20 + 30 * 1.00 = 50,
    ''' times 1.1 gives 55.00; with material gross 13.75 and Para35Anteil 0.2, 2.75 is added for
    ''' 57.75. Rows without a price give 0.
    ''' </summary>
    Public Overrides Property LohnEP() As Double
        Get
            Dim BruttoLohnEP As Double
            Dim blnDirektRundung As Boolean
            blnDirektRundung = Me.ParentPositionCollection IsNot Nothing AndAlso Me.ParentPositionCollection.UseRundung()

            'drucken von Betrag in Punktumrechnung
            Dim blnDruckwerteKalkulieren As Boolean = Me.DruckwerteKalk

            ' Rows using KalkDetails return KalkDetails.Lohn, or 0 when no details exist.
            If KalkDetailsVerwenden = True Then
                If KalkDetails Is Nothing = False Then
                    Return KalkDetails.Lohn
                End If
            Else
                If Me.IsPositionMitPreis = True Then
                    If blnDruckwerteKalkulieren = True Then
                        ' Print-value branch: the labour base is converted with
                        ' GetDruckwaehrungsbetrag at 2 decimals. Spezialposition rows add their
                        ' converted EP * Multi, and it goes through Rundung.Runde when the
                        ' collection uses rounding.
                        BruttoLohnEP = ParentPositionCollection.GetDruckwaehrungsbetrag((StundenBetrag + Lohnminuten * PreisProLohnMinute) * CDbl(IIf(ZuschlagAufLohn, 1 + (ProzentZuAbschlag / 100), 1)), 2, False)
                        If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Spezialposition Then
                            If blnDirektRundung = True Then

                                BruttoLohnEP = BruttoLohnEP + ParentPositionCollection.Rundung.Runde(ParentPositionCollection.GetDruckwaehrungsbetrag(EP * Multi, 2, True) * (1 + CDbl(IIf(ZuschlagAufLohn, (ProzentZuAbschlag / 100), 0))))
                            Else
                                BruttoLohnEP = BruttoLohnEP + ParentPositionCollection.GetDruckwaehrungsbetrag(EP * Multi, 2, True) * (1 + CDbl(IIf(ZuschlagAufLohn, (ProzentZuAbschlag / 100), 0)))
                            End If

                        End If
                        If (Para35AuswertungAussetzen = False) AndAlso (Me.ParentPositionCollection.VerarbeitungsOptionen.Para35Auswerten = True) AndAlso (Para35Anteil > 0) Then
                            ' The flag is set around the MaterialEP read so that MaterialFremdEP
                            ' returns the amount before its own Para35Anteil deduction. The share
                            ' added to labour then equals the share the material side subtracts.
                            ' The flag is reset afterwards so later material reads deduct again.
                            Para35AuswertungAussetzen = True
                            BruttoLohnEP = BruttoLohnEP + SetNachkomma(MaterialEP * Para35Anteil, 2)
                            Para35AuswertungAussetzen = False
                        ElseIf blnDirektRundung = True Then
                            BruttoLohnEP = SetNachkomma(BruttoLohnEP, 2)
                        End If
                    Else
                        ' Non-print branch: the base is rounded to 2 decimals, and additionally
                        ' passes through Rundung.Runde when the collection uses rounding.
                        If blnDirektRundung = True Then
                            BruttoLohnEP = ParentPositionCollection.Rundung.Runde(SetNachkomma((StundenBetrag + Lohnminuten * PreisProLohnMinute) * CDbl(IIf(ZuschlagAufLohn, 1 + (ProzentZuAbschlag / 100), 1)), 2))
                        Else
                            BruttoLohnEP = SetNachkomma((StundenBetrag + Lohnminuten * PreisProLohnMinute) * CDbl(IIf(ZuschlagAufLohn, 1 + (ProzentZuAbschlag / 100), 1)), 2)

                        End If
                        ' Here ReparaturenHauptposition rows also add their EP * Multi with
                        ' surcharge, not only Spezialposition rows.
                        If (Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Spezialposition) OrElse (CType(Me.Zeilentyp, evrovanProjektauftrag.AuftragPositionsarten) = evrovanProjektauftrag.AuftragPositionsarten.ReparaturenHauptposition) Then
                            If blnDirektRundung = True Then
                                BruttoLohnEP = BruttoLohnEP + ParentPositionCollection.Rundung.Runde(ParentPositionCollection.Rundung.Runde(EP * Multi) * (1 + CDbl(IIf(ZuschlagAufLohn, (ProzentZuAbschlag / 100), 0))))
                            Else
                                BruttoLohnEP = BruttoLohnEP + SetNachkomma(EP * Multi, 2) * (1 + CDbl(IIf(ZuschlagAufLohn, (ProzentZuAbschlag / 100), 0)))

                            End If

                        End If
                        ' Unlike the print branch, a missing collection counts as permitting the
                        ' Para35Anteil addition.
                        If (Para35AuswertungAussetzen = False) AndAlso (Para35Anteil > 0) AndAlso ((Me.ParentPositionCollection Is Nothing) OrElse (Me.ParentPositionCollection.VerarbeitungsOptionen.Para35Auswerten() = True)) Then
                            Para35AuswertungAussetzen = True
                            BruttoLohnEP = BruttoLohnEP + SetNachkomma(MaterialEP * Para35Anteil, 2)
                            Para35AuswertungAussetzen = False
                        ElseIf blnDirektRundung = True Then
                            Me.ParentPositionCollection.Rundung.Runde(BruttoLohnEP)

                        End If
                    End If

                    Return BruttoLohnEP
                End If

                Return 0
            End If
        End Get
        Set(ByVal Value As Double)


            ' Inverse of the getter without the Para35Anteil share. The surcharge on StundenBetrag
            ' is removed, a special row's EP * Multi part is subtracted, and the remainder is
            ' divided by 1 + surcharge. Example with no surcharge, no StundenBetrag and
            ' Lohnminuten 25: value 50 gives PreisProLohnMinute 2.00.
            Dim ZuschlagFactor As Double = CDbl(IIf(ZuschlagAufLohn, ProzentZuAbschlag / 100, 0))

            Dim NeuerGemeinaufschlag As Double = Value - SetNachkomma(StundenBetrag * ZuschlagFactor, 2)
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Spezialposition Then
                NeuerGemeinaufschlag -= SetNachkomma(EP * Multi, 2) * (1 + ZuschlagFactor)
            End If

            NeuerGemeinaufschlag = NeuerGemeinaufschlag / (1 + ZuschlagFactor)


            ' With nonzero Lohnminuten the mode is forced to keep the minute count and change
            ' PreisProLohnMinute. With zero minutes the whole amount goes to StundenBetrag,
            ' StundenAnzahl is raised from 0 to 1, and the setter returns after the notification.
            If Lohnminuten <> 0 Then
                Me.ModusLohnEPAenderung = clsBaseAuftragPosition.TypPositionLohnEPAenderung.PreisProMinAendernAnzahlLohnminGleich
            Else
                If StundenAnzahl = 0 Then
                    StundenAnzahl = 1
                End If
                StundenBetrag = NeuerGemeinaufschlag
                PropertyChanged("LohnEP")
                Exit Property
            End If
            Select Case Me.ModusLohnEPAenderung

                Case clsBaseAuftragPosition.TypPositionLohnEPAenderung.PreisProMinAendernAnzahlLohnminGleich

                    If Me.Lohnminuten <> 0 Then
                        Me.PreisProLohnMinute = SetNachkomma(NeuerGemeinaufschlag / Me.Lohnminuten, 2)
                    End If

                Case clsBaseAuftragPosition.TypPositionLohnEPAenderung.AnzahlLohnminAendernPreisProMinGleich

                    ' A zero price per minute is replaced by the project defaults, together with
                    ' the overhead defaults, before the minutes are solved from it.
                    If PreisProLohnMinute = 0 Then
                        PreisProLohnMinute = Me.Projektauftrag.MontageDMProMin
                        Gemeinkosten = Me.Projektauftrag.GemeinkostenVorgabe
                        LohngebKosten = Me.Projektauftrag.LohngebundeneKostenVorgabe
                    End If
                    Me.Lohnminuten = SetNachkomma(NeuerGemeinaufschlag / PreisProLohnMinute, 2)

            End Select

            Me.PropertyChanged("LohnEP")


        End Set
    End Property

    ''' <summary>
    ''' Previews the Lohnminuten that a new LohnEP would give, with the same reduction as the
    ''' setter. Only the AnzahlLohnmin mode computes minutes (remaining amount / PreisProLohnMinute,
    ''' 2 decimals); the other mode returns the current minutes.
    ''' </summary>
    Public Function VorschauLohnMinutenNachLohnEPÄnderung(NeuerLohnEP As Double) As Double

        Dim ZuschlagFactor As Double = CDbl(IIf(ZuschlagAufLohn, ProzentZuAbschlag / 100, 0))

        Dim NeuerGemeinaufschlag As Double = NeuerLohnEP - SetNachkomma(StundenBetrag * ZuschlagFactor, 2)
        If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Spezialposition Then
            NeuerGemeinaufschlag -= SetNachkomma(EP * Multi, 2) * (1 + ZuschlagFactor)

        End If
        NeuerGemeinaufschlag = NeuerGemeinaufschlag / (1 + ZuschlagFactor)

        Select Case Me.ModusLohnEPAenderung

            Case clsBaseAuftragPosition.TypPositionLohnEPAenderung.AnzahlLohnminAendernPreisProMinGleich
                Return SetNachkomma(NeuerGemeinaufschlag / PreisProLohnMinute, 2)
            Case clsBaseAuftragPosition.TypPositionLohnEPAenderung.PreisProMinAendernAnzahlLohnminGleich
                Return Me.Lohnminuten

        End Select
        Return 0
    End Function
    ''' <summary>
    ''' Previews PreisProLohnMinute for a new LohnEP. In the PreisProMin mode it is remaining amount
    ''' / Lohnminuten, or 0 when there are no minutes. The AnzahlLohnmin mode returns the current
    ''' price per minute.
    ''' </summary>
    Public Function VorschauPreisProLohnMinutenNachLohnEPÄnderung(NeuerLohnEP As Double) As Double

        Dim ZuschlagFactor As Double = CDbl(IIf(ZuschlagAufLohn, ProzentZuAbschlag / 100, 0))

        Dim NeuerGemeinaufschlag As Double = NeuerLohnEP - SetNachkomma(StundenBetrag * ZuschlagFactor, 2)
        If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Spezialposition Then
            NeuerGemeinaufschlag -= SetNachkomma(EP * Multi, 2) * (1 + ZuschlagFactor)

        End If
        NeuerGemeinaufschlag = NeuerGemeinaufschlag / (1 + ZuschlagFactor)

        Select Case Me.ModusLohnEPAenderung

            Case clsBaseAuftragPosition.TypPositionLohnEPAenderung.AnzahlLohnminAendernPreisProMinGleich
                Return Me.PreisProLohnMinute

            Case clsBaseAuftragPosition.TypPositionLohnEPAenderung.PreisProMinAendernAnzahlLohnminGleich
                If Me.Lohnminuten <> 0 Then
                    Return SetNachkomma(NeuerGemeinaufschlag / Me.Lohnminuten, 2)
                End If
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' A 4-decimal variant of LohnEP without print conversion or collection rounding. Special rows
    ''' add EP * Multi, and the Para35Anteil share comes from MaterialEP4NK, read with the flag set.
    ''' Rows using KalkDetails return KalkDetails.Lohn, or 0 when there are none. The setter only
    ''' raises the LohnEP notification.
    ''' </summary>
    Public Overridable Property LohnEP4NK() As Double
        Get
            If KalkDetailsVerwenden = True Then
                If KalkDetails Is Nothing = False Then

                    Return KalkDetails.Lohn
                End If
                Return 0
            End If
            Dim BruttoLohnEP As Double


            BruttoLohnEP = SetNachkomma((StundenBetrag + Lohnminuten * PreisProLohnMinute) * CDbl(IIf(ZuschlagAufLohn, 1 + ProzentZuAbschlag / 100, 1)), 4)
            If (Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Spezialposition) Then


                BruttoLohnEP += SetNachkomma(EP * Multi, 4) * (1 + CDbl(IIf(ZuschlagAufLohn, ProzentZuAbschlag / 100, 0)))

            End If

            If (Para35AuswertungAussetzen = False) AndAlso Me.ParentPositionCollection.VerarbeitungsOptionen.Para35Auswerten = True AndAlso (Para35Anteil > 0) Then
                Para35AuswertungAussetzen = True
                BruttoLohnEP += SetNachkomma(MaterialEP4NK * Para35Anteil, 4)
                Para35AuswertungAussetzen = False


            End If
            Return BruttoLohnEP
        End Get
        Set(ByVal Value As Double)

            Me.PropertyChanged("LohnEP")
        End Set
    End Property
    Public Overridable ReadOnly Property LohnGPUngerundet() As Double
        Get
            ' Multiplies by AktAnzeigeMenge with no rounding of the product. Example: 57.75 * 3 =
            ' 173.25.
            Return LohnEP * AktAnzeigeMenge
        End Get
    End Property

#End Region

#End Region

End Class
