' Holds the selectable flags of a position identifier (Kennung) as pairs of value and _Enabled
' booleans, and keeps them consistent with a numeric code and a text form. Each normal setter
' stores its flag, enforces exclusivity within its group and calls UpdateAuswahlmöglichkeiten.
' That method recomputes the _Enabled flags, clears combinations it forbids, sums one bit value
' per flag into KennungNr and rebuilds KennungString. The _Direkt setters only store and notify,
' so ParseKennungString can load every flag from a number before a single recalculation. Text
' entered through KennungString is validated by the clsPositionsKennungen helper created in the
' constructor, parsed back into flags and announced through NotifyAllPropertiesChanged;
' PropertyChanged is a no-op hook here, so notifications reach a listener only when a derived
' class overrides it.
Imports System.Reflection

Public Class clsKennungspflegeOptionen
    'shares
    Protected bytAufrufVonModul As Byte

#Region "General Variables"

    ''' <summary>
    ''' GAEB bidder mode: when True, UpdateAuswahlmöglichkeiten disables every option it manages,
    ''' which is all of them except Pos_OhneBerechnung and Pos_Fixpreis. It is also handed to the
    ''' clsPositionsKennungen helper at construction.
    ''' </summary>
    Private blnGAEBModusBieter As Boolean = False

#End Region

#Region "PositionsTypenVariables"
    'die Auswahl wird durch Boolsche Werte ausgedrückt
    'Positionstypen
    Private blnPositiontyp_Normal As Boolean = True
    ''' <summary>
    ''' Positiontyp_Normal, _PaketAnfang and _PaketEnde act as one radio group: setting one of them
    ''' True through its normal setter clears the other two. The starting values describe a normal
    ''' position, and each value flag has an _Enabled partner that only reports whether the option
    ''' is offered.
    ''' </summary>
    Private blnPositiontyp_Normal_Enabled As Boolean = True
    Private blnPositiontyp_PaketAnfang As Boolean
    Private blnPositiontyp_PaketAnfang_Enabled As Boolean = True
    Private blnPositiontyp_PaketEnde As Boolean
    Private blnPositiontyp_PaketEnde_Enabled As Boolean = True
#End Region

#Region "Kennungstyp-Variablen"

    ''' <summary>
    ''' Pos_Normal, Pos_Alternativ and Pos_Eventual form a second radio group; the remaining Pos_
    ''' flags are independent and each adds its own bit to KennungNr.
    ''' </summary>
    Private blnPos_Normal As Boolean = True
    Private blnPos_Normal_Enabled As Boolean = True
    Private blnPos_Alternativ As Boolean
    Private blnPos_Alternativ_Enabled As Boolean = True
    Private blnPos_Eventual As Boolean
    Private blnPos_Eventual_Enabled As Boolean = True
    Private blnPos_Ignorieren As Boolean
    Private blnPos_Ignorieren_Enabled As Boolean = True
    Private blnPos_OhneBerechnung As Boolean
    Private blnPos_OhneBerechnung_Enabled As Boolean = True
    Private blnPos_Pauschal As Boolean
    Private blnPos_Pauschal_Enabled As Boolean = True
    Private blnPos_Fixpreis As Boolean
    Private blnPos_Fixpreis_Enabled As Boolean = True
#End Region

#Region "Kennungstexttyp-Variablen"

    Private blnPos_Langtext As Boolean
    Private blnPos_Langtext_Enabled As Boolean = True
#End Region

#Region "PaketVariablen"
    Private blnPaket_OhneEinzelartikel As Boolean
    Private blnPaket_OhneEinzelartikel_Enabled As Boolean = True
    Private blnPaket_EinzelpreiseAusgeben As Boolean
    Private blnPaket_EinzelpreiseAusgeben_Enabled As Boolean = True
#End Region

#Region "Recherche-Variablen"
    'für die Optionauswahlfeld
    Protected objKennungenHandling As evrovanProjektauftrag.clsPositionsKennungen
    ''' <summary>
    ''' Re-entry guard for the KennungString setter: True while an accepted string is being parsed,
    ''' so nested assignments of KennungString during that work are ignored.
    ''' </summary>
    Private blnKennungStringUpdate As Boolean = False
    ''' <summary>
    ''' Text form of the identifier; written by the KennungString setter or rebuilt at the end of
    ''' UpdateAuswahlmöglichkeiten.
    ''' </summary>
    Private strKennungString As String = ""
    ''' <summary>
    ''' When True, Paket_EinzelpreiseAusgeben stays enabled even without a package start.
    ''' </summary>
    Private blnIsHiearchiestufe As Boolean
    ''' <summary>
    ''' Sum of the bit values of the set flags as computed in UpdateAuswahlmöglichkeiten, or the
    ''' number taken over by ParseKennungString.
    ''' </summary>
    Private intKennungNr As Integer
#End Region

    ''' <summary>
    ''' Setting the mode only stores and notifies; the enabled flags follow it at the next run of
    ''' UpdateAuswahlmöglichkeiten, which the constructor makes after setting it.
    ''' </summary>
    Public Property GAEBModusBieter() As Boolean
        Get
            Return blnGAEBModusBieter
        End Get
        Set(ByVal value As Boolean)
            blnGAEBModusBieter = value
            PropertyChanged("GAEBModusBieter")
        End Set
    End Property

    'enth. Benutzeroberfläche nur beim Recherchieren
    Protected Overridable Sub UpdateAuswahlmöglichkeiten()
        ' Central recalculation, called by every normal setter, by IsHiearchiestufe, by KennungNr
        ' and by the constructor. Its three steps run in order: derive the _Enabled flags, clear
        ' value flags the chosen position type forbids, then rebuild KennungNr and KennungString
        ' from the flags. Setters called inside it re-enter it when they change a value; the
        ' nested run finishes first, the outer run then recomputes KennungNr from the final flags,
        ' and the setters' early exits stop further nesting.
        Debug.Print(">>UpdateAuswahlmöglichkeiten")

#Region "(De)aktivieren von Kennungseigenschaften"
        ' Otherwise OhneEinzelartikel is offered only for a package start, and
        ' EinzelpreiseAusgeben for a package start without OhneEinzelartikel or for a hierarchy
        ' stage. Alternativ and Eventual are offered for anything but a package end, and Pauschal
        ' for neither start nor end. Disabling only changes availability; values are not cleared
        ' here, so a set but disabled flag still adds its bit below. The
        ' Paket_OhneEinzelartikel_Enabled setter itself re-enters this method when its value
        ' changes.
        Me.Paket_OhneEinzelartikel_Enabled = Not GAEBModusBieter And Me.Positiontyp_PaketAnfang
        Me.Paket_EinzelpreiseAusgeben_Enabled = Not GAEBModusBieter And (((Me.Positiontyp_PaketAnfang AndAlso Not Me.Paket_OhneEinzelartikel)) OrElse (Me.IsHiearchiestufe))
        Me.Pos_Alternativ_Enabled = Not GAEBModusBieter And Not Me.Positiontyp_PaketEnde
        Me.Pos_Eventual_Enabled = Not GAEBModusBieter And Not Me.Positiontyp_PaketEnde
        Me.Pos_Pauschal_Enabled = Not GAEBModusBieter And (Not Me.Positiontyp_PaketEnde AndAlso Not Me.Positiontyp_PaketAnfang)
        Me.Pos_Normal_Enabled = Not GAEBModusBieter
        Me.Positiontyp_Normal_Enabled = Not GAEBModusBieter
        Me.Positiontyp_PaketAnfang_Enabled = Not GAEBModusBieter
        Me.Positiontyp_PaketEnde_Enabled = Not GAEBModusBieter
        Me.Pos_Langtext_Enabled = Not GAEBModusBieter
        ' Ignorieren additionally requires bytAufrufVonModul = 2.
        Me.Pos_Ignorieren_Enabled = ((Not GAEBModusBieter) AndAlso (bytAufrufVonModul = 2))
#End Region

        ' Second step: clear values the current position type cannot carry. These go through the
        ' normal setters, so each actual change notifies and re-enters this method.
        If Me.Positiontyp_Normal Then
            'bei opNormal dürfen weder Paketeinzelpreise ausgegeben werden noch ohneEinzelartikel-Eigenschaft vorhanden sein
            Me.Paket_OhneEinzelartikel = False
            ' For a normal position EinzelpreiseAusgeben stays disabled unless this is a hierarchy
            ' stage; its value is not cleared here.
            If Me.IsHiearchiestufe = False Then
                Me.Paket_EinzelpreiseAusgeben_Enabled = False
            End If

        ElseIf Me.Positiontyp_PaketAnfang Then
            'bei Paketanfang darf kein Fixpreis, keine Pauschalposition sein (ANMERKUNG:diese werden im GetKennungString ignoriert)
            Me.Pos_Pauschal = False
            ' For a package start, OhneEinzelartikel and EinzelpreiseAusgeben are kept from being
            ' set together; EinzelpreiseAusgeben is the one switched off.
            If Me.Paket_OhneEinzelartikel Then
                Me.Paket_EinzelpreiseAusgeben = False
            End If
        ElseIf Me.Positiontyp_PaketEnde Then
            'bei Paketende
            Me.Pos_Alternativ = False
            Me.Pos_Eventual = False
            Me.Pos_Pauschal = False
        End If

        'Berechnung der KennungsNummer
        'Berechnung der Kennungen ausgehend von den boolschen Kennungswerten
        Dim intKennungNr As Integer = 0
        ' Bit values: package end 1, OhneEinzelartikel 2, package start 4, Eventual 8, Alternativ
        ' 16, Pauschal 32, Langtext 64, Ignorieren 128, EinzelpreiseAusgeben 256, Fixpreis 512,
        ' OhneBerechnung 1024; the normal type and Pos_Normal add nothing. Example: package start
        ' with Alternativ and Langtext gives 4 + 16 + 64 = 84, and a plain normal position gives
        ' 0. If both package flags were set, only the start's 4 is counted.
        If Me.Positiontyp_PaketAnfang Then
            intKennungNr = 4
        ElseIf Me.Positiontyp_PaketEnde Then
            intKennungNr = 1
        End If
        If Me.Pos_Alternativ Then
            intKennungNr = intKennungNr + 16
        End If
        If Me.Pos_Eventual Then
            intKennungNr = intKennungNr + 8
        End If
        If Me.Pos_Ignorieren Then
            intKennungNr = intKennungNr + 128
        End If
        If Me.Pos_Pauschal Then
            intKennungNr = intKennungNr + 32
        End If
        If Me.Pos_Fixpreis Then
            intKennungNr = intKennungNr + 512
        End If
        If Me.Pos_OhneBerechnung Then
            intKennungNr = intKennungNr + 1024
        End If
        If Me.Paket_OhneEinzelartikel Then
            intKennungNr = intKennungNr + 2
        End If
        If Me.blnPaket_EinzelpreiseAusgeben Then
            intKennungNr = intKennungNr + 256
        End If
        If Me.Pos_Langtext Then
            intKennungNr = intKennungNr + 64
        End If
        'aktuelle intKennungsnummer zuweisen
        Me.intKennungNr = intKennungNr
        'KennungNr Update
        PropertyChanged("KennungNr")

        ' The stored text is rebuilt from KennungNr only when AB_KennungStringCheck returns True
        ' for the current text; otherwise strKennungString keeps its value, and KennungString is
        ' announced either way.
        If evrovanProjektauftrag.AB_KennungStringCheck(strKennungString, intKennungNr) Then
            Me.strKennungString = evrovanProjektauftrag.KennungStringAufbauen(Me.KennungNr)
        End If
        PropertyChanged("KennungString")

        Debug.Print("UpdateAuswahlmöglichkeiten>>")
    End Sub

#Region "PositionsTypen"

    ''' <summary>
    ''' Setting True clears both package flags at field level, announces them and then recalculates.
    ''' Setting False clears nothing else, so all three types can end up False; KennungNr then
    ''' carries no type bit, the same as for a normal position.
    ''' </summary>
    Public Property Positiontyp_Normal() As Boolean
        Get
            Return blnPositiontyp_Normal
        End Get

        Set(ByVal value As Boolean)
            If blnPositiontyp_Normal = value Then
                Exit Property
            End If

            blnPositiontyp_Normal = value
            If value Then
                'wenn Positiontyp_Normal explizit gesetzt, dann muß PositionsTypanfang und PaketEnde auf False sein
                blnPositiontyp_PaketAnfang = False
                blnPositiontyp_PaketEnde = False
                PropertyChanged("Positiontyp_PaketAnfang")
                PropertyChanged("Positiontyp_PaketEnde")
            End If
            PropertyChanged("Positiontyp_Normal")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    ''' <summary>
    ''' Store-and-notify variant with no group exclusion and no recalculation, as are the other
    ''' _Direkt setters. ParseKennungString uses them to load a decoded number, and
    ''' UpdateAuswahlmöglichkeiten has to run afterwards to get consistent enabled flags and number.
    ''' </summary>
    Public Property Positiontyp_Normal_Direkt() As Boolean
        Get
            Return blnPositiontyp_Normal
        End Get

        Set(ByVal value As Boolean)
            If blnPositiontyp_Normal = value Then
                Exit Property
            End If

            blnPositiontyp_Normal = value
            PropertyChanged("Positiontyp_Normal")
        End Set
    End Property

    ''' <summary>
    ''' No equality check here, so every assignment notifies, unlike most of the Pos_ _Enabled
    ''' setters.
    ''' </summary>
    Public Property Positiontyp_Normal_Enabled() As Boolean
        Get
            Return blnPositiontyp_Normal_Enabled
        End Get
        Set(ByVal value As Boolean)
            blnPositiontyp_Normal_Enabled = value
            PropertyChanged("Positiontyp_Normal_Enabled")
        End Set
    End Property

    ''' <summary>
    ''' Same exclusion pattern as Positiontyp_Normal: True clears Normal and PaketEnde before the
    ''' recalculation.
    ''' </summary>
    Public Property Positiontyp_PaketAnfang() As Boolean
        Get
            Return blnPositiontyp_PaketAnfang
        End Get
        Set(ByVal value As Boolean)
            If blnPositiontyp_PaketAnfang = value Then
                Exit Property
            End If

            blnPositiontyp_PaketAnfang = value
            If value Then
                'wenn Positiontyp_PaketAnfang explizit gesetzt, dann muß Positiontyp_Normal und PaketEnde auf False sein
                blnPositiontyp_Normal = False
                blnPositiontyp_PaketEnde = False
                PropertyChanged("Positiontyp_Normal")
                PropertyChanged("Positiontyp_PaketEnde")
            End If
            PropertyChanged("Positiontyp_PaketAnfang")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    Public Property Positiontyp_PaketAnfang_Direkt() As Boolean
        Get
            Return blnPositiontyp_PaketAnfang
        End Get
        Set(ByVal value As Boolean)
            If blnPositiontyp_PaketAnfang = value Then
                Exit Property
            End If

            blnPositiontyp_PaketAnfang = value
            PropertyChanged("Positiontyp_PaketAnfang")
        End Set
    End Property

    Public Property Positiontyp_PaketAnfang_Enabled() As Boolean
        Get
            Return blnPositiontyp_PaketAnfang_Enabled
        End Get
        Set(ByVal value As Boolean)
            blnPositiontyp_PaketAnfang_Enabled = value
            PropertyChanged("Positiontyp_PaketAnfang_Enabled")
        End Set
    End Property

    ''' <summary>
    ''' Here the own change is announced before the other two flags are cleared; the stored state
    ''' after the setter matches the other two type setters.
    ''' </summary>
    Public Property Positiontyp_PaketEnde() As Boolean
        Get
            Return blnPositiontyp_PaketEnde
        End Get
        Set(ByVal value As Boolean)
            If blnPositiontyp_PaketEnde = value Then
                Exit Property
            End If

            blnPositiontyp_PaketEnde = value
            PropertyChanged("Positiontyp_PaketEnde")
            'wenn Positiontyp_PaketEnde explizit gesetzt, dann muß Positiontyp_Normal und PaketAnfang auf False sein
            If value Then
                blnPositiontyp_Normal = False
                blnPositiontyp_PaketAnfang = False
                PropertyChanged("Positiontyp_Normal")
                PropertyChanged("Positiontyp_PaketAnfang")
            End If
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    Public Property Positiontyp_PaketEnde_Direkt() As Boolean
        Get
            Return blnPositiontyp_PaketEnde
        End Get
        Set(ByVal value As Boolean)
            If blnPositiontyp_PaketEnde = value Then
                Exit Property
            End If

            blnPositiontyp_PaketEnde = value
            PropertyChanged("Positiontyp_PaketEnde")
        End Set
    End Property

    Public Property Positiontyp_PaketEnde_Enabled() As Boolean
        Get
            Return blnPositiontyp_PaketEnde_Enabled
        End Get
        Set(ByVal value As Boolean)
            blnPositiontyp_PaketEnde_Enabled = value
            PropertyChanged("Positiontyp_PaketEnde_Enabled")
        End Set
    End Property

#End Region

#Region "Kennungs-Variablen"

    ''' <summary>
    ''' Setting True clears Alternativ and Eventual before storing. Setting False clears nothing, so
    ''' this setter can leave the group with no member set, unlike the Alternativ and Eventual
    ''' setters, which switch Pos_Normal back on.
    ''' </summary>
    Public Property Pos_Normal() As Boolean
        Get
            Return blnPos_Normal
        End Get

        Set(ByVal value As Boolean)
            If blnPos_Normal = value Then
                Exit Property
            End If
            'hier müssen die Optionen innerhalb der RadioButtongroup aufaddiert werden
            If value Then
                blnPos_Alternativ = False
                blnPos_Eventual = False
                PropertyChanged("Pos_Alternativ")
                PropertyChanged("Pos_Eventual")
            End If

            blnPos_Normal = value
            PropertyChanged("Pos_Normal")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    Public Property Pos_Normal_Direkt() As Boolean
        Get
            Return blnPos_Normal
        End Get

        Set(ByVal value As Boolean)
            If blnPos_Normal = value Then
                Exit Property
            End If

            blnPos_Normal = value
            PropertyChanged("Pos_Normal")
        End Set
    End Property

    Public Property Pos_Normal_Enabled() As Boolean
        Get
            Return blnPos_Normal_Enabled
        End Get
        Set(ByVal value As Boolean)
            blnPos_Normal_Enabled = value
            PropertyChanged("Pos_Normal_Enabled")
        End Set
    End Property

    ''' <summary>
    ''' True clears Normal and Eventual; False falls back to Pos_Normal when neither other member is
    ''' set. Pos_Normal is announced in both branches, even when it did not change. Example: with
    ''' Alternativ True and Normal and Eventual False, setting Alternativ to False leaves Normal
    ''' True.
    ''' </summary>
    Public Property Pos_Alternativ() As Boolean
        Get
            Return blnPos_Alternativ
        End Get
        Set(ByVal value As Boolean)

            If blnPos_Alternativ = value Then
                Exit Property
            End If

            If value Then
                'wenn Pos_Alternativ true wird, dann Pos_Normal_Eventual ausschalten
                blnPos_Normal = False
                blnPos_Eventual = False
                PropertyChanged("Pos_Eventual")
            Else
                'wenn Pos_Alternativ false wird und weder Pos_Normal noch Pos_Eventual gesetzt ist, dann Pos_Normal anschalten
                If blnPos_Normal = False AndAlso blnPos_Eventual = False Then
                    blnPos_Normal = True
                End If
            End If
            PropertyChanged("Pos_Normal")

            blnPos_Alternativ = value
            PropertyChanged("Pos_Alternativ")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    ''' <summary>
    ''' No equality check, so each assignment notifies even without a change.
    ''' </summary>
    Public Property Pos_Alternativ_Direkt() As Boolean
        Get
            Return blnPos_Alternativ
        End Get
        Set(ByVal value As Boolean)
            blnPos_Alternativ = value
            PropertyChanged("Pos_Alternativ")
        End Set
    End Property

    Public Property Pos_Alternativ_Enabled() As Boolean
        Get
            Return blnPos_Alternativ_Enabled
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Alternativ_Enabled = value Then
                Exit Property
            End If

            blnPos_Alternativ_Enabled = value
            PropertyChanged("Pos_Alternativ_Enabled")
        End Set
    End Property

    ''' <summary>
    ''' Mirror of Pos_Alternativ for the Eventual member, with the same fallback to Pos_Normal.
    ''' </summary>
    Public Property Pos_Eventual() As Boolean
        Get
            Return blnPos_Eventual
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Eventual = value Then
                Exit Property
            End If

            If value = True Then
                'wenn PosEventual true wird, dann Pos_Normal_Alternativ ausschalten
                blnPos_Alternativ = False
                blnPos_Normal = False
            Else
                'wenn Pos_Eventual false wird und weder Pos_Normal noch Pos_Alternativ gesetzt ist, dann Pos_Normal anschalten
                If blnPos_Normal = False AndAlso blnPos_Alternativ = False Then
                    blnPos_Normal = True
                End If
            End If
            PropertyChanged("Pos_Alternativ")
            PropertyChanged("Pos_Normal")

            blnPos_Eventual = value
            PropertyChanged("Pos_Eventual")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    Public Property Pos_Eventual_Direkt() As Boolean
        Get
            Return blnPos_Eventual
        End Get
        Set(ByVal value As Boolean)
            blnPos_Eventual = value
            PropertyChanged("Pos_Eventual")
        End Set
    End Property

    Public Property Pos_Eventual_Enabled() As Boolean
        Get
            Return blnPos_Eventual_Enabled
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Eventual_Enabled = value Then
                Exit Property
            End If

            blnPos_Eventual_Enabled = value
            PropertyChanged("Pos_Eventual_Enabled")
        End Set
    End Property

    ''' <summary>
    ''' Independent flag adding 128; whether it is offered depends on bytAufrufVonModul in
    ''' UpdateAuswahlmöglichkeiten.
    ''' </summary>
    Public Property Pos_Ignorieren() As Boolean
        Get
            Return blnPos_Ignorieren
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Ignorieren = value Then
                Exit Property
            End If

            blnPos_Ignorieren = value
            PropertyChanged("Pos_Ignorieren")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    Public Property Pos_Ignorieren_Direkt() As Boolean
        Get
            Return blnPos_Ignorieren
        End Get
        Set(ByVal value As Boolean)
            blnPos_Ignorieren = value
            PropertyChanged("Pos_Ignorieren")
        End Set
    End Property

    Public Property Pos_Ignorieren_Enabled() As Boolean
        Get
            Return blnPos_Ignorieren_Enabled
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Ignorieren_Enabled = value Then
                Exit Property
            End If

            blnPos_Ignorieren_Enabled = value
            PropertyChanged("Pos_Ignorieren_Enabled")
        End Set
    End Property

    ''' <summary>
    ''' Independent flag adding 1024; UpdateAuswahlmöglichkeiten never changes its value or its
    ''' enabled flag.
    ''' </summary>
    Public Property Pos_OhneBerechnung() As Boolean
        Get
            Return blnPos_OhneBerechnung
        End Get
        Set(ByVal value As Boolean)
            If blnPos_OhneBerechnung = value Then
                Exit Property
            End If

            blnPos_OhneBerechnung = value
            PropertyChanged("Pos_OhneBerechnung")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    Public Property Pos_OhneBerechnung_Direkt() As Boolean
        Get
            Return blnPos_OhneBerechnung
        End Get
        Set(ByVal value As Boolean)
            blnPos_OhneBerechnung = value
            PropertyChanged("Pos_OhneBerechnung")
        End Set
    End Property

    Public Property Pos_OhneBerechnung_Enabled() As Boolean
        Get
            Return blnPos_OhneBerechnung_Enabled
        End Get
        Set(ByVal value As Boolean)
            If blnPos_OhneBerechnung_Enabled = value Then
                Exit Property
            End If

            blnPos_OhneBerechnung_Enabled = value
            PropertyChanged("Pos_OhneBerechnung_Enabled")
        End Set
    End Property

    ''' <summary>
    ''' Adds 32; UpdateAuswahlmöglichkeiten clears it again for a package start or end, and that
    ''' clearing re-enters the method.
    ''' </summary>
    Public Property Pos_Pauschal() As Boolean
        Get
            Return blnPos_Pauschal
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Pauschal = value Then
                Exit Property
            End If

            blnPos_Pauschal = value
            PropertyChanged("Pos_Pauschal")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    Public Property Pos_Pauschal_Direkt() As Boolean
        Get
            Return blnPos_Pauschal
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Pauschal = value Then
                Exit Property
            End If

            blnPos_Pauschal = value
            PropertyChanged("Pos_Pauschal")
        End Set
    End Property

    Public Property Pos_Pauschal_Enabled() As Boolean
        Get
            Return blnPos_Pauschal_Enabled
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Pauschal_Enabled = value Then
                Exit Property
            End If

            blnPos_Pauschal_Enabled = value
            PropertyChanged("Pos_Pauschal_Enabled")
        End Set
    End Property

    ''' <summary>
    ''' Adds 512; its enabled flag is not managed by UpdateAuswahlmöglichkeiten.
    ''' </summary>
    Public Property Pos_Fixpreis() As Boolean
        Get
            Return blnPos_Fixpreis
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Fixpreis = value Then
                Exit Property
            End If

            blnPos_Fixpreis = value
            PropertyChanged("Pos_Fixpreis")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    Public Property Pos_Fixpreis_Direkt() As Boolean
        Get
            Return blnPos_Fixpreis
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Fixpreis = value Then
                Exit Property
            End If

            blnPos_Fixpreis = value
            PropertyChanged("Pos_Fixpreis")
        End Set
    End Property

    Public Property Pos_Fixpreis_Enabled() As Boolean
        Get
            Return blnPos_Fixpreis_Enabled
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Fixpreis_Enabled = value Then
                Exit Property
            End If

            blnPos_Fixpreis_Enabled = value
            PropertyChanged("Pos_Fixpreis_Enabled")
        End Set
    End Property

#End Region

#Region "Kennungtexttyp-Variablen"

    ''' <summary>
    ''' Adds 64; UpdateAuswahlmöglichkeiten disables it only in bidder mode.
    ''' </summary>
    Public Property Pos_Langtext() As Boolean
        Get
            Return blnPos_Langtext
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Langtext = value Then Exit Property
            blnPos_Langtext = value
            PropertyChanged("Pos_Langtext")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    Public Property Pos_Langtext_Direkt() As Boolean
        Get
            Return blnPos_Langtext
        End Get
        Set(ByVal value As Boolean)
            If blnPos_Langtext = value Then Exit Property
            blnPos_Langtext = value
            PropertyChanged("Pos_Langtext")
        End Set
    End Property

    Public Property Pos_Langtext_Enabled() As Boolean
        Get
            Return blnPos_Langtext_Enabled
        End Get

        Set(ByVal value As Boolean)
            If blnPos_Langtext_Enabled = value Then
                Exit Property
            End If

            blnPos_Langtext_Enabled = value
            PropertyChanged("Pos_Langtext_Enabled")
        End Set
    End Property

#End Region

#Region "PaketVariablen"

    ''' <summary>
    ''' Adds 2; UpdateAuswahlmöglichkeiten clears it for a normal position and, while it is set on a
    ''' package start, forces EinzelpreiseAusgeben off.
    ''' </summary>
    Public Property Paket_OhneEinzelartikel() As Boolean
        Get
            Return blnPaket_OhneEinzelartikel
        End Get
        Set(ByVal value As Boolean)
            If blnPaket_OhneEinzelartikel = value Then
                Exit Property
            End If

            blnPaket_OhneEinzelartikel = value
            PropertyChanged("Paket_OhneEinzelartikel")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    Public Property Paket_OhneEinzelartikel_Direkt() As Boolean
        Get
            Return blnPaket_OhneEinzelartikel
        End Get
        Set(ByVal value As Boolean)
            If blnPaket_OhneEinzelartikel = value Then
                Exit Property
            End If

            blnPaket_OhneEinzelartikel = value
            PropertyChanged("Paket_OhneEinzelartikel")
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other _Enabled setters, a change here triggers a recalculation.
    ''' UpdateAuswahlmöglichkeiten sets this property itself, so the nested run computes the same
    ''' value and exits early.
    ''' </summary>
    Public Property Paket_OhneEinzelartikel_Enabled() As Boolean
        Get
            Return blnPaket_OhneEinzelartikel_Enabled
        End Get
        Set(ByVal value As Boolean)
            If blnPaket_OhneEinzelartikel_Enabled = value Then
                Exit Property
            End If

            blnPaket_OhneEinzelartikel_Enabled = value
            PropertyChanged("Paket_OhneEinzelartikel_Enabled")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    ''' <summary>
    ''' Adds 256; ParseKennungString also sets it whenever bit 256 is present in the number.
    ''' </summary>
    Public Property Paket_EinzelpreiseAusgeben() As Boolean
        Get
            Return blnPaket_EinzelpreiseAusgeben
        End Get
        Set(ByVal value As Boolean)
            If blnPaket_EinzelpreiseAusgeben = value Then
                Exit Property
            End If

            blnPaket_EinzelpreiseAusgeben = value
            PropertyChanged("Paket_EinzelpreiseAusgeben")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

    Public Property Paket_EinzelpreiseAusgeben_Direkt() As Boolean
        Get
            Return blnPaket_EinzelpreiseAusgeben
        End Get
        Set(ByVal value As Boolean)
            If blnPaket_EinzelpreiseAusgeben = value Then
                Exit Property
            End If

            blnPaket_EinzelpreiseAusgeben = value
            PropertyChanged("Paket_EinzelpreiseAusgeben")
        End Set
    End Property

    Public Property Paket_EinzelpreiseAusgeben_Enabled() As Boolean
        Get
            Return blnPaket_EinzelpreiseAusgeben_Enabled
        End Get
        Set(ByVal value As Boolean)
            If blnPaket_EinzelpreiseAusgeben_Enabled = value Then
                Exit Property
            End If

            blnPaket_EinzelpreiseAusgeben_Enabled = value
            PropertyChanged("Paket_EinzelpreiseAusgeben_Enabled")
        End Set
    End Property

#End Region


    'wird für die Recherche benötigt
    Protected Overridable Function CreatePositionsKennungen() As evrovanProjektauftrag.clsPositionsKennungen
        ' Overridable factory for the helper that validates strings and lists possible
        ' identifiers. The constructor calls it after GAEBModusBieter is set, so the helper
        ' receives the final bidder mode.
        Return (New evrovanProjektauftrag.clsPositionsKennungen(Me.GAEBModusBieter))
    End Function


#Region "Recherche"

    ''' <summary>
    ''' The setter accepts only strings approved by the helper's ValidKennungString; rejected text
    ''' is dropped silently and the property keeps its old value. An accepted string is stored,
    ''' handed to the helper as AktPositionsKennung, decoded into flags by ParseKennungString,
    ''' normalised by UpdateAuswahlmöglichkeiten and then announced for every property. The guard
    ''' turns assignments made during that sequence into no-ops, and it is reset before
    ''' NotifyAllPropertiesChanged runs.
    ''' </summary>
    Public Overridable Property KennungString() As String
        'Für die Textbox
        Get
            Return strKennungString
        End Get
        'Kennung kann nur in der Textbox verändert werden
        Set(ByVal value As String)
            'nur die fertige Kennung herausgeben
            'die Updates sollten immer in NotifyAllPropertiesChanged vorgenommen werden
            'sodaß die möglichen Kennungen angepaßt werden und nicht alle
            If Not blnKennungStringUpdate Then
                If objKennungenHandling.ValidKennungString(value) Then
                    blnKennungStringUpdate = True
                    strKennungString = value
                    objKennungenHandling.AktPositionsKennung = strKennungString
                    PropertyChanged("KennungString")
                    Me.ParseKennungString()
                    Me.UpdateAuswahlmöglichkeiten()
                    blnKennungStringUpdate = False
                    NotifyAllPropertiesChanged()
                End If
            End If
        End Set
    End Property
    'wird wahrscheinlich nicht in Vererbung implementiert
    Public Sub NotifyAllPropertiesChanged()
        ' Uses the runtime type, so public properties of derived classes are included.
        ' PropertyChanged is called once per public property, including the _Direkt, _Enabled and
        ' read-only ones.
        Dim objType As Type = Me.GetType
        Dim arrProperties As PropertyInfo() = objType.GetProperties
        For Each objProperty As PropertyInfo In arrProperties
            PropertyChanged(objProperty.Name)
        Next
    End Sub
    Public ReadOnly Property ListeMoeglicheKennungen() As ObjectModel.ObservableCollection(Of evrovanProjektauftrag.clsPositionsKennung)
        Get
            ' Delegates to the helper, so it relies on the object created in the constructor.
            Return objKennungenHandling.ListeMoeglicheKennungen
        End Get
    End Property

#Region "Hierarchievarablen"

    Public Property IsHiearchiestufe() As Boolean
        Get
            Return blnIsHiearchiestufe
        End Get
        Set(ByVal value As Boolean)
            ' No equality check: every assignment recalculates, because the hierarchy state
            ' affects whether EinzelpreiseAusgeben is offered.
            blnIsHiearchiestufe = value
            PropertyChanged("IsHierarchiestufe")
            Me.UpdateAuswahlmöglichkeiten()
        End Set
    End Property

#End Region

#Region "KennungsNummern-Handling"

    ''' <summary>
    ''' A different number is turned into text by KennungStringAufbauen and assigned through the
    ''' KennungString setter, which validates it and parses it into flags; equal values return at
    ''' once. The closing recalculation derives intKennungNr from the flags again, so if the text is
    ''' rejected, the assigned number is replaced by the value the current flags give.
    ''' </summary>
    Public Property KennungNr() As Integer
        'für die Textbox
        Get
            Return Me.intKennungNr
        End Get
        Set(ByVal value As Integer)
            If Me.intKennungNr = value Then Exit Property

            Me.intKennungNr = value
            PropertyChanged("KennungNr")
            KennungString = evrovanProjektauftrag.KennungStringAufbauen(Me.intKennungNr)

            UpdateAuswahlmöglichkeiten()
        End Set
    End Property
#End Region

#Region "From and to KennungsString Parse Functions"
    'ParseKennungString überarbeitet auf aktuelle Release mitgegeben aber noch im VB6-Stil
    Private Sub ParseKennungNr()
        ' Assigns through the KennungString setter, so validation, parsing and the re-entry guard
        ' all apply.
        KennungString = evrovanProjektauftrag.KennungStringAufbauen(KennungNr)
    End Sub

    Private Sub ParseKennungString()

        Dim intKennungNr As Integer = 0
        ' Reads the current KennungString; the local number is stored and decoded only when
        ' AB_KennungStringCheck returns True.
        If evrovanProjektauftrag.AB_KennungStringCheck(KennungString, intKennungNr) Then
            Me.intKennungNr = intKennungNr
            PropertyChanged("KennungNr")
            ' Zero uses the normal setters, so both radio groups are reset to their normal members
            ' with the usual exclusions and recalculation.
            If intKennungNr = 0 Then
                'bei Zahl=0, wird Normale Position gesetzt
                Me.Positiontyp_Normal = True
                Me.Pos_Normal = True
            Else
                ' Non-zero codes load each flag through its _Direkt setter, so no partial
                ' recalculation runs in between. The package flags come first because
                ' Positiontyp_Normal is derived from them, and a single UpdateAuswahlmöglichkeiten
                ' at the end normalises the result.
                Me.Positiontyp_PaketAnfang_Direkt = evrovanProjektauftrag.AB_IsPaketAnfang(Me.intKennungNr)
                Me.Positiontyp_PaketEnde_Direkt = evrovanProjektauftrag.AB_IsPaketEnde(Me.intKennungNr)
                Me.Positiontyp_Normal_Direkt = Not Me.Positiontyp_PaketAnfang AndAlso Not Me.Positiontyp_PaketEnde

                Me.Paket_OhneEinzelartikel_Direkt = evrovanProjektauftrag.AB_PaketOhneEinzelArtikel(Me.intKennungNr)
                ' Any number with bit 256 set, such as 256 or 260, sets the flag even when the
                ' helper call returns False; this matches the bit UpdateAuswahlmöglichkeiten adds
                ' for it.
                Me.Paket_EinzelpreiseAusgeben_Direkt = evrovanProjektauftrag.AB_PaketEinzelpreiseDrucken(Me.intKennungNr) OrElse (Me.intKennungNr And 256) <> 0
                Me.Pos_Langtext_Direkt = evrovanProjektauftrag.AB_Pos_LangtextDrucken(Me.intKennungNr)

                ' Pos_Normal is set only when neither the AB_Pos_A nor the AB_Pos_V check is true.
                Me.Pos_Normal_Direkt = Not evrovanProjektauftrag.AB_Pos_A(Me.intKennungNr) AndAlso Not evrovanProjektauftrag.AB_Pos_V(Me.intKennungNr)
                Me.Pos_Alternativ_Direkt = evrovanProjektauftrag.AB_Pos_A(Me.intKennungNr)
                Me.Pos_Eventual_Direkt = evrovanProjektauftrag.AB_Pos_V(Me.intKennungNr)
                Me.Pos_Fixpreis_Direkt = evrovanProjektauftrag.AB_IsFixpreisArtikel(Me.intKennungNr)
                Me.Pos_OhneBerechnung_Direkt = evrovanProjektauftrag.AB_OhneBerechnung(Me.intKennungNr)
                Me.Pos_Pauschal_Direkt = evrovanProjektauftrag.AB_IsPauschalArtikel(Me.intKennungNr)
                Me.Pos_Ignorieren_Direkt = evrovanProjektauftrag.AB_Pos_I(Me.intKennungNr)
                Me.UpdateAuswahlmöglichkeiten()

            End If
        End If


    End Sub

    ''' <summary>
    ''' Has no body, so calling it changes nothing.
    ''' </summary>
    Private Sub UpdateKennungString()

    End Sub

#End Region

#Region "NotifyEventFunktions (wahrscheinlich nicht um Vererben zu können))"
    ''' <summary>
    ''' Every notification in this class goes through this call, so only an override makes changes
    ''' visible. It already runs from the constructor while GAEBModusBieter is set, before
    ''' objKennungenHandling exists, so an override must not depend on that helper at that point.
    ''' </summary>
    Public Overridable Sub PropertyChanged(ByVal Name As String)
        'nur Dummy, wird nur in Vererbungen eingesetzt
    End Sub
#End Region


#End Region

    Public Sub New(ByVal GAEBModusBieter As Boolean, ByVal AufrufVonModul As Byte)
        ' Order matters: the module code and bidder mode are stored before the helper is created,
        ' because CreatePositionsKennungen reads GAEBModusBieter. UpdateAuswahlmöglichkeiten runs
        ' last to set the enabled flags and the starting KennungNr, which is 0 for the default
        ' normal position.
        bytAufrufVonModul = AufrufVonModul
        Me.GAEBModusBieter = GAEBModusBieter
        objKennungenHandling = Me.CreatePositionsKennungen

        Me.UpdateAuswahlmöglichkeiten()
    End Sub
End Class
