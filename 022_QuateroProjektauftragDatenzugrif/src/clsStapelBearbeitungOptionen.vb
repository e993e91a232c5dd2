' Holds the settings for a batch edit of the positions of a project order, and carries out that
' edit. The kind of edit is one bit-flag value: the Boolean BearbPositionen properties each read
' one bit from it and write it through SetOderAuswahl, SetExclusivAuswahl or direct assignment, so
' some kinds combine with others and some replace everything. Setters report dependent names
' through the overridable PropertyChanged, which does nothing here, as do the progress and
' VerarbeitePos hooks. RUN_StapelEintragungen walks the selected positions of a collection,
' applies each chosen edit through the private Pos_ methods in a fixed order, saves and deselects
' them, and recalculates the order before and after. Price and text maintenance look articles up
' by order number through ArtikelBestellNrSuchen, which needs AktPositionen set beforehand.
Option Compare Text
Imports System.Collections.ObjectModel
Imports Quatero.Basis.evrovanBasisFunktionen
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Basis.DataSets

''' <summary>
''' Many members are Overridable, and the notification and progress hooks are empty, so a derived
''' class supplies the user-facing behaviour while this class keeps the option state and runs the
''' edits.
''' </summary>
Public Class clsStapelBearbeitungOptionen

#Region "Global Properties"


    ''' <summary>
    ''' RUN_StapelEintragungen reads this flag and uses it to stop hierarchy levels from receiving a
    ''' new row type. Its setter reports ListeStapeleintragungen as changed rather than its own
    ''' name. The constructor sets it through this property, so the notification already fires
    ''' during construction.
    ''' </summary>
    Public Property GAEBBieterModus As Boolean

        Get
            Return blnGAEBBieterModus
        End Get
        Set(value As Boolean)
            blnGAEBBieterModus = value
            PropertyChanged("ListeStapeleintragungen")
        End Set
    End Property


    Dim blnGAEBBieterModus As Boolean

    ''' <summary>
    ''' Every member is a distinct power of two, so several kinds can be Or-combined into one
    ''' StapelBearbArt and tested with And. AlleBearbeitbaren is 1+2+4+8+16+32+64+128 = 255, the
    ''' eight lowest bits.
    ''' </summary>
    Public Enum TypStapelBearbeitungsArt
        Zuschlaggruppe = 1
        Multi = 2
        ZuAbschlagAufEK = 4
        ZuAbschlagAufLohnminuten = 8
        LohnProMinute = 16
        Preispflege = 32
        Textpflege = 64
        PositionsTyp = 128
        PreisPruefen = 256
        StapelEintragung = 512
        PositionenKopieren = 1024
        AB_GS_LS_Zusammenstellen = 2048
        AB_GS_LS_ZusammenstellenLautAufmass = 4096
        PositionenInArtikelstamm = 8192
        ' The kinds that change positions and can be combined.
        AlleBearbeitbaren = Zuschlaggruppe Or Multi Or ZuAbschlagAufEK Or ZuAbschlagAufLohnminuten Or LohnProMinute Or Preispflege Or Textpflege Or PositionsTyp
    End Enum

#End Region

#Region "Einzelne Properties"
#Region "Aktueller Auftrag "

    ''' <summary>
    ''' Order number, status and extra key of the current order, filled by either SetAuftragNr
    ''' overload.
    ''' </summary>
    Dim strAktAuftragNr As String
    Dim intAktAuftragStatus As TypAuftragStatus
    Dim strAktSonstKey As String

#End Region
#Region "OPT Textpflege"
    ''' <summary>
    ''' Both text switches start True, so a Textpflege run replaces the short and the long text
    ''' unless one of them is turned off. RUN_StapelEintragungen hands them to Pos_Textpflege as
    ''' arguments.
    ''' </summary>
    Dim blnKurztextÄndern As Boolean = True
    Dim blnLangtextÄndern As Boolean = True

    Public Property KurztextAendern As Boolean
        Get
            Return blnKurztextÄndern
        End Get
        Set(value As Boolean)
            blnKurztextÄndern = value
            PropertyChanged("KurztextAendern")
        End Set
    End Property

    Public Property LangtextAendern As Boolean
        Get
            Return blnLangtextÄndern
        End Get
        Set(value As Boolean)
            blnLangtextÄndern = value
            PropertyChanged("LangtextAendern")
        End Set
    End Property
#End Region

#Region "OPT Positionsbearbeitung"
    ''' <summary>
    ''' Bit set of the chosen edit kinds behind StapelBearbArt. It starts as PositionenKopieren
    ''' alone, the same value SetExclusivAuswahl returns to when the last other exclusive kind is
    ''' deselected.
    ''' </summary>
    Dim intStapelBearbArt As TypStapelBearbeitungsArt = TypStapelBearbeitungsArt.PositionenKopieren

    ''' <summary>
    ''' Returns True for the four kinds PreisPruefen, PositionenKopieren, StapelEintragung and
    ''' PositionenInArtikelstamm, and False for every other value, including combined values.
    ''' </summary>
    Private Function IsExclusivWahl(BearbArt As TypStapelBearbeitungsArt) As Boolean
        Select Case BearbArt
            Case TypStapelBearbeitungsArt.PreisPruefen,
                 TypStapelBearbeitungsArt.PositionenKopieren,
                 TypStapelBearbeitungsArt.StapelEintragung,
                 TypStapelBearbeitungsArt.PositionenInArtikelstamm
                Return True

            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' Setter path for combinable kinds. Every exclusive kind in the list is stripped first, so
    ''' choosing a combinable kind ends copy, price-check or batch-entry mode; then the requested
    ''' bit is added or removed. Each assignment goes through StapelBearbArt and so raises its full
    ''' notification list.
    ''' </summary>
    Private Sub SetOderAuswahl(Gewählt As Boolean, BearbArt As TypStapelBearbeitungsArt)
        ' PositionenInArtikelstamm is not in this list, so a set Artikelstamm bit stays when a
        ' combinable kind is chosen.
        Dim arrExklusivWahlen() As TypStapelBearbeitungsArt = New TypStapelBearbeitungsArt() _
                {TypStapelBearbeitungsArt.PreisPruefen,
                 TypStapelBearbeitungsArt.PositionenKopieren,
                 TypStapelBearbeitungsArt.StapelEintragung}
        ' Alle exklusiven Wahlen aus dem Bit entfernen
        For Each Wahl As TypStapelBearbeitungsArt In arrExklusivWahlen
            ' Subtracting a flag known to be set clears exactly that bit. The test keeps the
            ' subtraction from touching other bits when the flag is absent.
            If (StapelBearbArt And Wahl) = Wahl Then
                StapelBearbArt -= Wahl
            End If
        Next
        ' Choosing Ors the bit in; deselecting uses Xor, which removes the bit when it is set.
        ' Example: from PositionenKopieren (1024), choosing Multi gives 1024 − 1024 = 0, then 0 Or
        ' 2 = 2; choosing Preispflege next gives 2 Or 32 = 34.
        If Gewählt Then
            StapelBearbArt = StapelBearbArt Or BearbArt
        Else
            StapelBearbArt = StapelBearbArt Xor BearbArt
        End If

    End Sub

    ''' <summary>
    ''' Setter path for exclusive kinds. Choosing replaces the whole bit set with the one kind and
    ''' drops every combinable choice.
    ''' </summary>
    Private Sub SetExclusivAuswahl(Gewählt As Boolean, BearbArt As TypStapelBearbeitungsArt)
        If Gewählt Then
            StapelBearbArt = BearbArt
        Else
            ' When the kind being deselected is the only bit left, the value would become 0, so it
            ' falls back to PositionenKopieren, except when PositionenKopieren itself is
            ' deselected. Example: value 256 (PreisPruefen), deselect PreisPruefen: 256 Xor 256 =
            ' 0, so the result is 1024. Value 1024, deselect PositionenKopieren: 1024 Xor 1024 = 0
            ' and stays 0.
            If (StapelBearbArt Xor BearbArt) = 0 AndAlso BearbArt <> TypStapelBearbeitungsArt.PositionenKopieren Then
                StapelBearbArt = TypStapelBearbeitungsArt.PositionenKopieren
            Else
                StapelBearbArt = StapelBearbArt Xor BearbArt
            End If

        End If
    End Sub

#Region "GetStapelBearbArt"
    ''' <summary>
    ''' Every write raises the names of the flag properties derived from this value, plus
    ''' StapelBearbeitungsArt and VerarbeitungsKZVisibility, so bound controls refresh together.
    ''' BearbPositionenInArtikelstamm is not in this list; its own setter raises its name.
    ''' </summary>
    Public Overridable Property StapelBearbArt As TypStapelBearbeitungsArt
        Get
            Return intStapelBearbArt
        End Get
        Set(value As TypStapelBearbeitungsArt)
            intStapelBearbArt = value
            PropertyChanged("BearbPositionenKopieren")
            PropertyChanged("BearbPositionenZuschlaggruppe")
            PropertyChanged("BearbPositionenMulti")
            PropertyChanged("BearbPositionenZuAbschlagAufEK")
            PropertyChanged("BearbPositionenZuAbschlagAufLohnminuten")
            PropertyChanged("BearbPositionenLohnProMinute")
            PropertyChanged("BearbPositionenPreispflege")
            PropertyChanged("BearbPositionenTextpflege")
            PropertyChanged("BearbPositionenPositionsTyp")
            PropertyChanged("BearbPositionenPreisPruefen")
            PropertyChanged("BearbPositionenStapelEintragung")
            PropertyChanged("StapelBearbeitungsArt")
            PropertyChanged("VerarbeitungsKZVisibility")
        End Set

    End Property
#End Region
    ''' <summary>
    ''' Compares the whole value, so it is True only while PositionenKopieren is the sole bit, not
    ''' merely when that bit is set.
    ''' </summary>
    Public Property BearbPositionenKopieren As Boolean
        Get
            Return StapelBearbArt = TypStapelBearbeitungsArt.PositionenKopieren
        End Get
        Set(value As Boolean)
            SetExclusivAuswahl(value, TypStapelBearbeitungsArt.PositionenKopieren)
        End Set
    End Property

    ''' <summary>
    ''' This property and the other combinable kinds test their own bit with And and write through
    ''' SetOderAuswahl.
    ''' </summary>
    Public Property BearbPositionenZuschlaggruppe As Boolean
        Get
            Return (StapelBearbArt And TypStapelBearbeitungsArt.Zuschlaggruppe) = TypStapelBearbeitungsArt.Zuschlaggruppe
        End Get
        Set(value As Boolean)
            SetOderAuswahl(value, TypStapelBearbeitungsArt.Zuschlaggruppe)
        End Set
    End Property

    Public Property BearbPositionenMulti As Boolean
        Get
            Return (StapelBearbArt And TypStapelBearbeitungsArt.Multi) = TypStapelBearbeitungsArt.Multi
        End Get
        Set(value As Boolean)
            SetOderAuswahl(value, TypStapelBearbeitungsArt.Multi)
        End Set
    End Property

    Public Property BearbPositionenZuAbschlagAufEK As Boolean
        Get
            Return (StapelBearbArt And TypStapelBearbeitungsArt.ZuAbschlagAufEK) = TypStapelBearbeitungsArt.ZuAbschlagAufEK
        End Get
        Set(value As Boolean)
            SetOderAuswahl(value, TypStapelBearbeitungsArt.ZuAbschlagAufEK)
        End Set
    End Property

    Public Property BearbPositionenZuAbschlagAufLohnminuten As Boolean
        Get
            Return (StapelBearbArt And TypStapelBearbeitungsArt.ZuAbschlagAufLohnminuten) = TypStapelBearbeitungsArt.ZuAbschlagAufLohnminuten
        End Get
        Set(value As Boolean)
            SetOderAuswahl(value, TypStapelBearbeitungsArt.ZuAbschlagAufLohnminuten)
        End Set
    End Property

    Public Property BearbPositionenLohnProMinute As Boolean
        Get
            Return (StapelBearbArt And TypStapelBearbeitungsArt.LohnProMinute) = TypStapelBearbeitungsArt.LohnProMinute
        End Get
        Set(value As Boolean)
            SetOderAuswahl(value, TypStapelBearbeitungsArt.LohnProMinute)
        End Set
    End Property

    ''' <summary>
    ''' Both labour-minute switches start True. That sends Pos_ZuAbschlagAufLohnminuten and
    ''' Pos_PreisProLohnminuteAendern into the branch that applies the new values directly and lets
    ''' the sales price move.
    ''' </summary>
    Dim blnZuAbschlagAufLohnminVKAendern As Boolean = True
    Public Property ZuAbschlagAufLohnminVKAendern As Boolean
        Get
            Return blnZuAbschlagAufLohnminVKAendern
        End Get
        Set(value As Boolean)
            blnZuAbschlagAufLohnminVKAendern = value
            PropertyChanged("ZuAbschlagAufLohnminVKAendern")
        End Set
    End Property

    Dim blnZuAbschlagAufPreisProLohnminVKAendern As Boolean = True
    Public Property ZuAbschlagAufPreisProLohnminVKAendern As Boolean
        Get
            Return blnZuAbschlagAufPreisProLohnminVKAendern
        End Get
        Set(value As Boolean)
            blnZuAbschlagAufPreisProLohnminVKAendern = value
            PropertyChanged("ZuAbschlagAufPreisProLohnminVKAendern")
        End Set
    End Property


    ''' <summary>
    ''' Besides the bit, the setter also reports GewaehltePreispflegeOptionen as changed.
    ''' </summary>
    Public Overridable Property BearbPositionenPreispflege As Boolean
        Get
            Return (StapelBearbArt And TypStapelBearbeitungsArt.Preispflege) = TypStapelBearbeitungsArt.Preispflege
        End Get
        Set(value As Boolean)
            SetOderAuswahl(value, TypStapelBearbeitungsArt.Preispflege)
            PropertyChanged("GewaehltePreispflegeOptionen")
        End Set
    End Property
    Public Property BearbPositionenTextpflege As Boolean
        Get
            Return (StapelBearbArt And TypStapelBearbeitungsArt.Textpflege) = TypStapelBearbeitungsArt.Textpflege
        End Get
        Set(value As Boolean)
            SetOderAuswahl(value, TypStapelBearbeitungsArt.Textpflege)
        End Set
    End Property

    ''' <summary>
    ''' Tests and writes its bit like a combinable kind. Because SetOderAuswahl does not strip it,
    ''' it stays set when other combinable kinds are chosen. Choosing any exclusive kind or
    ''' StapelEintragung replaces the whole value and clears it.
    ''' </summary>
    Public Property BearbPositionenInArtikelstamm As Boolean
        Get
            Return (StapelBearbArt And TypStapelBearbeitungsArt.PositionenInArtikelstamm) = TypStapelBearbeitungsArt.PositionenInArtikelstamm
        End Get
        Set(value As Boolean)
            SetOderAuswahl(value, TypStapelBearbeitungsArt.PositionenInArtikelstamm)
            PropertyChanged("BearbPositionenInArtikelstamm")
        End Set
    End Property

    Public Property BearbPositionenPositionsTyp As Boolean
        Get
            Return (StapelBearbArt And TypStapelBearbeitungsArt.PositionsTyp) = TypStapelBearbeitungsArt.PositionsTyp
        End Get
        Set(value As Boolean)
            SetOderAuswahl(value, TypStapelBearbeitungsArt.PositionsTyp)
        End Set
    End Property

    ''' <summary>
    ''' Exclusive: choosing it through SetExclusivAuswahl clears every other kind.
    ''' </summary>
    Public Property BearbPositionenPreisPruefen As Boolean
        Get
            Return (StapelBearbArt And TypStapelBearbeitungsArt.PreisPruefen) = TypStapelBearbeitungsArt.PreisPruefen
        End Get
        Set(value As Boolean)
            SetExclusivAuswahl(value, TypStapelBearbeitungsArt.PreisPruefen)
        End Set
    End Property

#End Region

#Region "OPT Stapeleintragungen"
#Region "OPT Single Value"
    ''' <summary>
    ''' The typed value fields hold the new value for the batch entry. Pos_StapelEintragung reads
    ''' the one that fits the chosen field, and StapelEintragungIsDouble, IsBoolean and IsString
    ''' tell the view which one applies.
    ''' </summary>
    Dim dblStapelEintragungNeuerWertDouble As Double = 0.0
    Public Property StapelEintragungNeuerWertDouble As Double
        Get
            Return dblStapelEintragungNeuerWertDouble
        End Get
        Set(value As Double)
            dblStapelEintragungNeuerWertDouble = value
            PropertyChanged("StapelEintragungNeuerWertDouble")
        End Set
    End Property

    Dim strStapelEintragungNeuerWertString As String = ""
    Public Property StapelEintragungNeuerWertString As String
        Get
            Return strStapelEintragungNeuerWertString
        End Get
        Set(value As String)
            strStapelEintragungNeuerWertString = value
            PropertyChanged("StapelEintragungNeuerWertString")
        End Set
    End Property

    ''' <summary>
    ''' Decides, in the Kennung case of Pos_StapelEintragung, whether StapelEintragungNeueKennungNr
    ''' replaces the Kennung, is added to it or is removed from it. Starts as GleichSetzen.
    ''' </summary>
    Dim intKennungAktualisierungsArt As TypKennungAktualisierungsArt = TypKennungAktualisierungsArt.GleichSetzen
    Public Enum TypKennungAktualisierungsArt
        GleichSetzen = 1
        Hinzufügen = 2
        Abziehen = 3
    End Enum
    Public Property KennungAktualisierungsArt As TypKennungAktualisierungsArt
        Get
            Return intKennungAktualisierungsArt
        End Get
        Set(value As TypKennungAktualisierungsArt)
            ' An unchanged value returns early, so setting the same mode again raises no
            ' notification.
            If value = intKennungAktualisierungsArt Then Exit Property
            intKennungAktualisierungsArt = value
            PropertyChanged("KennungAktualisierungsArt")
        End Set
    End Property
    Dim strStapelEintragungNeuerKennungString As String = ""
    Public Property StapelEintragungNeuerKennungString As String
        Get
            Return strStapelEintragungNeuerKennungString
        End Get
        Set(value As String)
            strStapelEintragungNeuerKennungString = value
            PropertyChanged("StapelEintragungNeuerKennungString")
        End Set
    End Property

    ''' <summary>
    ''' Used as a bit mask on the position's Kennung in Pos_StapelEintragung: assigned whole, Or-ed
    ''' in, or cleared with And Not.
    ''' </summary>
    Dim strStapelEintragungNeueKennungNr As Integer = 0
    Public Property StapelEintragungNeueKennungNr As Integer
        Get
            Return strStapelEintragungNeueKennungNr
        End Get
        Set(value As Integer)
            strStapelEintragungNeueKennungNr = value
            PropertyChanged("StapelEintragungNeueKennungNr")
        End Set
    End Property

    Dim strStapelEintragungNeuerWertBoolean As Boolean = False
    Public Property StapelEintragungNeuerWertBoolean As Boolean
        Get
            Return strStapelEintragungNeuerWertBoolean
        End Get
        Set(value As Boolean)
            strStapelEintragungNeuerWertBoolean = value
            PropertyChanged("StapelEintragungNeuerWertBoolean")
        End Set
    End Property

    ''' <summary>
    ''' Looks up the entry of ListeStapeleintragungen whose PropertyZuAendern equals the chosen
    ''' field and returns its flag; Option Compare Text makes this equality ignore case. No match,
    ''' including no field chosen yet, gives False. Every call rebuilds the list through its getter.
    ''' </summary>
    Public ReadOnly Property StapelEintragungIsBoolean As Boolean
        Get
            For Each E As clsStapelEintragungFeld In ListeStapeleintragungen
                If E.PropertyZuAendern = StapelEintragungAendereFeld Then
                    Return E.IsBoolean
                End If
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Same lookup as StapelEintragungIsBoolean. The Kennung entry is built with both flags False
    ''' and is not a string entry, so all three Is properties report False for it.
    ''' </summary>
    Public ReadOnly Property StapelEintragungIsDouble As Boolean
        Get
            For Each E As clsStapelEintragungFeld In ListeStapeleintragungen
                If E.PropertyZuAendern = StapelEintragungAendereFeld Then
                    Return E.IsDouble
                End If
            Next
            Return False
        End Get
    End Property

    Public ReadOnly Property StapelEintragungIsString As Boolean
        Get
            For Each E As clsStapelEintragungFeld In ListeStapeleintragungen
                If E.PropertyZuAendern = StapelEintragungAendereFeld Then
                    Return E.IsString
                End If
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Returns the chosen entry's MaxLength: 3 for NACHTRKZ, 0 for entries built with the
    ''' Boolean/Double constructor, and 10 only when the field matches no entry.
    ''' </summary>
    Public ReadOnly Property StapelEintragStringMaxLength As Integer
        Get
            For Each E As clsStapelEintragungFeld In ListeStapeleintragungen
                If E.PropertyZuAendern = StapelEintragungAendereFeld Then
                    Return E.MaxLength
                End If
            Next
            Return 10
        End Get
    End Property
#End Region

    Dim strStapelEintragungAendereFeld As String
    ''' <summary>
    ''' The setter notifies every property computed from the chosen field, so the typed input, the
    ''' two special option flags and the length limit refresh at once.
    ''' </summary>
    Public Overridable Property StapelEintragungAendereFeld As String
        Get
            Return strStapelEintragungAendereFeld
        End Get
        Set(value As String)
            strStapelEintragungAendereFeld = value
            PropertyChanged("StapelEintragungAendereFeld")
            PropertyChanged("StapelEintragungIsDouble")
            PropertyChanged("StapelEintragungIsBoolean")
            PropertyChanged("StapelEintragungIsString")
            PropertyChanged("StapelEintragungEPAUFGL")
            PropertyChanged("StapelEintragungProzentZuAbschlag")
            PropertyChanged("StapelEintragStringMaxLength")
        End Set
    End Property
    ''' <summary>
    ''' True only while batch-entry mode is active and EPAUFGL is the chosen field.
    ''' </summary>
    Public ReadOnly Property StapelEintragungEPAUFGL As Boolean
        Get
            Return BearbPositionenStapelEintragung AndAlso StapelEintragungAendereFeld = "EPAUFGL"
        End Get
    End Property
    ''' <summary>
    ''' Applied to each position, together with the percentage, in the ProzentZuAbschlag case of
    ''' Pos_StapelEintragung. Both start True.
    ''' </summary>
    Public Property SetzeZuschlagAufLohn As Boolean = True
    Public Property SetzeZuschlagAufMaterial As Boolean = True
    Public ReadOnly Property StapelEintragungProzentZuAbschlag As Boolean
        Get
            Return BearbPositionenStapelEintragung AndAlso StapelEintragungAendereFeld = "ProzentZuAbschlag"
        End Get
    End Property

    ''' <summary>
    ''' Choosing replaces the whole bit set with StapelEintragung, like an exclusive kind.
    ''' Deselecting only flips the bit with Xor and has no fallback to PositionenKopieren, so from a
    ''' value of 512 the result is 0.
    ''' </summary>
    Public Property BearbPositionenStapelEintragung As Boolean
        Get
            Return (StapelBearbArt And TypStapelBearbeitungsArt.StapelEintragung) = TypStapelBearbeitungsArt.StapelEintragung
        End Get
        Set(value As Boolean)
            If value Then
                StapelBearbArt = TypStapelBearbeitungsArt.StapelEintragung
            Else
                StapelBearbArt = StapelBearbArt Xor TypStapelBearbeitungsArt.StapelEintragung
            End If
        End Set
    End Property


#End Region
#End Region
#Region "Allgemeine Optionen"
#Region "Programm"
    ''' <summary>
    ''' Program identifier. Unlike most setters here, this one raises no notification.
    ''' </summary>
    Dim strProgID As String = ""
    Public Property ProgID As String
        Get
            Return strProgID
        End Get
        Set(value As String)
            strProgID = value
        End Set
    End Property


#End Region
#Region "Preispflege"
    ''' <summary>
    ''' Optionen zur Berechnung des Einzelpreises in der Preispflege
    ''' </summary>
    Dim intPreispflegeOptionen As clsPreispflegeOptionen
    ''' <summary>
    ''' Has no default instance. Pos_Preispflege and UnterpositionenAktualisieren read its switches
    ''' without a Nothing check, so it has to be assigned before a run with Preispflege.
    ''' </summary>
    Public Overridable Property PreispflegeOptionen As clsPreispflegeOptionen
        Get
            Return intPreispflegeOptionen
        End Get
        Set(value As clsPreispflegeOptionen)
            intPreispflegeOptionen = value
        End Set
    End Property
#End Region

#End Region

#Region "Allgemeine Optionen"

    ''' <summary>
    ''' Current page number, starting at 1.
    ''' </summary>
    Dim intAktPage As Integer = 1
    Public Overridable Property AktPage As Integer
        Get
            Return intAktPage
        End Get
        Set(value As Integer)
            intAktPage = value
            PropertyChanged("AktPage")
        End Set
    End Property
    ''' <summary>
    ''' Count of marked rows, written directly by derived or same-assembly code. AnzahlMarkiert
    ''' exposes it read-only, and no notification follows a write.
    ''' </summary>
    Protected Friend intAnzahlMarkiert As Integer = 0

    Public Overridable ReadOnly Property AnzahlMarkiert As Integer
        Get
            Return intAnzahlMarkiert
        End Get
    End Property

#End Region

#Region "Zu-/Abschläge und Multis"
    Dim strNeuesNACHTRKZ As String = ""
    Public Property NeuesNachtragKZ As String
        Get
            Return strNeuesNACHTRKZ
        End Get
        Set(value As String)
            strNeuesNACHTRKZ = value
            PropertyChanged("NeuesNachtragKZ")
        End Set
    End Property
#End Region
#Region "Kopiervorgang"
    ''' <summary>
    ''' Target dealer key handed to PositionInArtikelstamm when the Artikelstamm kind is chosen. The
    ''' three copy switches below are passed along with it and all start True.
    ''' </summary>
    Dim strZielHKZ As String
    Public Property ZielHKZ As String
        Get
            Return strZielHKZ
        End Get
        Set(value As String)
            strZielHKZ = value
            PropertyChanged("ZielHKZ")
        End Set
    End Property
    Public Property DateilinksKopieren As Boolean = True
    Public Property HeatingLabelKopieren As Boolean = True
    Public Property DELNotizenKopieren As Boolean = True

    Dim blnNeueKalkulationOK As Boolean
    Public Property NeueKalkulationOK As Boolean
        Get
            Return blnNeueKalkulationOK
        End Get
        Set(value As Boolean)
            blnNeueKalkulationOK = value
            PropertyChanged("NeueKalkulationOK")
        End Set
    End Property

#End Region
#Region "Neue Zuschlagengruppe"
    ''' <summary>
    ''' Name of the surcharge group that Pos_Zuschlaggruppe looks up and writes onto each position.
    ''' </summary>
    Dim strNeueZuschlagGruppe As String
    Public Overridable Property NeueZuschlagGruppe As String
        Get
            Return strNeueZuschlagGruppe
        End Get
        Set(value As String)
            strNeueZuschlagGruppe = value
            PropertyChanged("NeueZuschlagGruppe")
        End Set
    End Property

#End Region

#Region "IDividual Multiplikator"

    ''' <summary>
    ''' Starts at 1, the neutral multiplier. Pos_MultiAendern divides by it when the sales price is
    ''' kept, so it must not be 0 in that case.
    ''' </summary>
    Dim dblNeuerMulti As Double = 1
    Public Overridable Property NeuerMulti As Double
        Get
            Return dblNeuerMulti
        End Get
        Set(value As Double)
            dblNeuerMulti = value
            PropertyChanged("NeuerMulti")
        End Set
    End Property
    ''' <summary>
    ''' True lets the sales price follow the new multiplier. False makes Pos_MultiAendern rescale
    ''' the unit price so that EP times Multi stays the same.
    ''' </summary>
    Dim blnNeuerMultiVKAendern As Boolean = True
    Public Overridable Property NeuerMultiVKAendern As Boolean
        Get
            Return blnNeuerMultiVKAendern
        End Get
        Set(value As Boolean)
            blnNeuerMultiVKAendern = value
            PropertyChanged("NeuerMultiVKAendern")
        End Set
    End Property
#End Region

#Region "Positionstyp"

    ''' <summary>
    ''' Row type written onto each selected position when PositionsTyp is chosen. Starts as None.
    ''' </summary>
    Dim intZeilentypNeu As Basis.evrovanProjektauftrag.AuftragPositionsarten = Basis.evrovanProjektauftrag.AuftragPositionsarten.None

    Public Overridable Property ZeilentypNeu As Basis.evrovanProjektauftrag.AuftragPositionsarten
        Get
            Return intZeilentypNeu
        End Get
        Set(value As Basis.evrovanProjektauftrag.AuftragPositionsarten)
            intZeilentypNeu = value
            PropertyChanged("ZeilentypNeu")
        End Set
    End Property

#End Region

#Region "Preis pro Lohnminute"

    Dim dblPreisProLohnMinuteNeu As Double
    Public Overridable Property PreisProLohnMinuteNeu As Double
        Get
            Return dblPreisProLohnMinuteNeu
        End Get
        Set(value As Double)
            dblPreisProLohnMinuteNeu = value
            PropertyChanged("PreisProLohnMinuteNeu")
        End Set
    End Property

    Dim objPreisProLohnMinuteZeile As clsProjektauftragMinutenpreis
    ''' <summary>
    ''' Choosing a labour-minute price row copies its rate, overhead, wage-bound costs and travel
    ''' allowance into the four editable Neu properties, each of which raises its own notification.
    ''' </summary>
    Public Property PreisProLohnMinuteZeile As clsProjektauftragMinutenpreis
        Get
            Return objPreisProLohnMinuteZeile
        End Get
        Set(value As clsProjektauftragMinutenpreis)
            ' Nothing is ignored and leaves the previous row and values in place.
            If value IsNot Nothing Then
                objPreisProLohnMinuteZeile = value
                PreisProLohnMinuteNeu = objPreisProLohnMinuteZeile.MontageProMinuteDaten
                GemeinkostenNeu = objPreisProLohnMinuteZeile.Gemeinkosten
                LohngebKostenNeu = objPreisProLohnMinuteZeile.LohngebundeneKosten
                AusloesungProStdNeu = objPreisProLohnMinuteZeile.AuslösungProStd
                PropertyChanged("PreisProLohnMinuteZeile")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Used only in the branch of Pos_PreisProLohnminuteAendern that keeps the sales price; the
    ''' other branch takes the order's own defaults instead.
    ''' </summary>
    Dim dblGemeinkostenNeu As Double
    Public Overridable Property GemeinkostenNeu As Double
        Get
            Return dblGemeinkostenNeu
        End Get
        Set(value As Double)
            dblGemeinkostenNeu = value
            PropertyChanged("GemeinkostenNeu")
        End Set
    End Property

    Dim dblLohngebKostenNeu As Double
    Public Overridable Property LohngebKostenNeu As Double
        Get
            Return dblLohngebKostenNeu
        End Get
        Set(value As Double)
            dblLohngebKostenNeu = value
            PropertyChanged("LohngebKostenNeu")
        End Set
    End Property

    Dim dblAusloesungProStdNeu As Double
    Public Overridable Property AusloesungProStdNeu As Double
        Get
            Return dblAusloesungProStdNeu
        End Get
        Set(value As Double)
            dblAusloesungProStdNeu = value
            PropertyChanged("AusloesungProStdNeu")
        End Set
    End Property

#End Region

#Region "Zuschlag auf EK"

    ''' <summary>
    ''' Factor applied to the unit price by Pos_ZuAbschlagAufEK. It starts at 1, which leaves prices
    ''' unchanged; the switch below decides whether the sales price may change with it.
    ''' </summary>
    Dim dblZuAbschlagEKNeuerMulti As Double = 1
    Public Overridable Property ZuAbschlagEKNeuerMulti As Double
        Get
            Return dblZuAbschlagEKNeuerMulti
        End Get
        Set(value As Double)
            dblZuAbschlagEKNeuerMulti = value
            PropertyChanged("ZuAbschlagEKNeuerMulti")
        End Set
    End Property
    Dim blnZuAbschlagEKNeuerMultiVKAendern As Boolean = True
    Public Overridable Property ZuAbschlagEKNeuerMultiVKAendern As Boolean
        Get
            Return blnZuAbschlagEKNeuerMultiVKAendern
        End Get
        Set(value As Boolean)
            blnZuAbschlagEKNeuerMultiVKAendern = value
            PropertyChanged("ZuAbschlagEKNeuerMultiVKAendern")
        End Set
    End Property

#End Region


#Region "Zuschlag auf Lohnminuten"

    ''' <summary>
    ''' Factor applied to labour minutes by Pos_ZuAbschlagAufLohnminuten. It has no initial value
    ''' and so starts at 0, unlike the other factors, and must be set before that kind is run.
    ''' </summary>
    Dim dblZuAbschlagLohnminNeuerMulti As Double
    Public Overridable Property ZuAbschlagLohnminNeuerMulti As Double
        Get
            Return dblZuAbschlagLohnminNeuerMulti
        End Get
        Set(value As Double)
            dblZuAbschlagLohnminNeuerMulti = value
            PropertyChanged("ZuAbschlagLohnminNeuerMulti")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Reflects the edit permission of the order behind AktPositionen. It is False while no
    ''' collection is assigned.
    ''' </summary>
    Public Overridable ReadOnly Property AllowEdit As Boolean
        Get
            If objAktPositionen IsNot Nothing Then
                Return objAktPositionen.Projektauftrag.BearbeitungErlaubt
            End If
            Return False
        End Get
    End Property



#Region "Preise überprüfen"
    ''' <summary>
    ''' Threshold for Pos_PreisePruefen, in percent. With 10, a position is listed when its price
    ''' differs from the catalogue price by 10 % or more.
    ''' </summary>
    Dim dblProzAbweichungPreisePruefen As Double

    Public Property ProzAbweichungPreisePruefen As Double
        Get
            Return dblProzAbweichungPreisePruefen
        End Get
        Set(value As Double)
            dblProzAbweichungPreisePruefen = value
            PropertyChanged("ProzAbweichungPreisePruefen")
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Sets a new price per labour minute on a position and its subpositions. The method first
    ''' decides whether the sales price may move. If it may not, the labour minutes are rescaled by
    ''' how the labour difference changed with the new rate.
    ''' </summary>
    Private Sub Pos_PreisProLohnminuteAendern(objP As clsAuftragPosition)
        ' Labour unit price minus the hourly amount, where the hourly amount is raised by the
        ' surcharge percentage when the surcharge applies to labour and is rounded to 2 places.
        ' The ratio of this value before and after the change rescales the minutes in the
        ' keep-price branch.
        Dim dblAlterErloesLohnminAbschlag As Double = objP.LohnEP - UtilDouble.SetNachkomma(objP.StundenBetrag * IIf(objP.ZuschlagAufLohn, (1 + objP.ProzentZuAbschlag / 100), 1), 2)
        ' When the sales price may change, or the old difference is 0, the new values are simply
        ' written without rescaling minutes. This branch takes overhead and wage-bound costs from
        ' the order's defaults, not from GemeinkostenNeu and LohngebKostenNeu.
        If ZuAbschlagAufPreisProLohnminVKAendern = True OrElse dblAlterErloesLohnminAbschlag = 0D Then
            objP.PreisProLohnMinute = PreisProLohnMinuteNeu
            objP.Gemeinkosten = objP.Projektauftrag.GemeinkostenVorgabe
            objP.LohngebKosten = objP.Projektauftrag.LohngebundeneKostenVorgabe
            objP.AuslösungProStd = AusloesungProStdNeu
            ' Subpositions receive the same four values and are saved one by one; the caller saves
            ' the parent position later.
            If objP.HatUnterPos Then
                For Each UPos As clsUnterposition In objP.Unterpositionen.Items
                    UPos.PreisProLohnMinute = PreisProLohnMinuteNeu
                    UPos.Gemeinkosten = objP.Projektauftrag.GemeinkostenVorgabe
                    UPos.LohngebKosten = objP.Projektauftrag.LohngebundeneKostenVorgabe
                    UPos.AuslösungProStd = AusloesungProStdNeu
                    UPos.SaveChanges()
                Next
            End If
        Else
            ' For price-request rows, the material amount (EP times Multi, rounded to 2 places and
            ' raised by the labour surcharge when it applies) is subtracted from the difference.
            ' The same is done again after the change, so both sides of the ratio are treated
            ' alike.
            If objP.Zeilentyp = Basis.evrovanProjektauftrag.AuftragPositionsarten.Preisanfrage Then
                ' PreisProLohnminute hat keinen Einfluß auf den Preis, also keine Korrektur
                dblAlterErloesLohnminAbschlag -= UtilDouble.SetNachkomma(objP.EP * objP.Multi, 2) * (1 + If(objP.ZuschlagAufLohn, objP.ProzentZuAbschlag / 100, 0))
            End If
            objP.PreisProLohnMinute = PreisProLohnMinuteNeu
            objP.Gemeinkosten = GemeinkostenNeu
            objP.LohngebKosten = LohngebKostenNeu
            objP.AuslösungProStd = AusloesungProStdNeu
            ' Recomputed after the new rate and costs are written, so it reflects the new values.
            Dim dblNeuerErloesLohnminAbschlag As Double = objP.LohnEP - UtilDouble.SetNachkomma(objP.StundenBetrag * IIf(objP.ZuschlagAufLohn, (1 + objP.ProzentZuAbschlag / 100), 1), 2)
            If objP.Zeilentyp = Basis.evrovanProjektauftrag.AuftragPositionsarten.Preisanfrage Then
                ' PreisProLohnminute hat keinen Einfluß auf den Preis, also keine Korrektur
                dblNeuerErloesLohnminAbschlag -= UtilDouble.SetNachkomma(objP.EP * objP.Multi, 2) * (1 + If(objP.ZuschlagAufLohn, objP.ProzentZuAbschlag / 100, 0))
            End If

            ' Minutes are scaled by the old difference over the new one and rounded to 4 places.
            ' Example: old difference 50 and new difference 100 turn 30 own minutes into 30 × 0.5
            ' = 15.
            objP.LohnMinutenEigen = UtilDouble.SetNachkomma(objP.LohnMinutenEigen * (dblAlterErloesLohnminAbschlag / dblNeuerErloesLohnminAbschlag), 4)
            objP.LohnMinutenFremd = UtilDouble.SetNachkomma(objP.LohnMinutenFremd * (dblAlterErloesLohnminAbschlag / dblNeuerErloesLohnminAbschlag), 4)

            If objP.HatUnterPos Then
                For Each UPos As clsUnterposition In objP.Unterpositionen.Items
                    UPos.PreisProLohnMinute = PreisProLohnMinuteNeu
                    UPos.Gemeinkosten = GemeinkostenNeu
                    UPos.LohngebKosten = LohngebKostenNeu
                    UPos.AuslösungProStd = AusloesungProStdNeu
                    UPos.LohnMinutenEigen = UtilDouble.SetNachkomma(UPos.LohnMinutenEigen * (dblAlterErloesLohnminAbschlag / dblNeuerErloesLohnminAbschlag), 4)
                    UPos.LohnMinutenFremd = UtilDouble.SetNachkomma(UPos.LohnMinutenFremd * (dblAlterErloesLohnminAbschlag / dblNeuerErloesLohnminAbschlag), 4)
                    UPos.SaveChanges()
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets a fixed multiplier on a position and its subpositions. Price-request rows are left
    ''' untouched.
    ''' </summary>
    Private Sub Pos_MultiAendern(objP As clsAuftragPosition)
        If objP.Zeilentyp = Basis.evrovanProjektauftrag.AuftragPositionsarten.Preisanfrage Then
            Exit Sub
        End If

        Dim dblAlterErloesminMultiProEP As Double = objP.Multi
        objP.MultiDirekt = NeuerMulti
        If NeuerMultiVKAendern = False Then
            ' Keeping the sales price means EP times Multi must stay constant. Example: EP 10 and
            ' Multi 1.5 give 15; with a new multiplier of 2 the EP becomes 10 × 1.5 / 2 = 7.5, and
            ' 7.5 × 2 = 15.
            objP.EP = objP.EP * dblAlterErloesminMultiProEP / NeuerMulti
        End If
        ' The surcharge group name is cleared here and on every subposition whenever the direct
        ' multiplier is written.
        objP.ZuschlagGruppeDirekt = ""
        If objP.HatUnterPos Then
            For Each UPos As clsUnterposition In objP.Unterpositionen.Items
                UPos.MultiDirekt = NeuerMulti
                UPos.ZuschlagGruppeDirekt = ""
                If NeuerMultiVKAendern = False Then
                    ' Subpositions use a different rule from the parent: their EP is multiplied by
                    ' the new multiplier and rounded to 6 places.
                    UPos.EP = SetNachkomma(UPos.EP * NeuerMulti, 6)
                End If
                UPos.SaveChanges()
            Next
        End If

    End Sub

    ''' <summary>
    ''' Applies a factor to the purchase unit price. If the sales price may change, only the parent
    ''' EP is multiplied, without rounding, and subpositions are left as they are.
    ''' </summary>
    Private Sub Pos_ZuAbschlagAufEK(objP As clsAuftragPosition)
        If ZuAbschlagEKNeuerMultiVKAendern = True Then
            objP.EP = objP.EP * ZuAbschlagEKNeuerMulti
        Else
            ' Keep-price branch: the old product EP times Multi is saved, the EP is scaled and
            ' rounded to 2 places, and Multi is recomputed so the product stays unchanged.
            ' Example: EP 10 and Multi 1.2 (product 12) with factor 1.1 give EP 11 and Multi 12 /
            ' 11 ≈ 1.0909.
            Dim dblAltEK As Double = objP.EP * objP.Multi
            objP.EP = SetNachkomma(objP.EP * ZuAbschlagEKNeuerMulti, 2)
            ' A zero EP after scaling would leave nothing to divide by, so Multi and all
            ' subpositions are then left alone. Subpositions apply the same rule with 6 places and
            ' their own zero check.
            If objP.EP <> 0 Then
                objP.Multi = dblAltEK / objP.EP
                If objP.HatUnterPos Then
                    For Each UPos As clsBaseAuftragPosition In objP.Unterpositionen.Items
                        dblAltEK = UPos.EP * UPos.Multi
                        UPos.EP = SetNachkomma(UPos.EP * ZuAbschlagEKNeuerMulti, 6)
                        If UPos.EP <> 0 Then
                            UPos.Multi = SetNachkomma(dblAltEK / UPos.EP, 6)
                        End If
                        UPos.SaveChanges()
                    Next

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Scales the labour minutes of a position and its subpositions by ZuAbschlagLohnminNeuerMulti.
    ''' It makes the same price-keeping choice as Pos_PreisProLohnminuteAendern.
    ''' </summary>
    Private Sub Pos_ZuAbschlagAufLohnminuten(objP As clsAuftragPosition)
        Dim dblAlterErloesLohnminAbschlag As Double = objP.LohnEP - UtilDouble.SetNachkomma(objP.StundenBetrag * IIf(objP.ZuschlagAufLohn, (1 + objP.ProzentZuAbschlag / 100), 1), 2)
        ' When the sales price may change, or the old labour difference is 0, minutes are
        ' multiplied directly: unrounded on the parent, rounded to 6 places on subpositions.
        If ZuAbschlagAufLohnminVKAendern = True OrElse dblAlterErloesLohnminAbschlag = 0D Then
            objP.LohnMinutenEigen *= ZuAbschlagLohnminNeuerMulti
            objP.LohnMinutenFremd *= ZuAbschlagLohnminNeuerMulti
            If objP.HatUnterPos Then
                For Each UPos As clsBaseAuftragPosition In objP.Unterpositionen.Items
                    UPos.LohnMinutenEigen = SetNachkomma(UPos.LohnMinutenEigen * ZuAbschlagLohnminNeuerMulti, 6)
                    UPos.LohnMinutenFremd = SetNachkomma(UPos.LohnMinutenFremd * ZuAbschlagLohnminNeuerMulti, 6)
                    UPos.SaveChanges()
                Next
            End If
        Else
            If objP.Zeilentyp = Basis.evrovanProjektauftrag.AuftragPositionsarten.Preisanfrage Then
                ' ZuAbschlagLohnminute hat keinen Einfluß auf den Preis, also keine Korrektur
                dblAlterErloesLohnminAbschlag -= UtilDouble.SetNachkomma(objP.EP * objP.Multi, 2) * (1 + If(objP.ZuschlagAufLohn, objP.ProzentZuAbschlag / 100, 0))
            End If
            ' In the keep-price branch, parent minutes are rounded to 2 places, and the difference
            ' is recomputed from them.
            objP.LohnMinutenEigen = SetNachkomma(objP.LohnMinutenEigen * ZuAbschlagLohnminNeuerMulti, 2)
            objP.LohnMinutenFremd = SetNachkomma(objP.LohnMinutenFremd * ZuAbschlagLohnminNeuerMulti, 2)
            Dim dblNeuerErloesLohnminAbschlag As Double = objP.LohnEP - UtilDouble.SetNachkomma(objP.StundenBetrag * IIf(objP.ZuschlagAufLohn, (1 + objP.ProzentZuAbschlag / 100), 1), 2)
            ' The direct rate is divided by the growth ratio of the difference and rounded to 4
            ' places (6 on subpositions). Example: a difference of 50 that becomes 55 gives a
            ' ratio of 1.1, so a rate of 0.80 becomes 0.7273.
            objP.PreisProLohnMinuteDirekt = UtilDouble.SetNachkomma(objP.PreisProLohnMinuteDirekt / (dblNeuerErloesLohnminAbschlag / dblAlterErloesLohnminAbschlag), 4)
            If objP.HatUnterPos Then
                For Each UPos As clsBaseAuftragPosition In objP.Unterpositionen.Items
                    UPos.LohnMinutenEigen = SetNachkomma(UPos.LohnMinutenEigen * ZuAbschlagLohnminNeuerMulti, 6)
                    UPos.LohnMinutenFremd = SetNachkomma(UPos.LohnMinutenFremd * ZuAbschlagLohnminNeuerMulti, 6)
                    UPos.PreisProLohnMinuteDirekt = UtilDouble.SetNachkomma(UPos.PreisProLohnMinuteDirekt / (dblNeuerErloesLohnminAbschlag / dblAlterErloesLohnminAbschlag), 6)
                    UPos.SaveChanges()
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Assigns a surcharge group together with its multiplier, overhead and wage-bound costs.
    ''' Price-request rows are skipped.
    ''' </summary>
    Private Sub Pos_Zuschlaggruppe(objP As clsAuftragPosition)
        If objP.Zeilentyp = Basis.evrovanProjektauftrag.AuftragPositionsarten.Preisanfrage Then
            Exit Sub
        End If
        Dim dblMulti As Double
        Dim dblEP As Double
        Dim dblKalk As Double
        Dim dblGemein As Double
        Dim dblLohngeb As Double
        ' The group is looked up on the order behind AktPositionen, not on the position's own
        ' order. The five locals are read after the call, and the call's return value is not
        ' checked.
        AktPositionen.Projektauftrag.ZuschlagGruppeExist(NeueZuschlagGruppe, dblMulti, dblEP, dblKalk, dblGemein, dblLohngeb)
        objP.ZuschlagGruppeDirekt = NeueZuschlagGruppe
        objP.MultiDirekt = dblMulti
        ' The group's rate is written only onto positions that have labour minutes but no rate
        ' yet; an existing rate stays.
        If objP.Lohnminuten > 0 Then
            If objP.PreisProLohnMinute = 0 Then
                objP.PreisProLohnMinute = dblEP
            End If
        End If
        objP.Gemeinkosten = dblGemein
        objP.LohngebKosten = dblLohngeb

        ' Subpositions get the group, multiplier and costs, but not the rate, and are saved one by
        ' one.
        If objP.HatUnterPos Then
            For Each UPos As clsBaseAuftragPosition In objP.Unterpositionen.Items
                UPos.ZuschlagGruppeDirekt = NeueZuschlagGruppe
                UPos.MultiDirekt = dblMulti
                UPos.Gemeinkosten = dblGemein
                UPos.LohngebKosten = dblLohngeb
                UPos.SaveChanges()
            Next
        End If
    End Sub

#Region "Preispflege"
    ''' <summary>
    ''' Search object of the latest article lookup. Pos_PreisePruefen reads its ArtikelSatz right
    ''' after calling ArtikelBestellNrSuchen.
    ''' </summary>
    Dim AktArtSuche As Artikel.Suchen.Suche

    ''' <summary>
    ''' Looks an article up by exact order number within one dealer key and returns the record, or
    ''' Nothing. On a hit, the optional collections receive the subarticles, file links and
    ''' raw-material entries where the search has them; otherwise they keep what the caller passed
    ''' in. MitKupfer is taken from the RohstoffeKalkulieren flag of the order behind AktPositionen,
    ''' so that collection must be set.
    ''' </summary>
    Public Function ArtikelBestellNrSuchen(HKZ As String, BestNr As String, LangtextLesen As Boolean, AlleHKZFallsNichtGefunden As Boolean, Optional ByRef ColUArtikel As Collection = Nothing, Optional ByRef ColDateilinks As Collection = Nothing, Optional ByRef ColDELNotierungen As Collection = Nothing) As Artikel.Daten.Sätze.ArtikelSuchSatz
        AktArtSuche = New Artikel.Suchen.Suche
        AktArtSuche.AufrufVonModul = Artikel.Daten.ArtikelSuchenStored.eAufrufModule.Projekt
        AktArtSuche.HKZ = HKZ
        AktArtSuche.SuchIndex = Artikel.Daten.ArtikelSuche.SuchIndexe.cnstBestellNrSuche
        AktArtSuche.LangTextLesen = LangtextLesen
        ' Only trailing blanks are removed for the search; the hit check below compares against
        ' the untrimmed number.
        AktArtSuche.Suchbegriff = BestNr.TrimEnd
        AktArtSuche.Suchart = Artikel.Daten.ArtikelSuchenStored.enumSuchRichtung.Exakt
        AktArtSuche.PreisPerBeruecksichtigen = True
        AktArtSuche.RohstoffeLesen = True
        AktArtSuche.MitKupfer = Not AktPositionen.Projektauftrag.RohstoffeKalkulieren
        AktArtSuche.StartSatzSuche(False)
        ' A hit needs a record, at least one result, and a dealer key and order number equal to
        ' the requested ones, compared without regard to case under Option Compare Text.
        If AktArtSuche.ArtikelSatz IsNot Nothing AndAlso AktArtSuche.AnzahlSaetze > 0 AndAlso AktArtSuche.ArtikelSatz.HKZ = HKZ AndAlso AktArtSuche.ArtikelSatz.BestellNr = BestNr Then
            If AktArtSuche.UnterArtikel IsNot Nothing Then
                ColUArtikel = AktArtSuche.UnterArtikel.colUnterArtikel
            End If
            If AktArtSuche.DateiLinks IsNot Nothing Then
                ColDateilinks = AktArtSuche.DateiLinks.colArtikel_Bilder
            End If
            If AktArtSuche.Rohstoffe IsNot Nothing Then
                ColDELNotierungen = AktArtSuche.Rohstoffe.colArtikel_Rohstoffe
            End If

            Return AktArtSuche.ArtikelSatz
        Else
            ' Fallback: every dealer from the dealer table is tried in the order returned, and the
            ' first hit wins. The nested calls pass False, so the recursion goes only one level
            ' deep, and they write into the same ByRef collections.
            If AlleHKZFallsNichtGefunden Then
                Dim dtaHändler As New tblHaendlerTableAdapters.HändlerTableAdapter
                Dim objH As tblHaendler.HändlerDataTable = dtaHändler.GetDataBy
                For Each drR As tblHaendler.HändlerRow In objH.Rows
                    Dim dtsArtikel As Artikel.Daten.Sätze.ArtikelSuchSatz = ArtikelBestellNrSuchen(drR.Nummer, BestNr, LangtextLesen, False, ColUArtikel, ColDateilinks, ColDELNotierungen)
                    If dtsArtikel IsNot Nothing Then
                        Return dtsArtikel
                    End If
                Next
            End If
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Refreshes a position's prices from the article master according to PreispflegeOptionen.
    ''' Hierarchy levels are skipped, and positions without an order number only refresh their
    ''' subpositions. The first switch that is set decides the mode, checked in the order
    ''' NeuKalkulieren, VKGleichLassen, MaterialMultiGleichLassen, BruttoAlsVK_EKGleichLassen,
    ''' KeinePreisuebernahme.
    ''' </summary>
    Private Sub Pos_Preispflege(objP As clsAuftragPosition)
        Dim ColUArtikel As Collection = Nothing
        Dim ColDateilinks As Collection = Nothing
        Dim ColDELNotierungen As Collection = Nothing
        If objP.IsHierarchiestufe Then Exit Sub
        If objP.BestellNummer.ToString.Trim = "" Then
            If objP.HatUnterPos Then
                UnterpositionenAktualisieren(objP)
            End If
            Exit Sub
        End If
        ' A detached copy holds the position's values from before the article is read, so labour
        ' data, price and quantities can be put back afterwards. Kennung, EP, sales price and
        ' multiplier are also kept in locals.
        Dim objTempPos As clsAuftragPosition = objP.ParentPositionCollection.CreatePosition(False)
        Dim intAktZeilenKennung As Integer = objP.Kennung
        Dim dblAlterEP As Double = objP.EP
        Dim dblAlterVK As Double = objP.Verkauf
        Dim dblAnzahlAlt As Double = objP.Multi

        objTempPos.CopyFrom(objP)


        ' Looks in the position's own dealer first, then in all dealers.
        Dim dtsDelArtikel As Artikel.Daten.Sätze.ArtikelSuchSatz = ArtikelBestellNrSuchen(objP.HKZ, objP.BestellNummer, False, True, ColUArtikel, ColDateilinks, ColDELNotierungen)
        If dtsDelArtikel IsNot Nothing Then
            If PreispflegeOptionen.PreiseNeuKalkulieren Then
                ' When the position has subpositions that are not to be replaced from the master,
                ' only the subpositions are refreshed and the parent is not read from the article.
                If objP.HatUnterPos AndAlso Not PreispflegeOptionen.UnterposAusStammUebernehmen Then
                    UnterpositionenAktualisieren(objP)
                Else
                    ' Reads the article into the position. It passes whether Textpflege is also
                    ' chosen, whether labour minutes are taken over (option set, or the position
                    ' had none) and whether material prices are maintained.
                    objP.ReadFromArtikel(dtsDelArtikel, ColUArtikel, ColDateilinks, ColDELNotierungen, BearbPositionenTextpflege, PreispflegeOptionen.LohnminutenNeuUebernehmen Or objP.Lohnminuten = 0, PreispflegeOptionen.MaterialPreisPflegen, Not PreispflegeOptionen.UnterposAusStammUebernehmen, True)
                    ' Old labour minutes, rate and costs come back from the copy in two cases: the
                    ' position had minutes and new ones are not to be taken over, or labour
                    ' minutes are not maintained at all.
                    If (objTempPos.Lohnminuten > 0 AndAlso PreispflegeOptionen.LohnminutenNeuUebernehmen = False) OrElse PreispflegeOptionen.LohnminutenPflegen = False Then
                        objP.LohnMinutenEigenDirekt = objTempPos.LohnMinutenEigen
                        objP.LohnMinutenFremdDirekt = objTempPos.LohnMinutenFremd
                        objP.LohnMinutenDirekt = objTempPos.Lohnminuten
                        objP.PreisProLohnMinuteDirekt = objTempPos.PreisProLohnMinuteDirekt
                        objP.Gemeinkosten = objTempPos.Gemeinkosten
                        objP.LohngebKosten = objTempPos.LohngebKosten
                    End If
                    ' The Kennung saved before the read is written back.
                    objP.KennungDirekt = intAktZeilenKennung
                End If

            Else
                ' Keeps the old sales price: the multiplier becomes the old sales price over the
                ' new EP, rounded to 6 places, or 1 when the new EP is 0. Example: old sales price
                ' 12 and new EP 8 give Multi 1.5.
                If PreispflegeOptionen.PreiseVKGleichLassen Then
                    objP.ReadFromArtikel(dtsDelArtikel, ColUArtikel, ColDateilinks, ColDELNotierungen, BearbPositionenTextpflege, PreispflegeOptionen.LohnminutenNeuUebernehmen Or objP.Lohnminuten = 0, PreispflegeOptionen.MaterialPreisPflegen)
                    objP.Kennung = intAktZeilenKennung
                    If objP.EP <> 0 Then
                        objP.Multi = UtilDouble.SetNachkomma(dblAlterVK / objP.EP, 6)
                    Else
                        objP.Multi = 1
                    End If
                ElseIf PreispflegeOptionen.PreiseMaterialMultiGleichLassen Then
                    ' Keeps the old multiplier, so the sales price follows the new EP.
                    ' CalcPos2Upos is then called on the subposition collection.
                    objP.ReadFromArtikel(dtsDelArtikel, ColUArtikel, ColDateilinks, ColDELNotierungen, BearbPositionenTextpflege, PreispflegeOptionen.LohnminutenNeuUebernehmen Or objP.Lohnminuten = 0, PreispflegeOptionen.MaterialPreisPflegen)
                    objP.Kennung = intAktZeilenKennung
                    objP.Multi = dblAnzahlAlt

                    CType(objP.Unterpositionen, clsUnterpositionCollection).CalcPos2Upos(True, False)

                ElseIf PreispflegeOptionen.PreiseBruttoAlsVK_EKGleichLassen Then
                    objP.ReadFromArtikel(dtsDelArtikel, ColUArtikel, ColDateilinks, ColDELNotierungen, BearbPositionenTextpflege, PreispflegeOptionen.LohnminutenNeuUebernehmen Or objP.Lohnminuten = 0, PreispflegeOptionen.MaterialPreisPflegen)
                    objP.Kennung = intAktZeilenKennung
                    ' Takes the list price as the sales price while the purchase EP stays: Multi
                    ' becomes list price over old EP when that EP is positive. Example: list price
                    ' 20 and old EP 16 give Multi 1.25, and EP is put back to 16.
                    If dblAlterEP > 0 Then
                        objP.Multi = UtilDouble.SetNachkomma(dtsDelArtikel.ListenVk / dblAlterEP, 6)
                    End If
                    objP.EP = dblAlterEP
                    CType(objP.Unterpositionen, clsUnterpositionCollection).CalcPos2Upos(True, False)
                ElseIf PreispflegeOptionen.PreiseKeinePreisuebernahme Then
                    ' Without price take-over, only labour minutes are maintained, and only when
                    ' LohnminutenPflegen is set.
                    If PreispflegeOptionen.LohnminutenPflegen Then
                        ' If the article has subarticles and the position has no subpositions yet,
                        ' the article is read with the text and material-price switches off. EP
                        ' and Multi are then restored from the copy.
                        If ColUArtikel.Count > 0 AndAlso objP.Unterpositionen.Count = 0 Then
                            objP.ReadFromArtikel(dtsDelArtikel, ColUArtikel, ColDateilinks, ColDELNotierungen, False, PreispflegeOptionen.LohnminutenNeuUebernehmen Or objP.Lohnminuten = 0, False)

                            objP.EPDirekt = objTempPos.EP
                            objP.Multi = objTempPos.Multi

                            CType(objP.Unterpositionen, clsUnterpositionCollection).CalcPos2Upos(True, False)
                        Else
                            ' Otherwise the article's foreign and own labour minutes are copied
                            ' directly, and existing subpositions are refreshed.
                            objP.LohnMinutenFremd = dtsDelArtikel.LohnMinuten
                            objP.LohnMinutenEigen = dtsDelArtikel.LohnminutenEigen
                            If objP.Unterpositionen.Count > 0 Then
                                UnterpositionenAktualisieren(objP)
                            End If
                        End If

                    End If
                End If
            End If
            ' In every mode with a found article, the three quantities are restored from the copy,
            ' so the position's quantities come out as they were before.
            objP.MengeDirekt = objTempPos.Menge
            objP.MengeAufmass = objTempPos.MengeAufmass
            objP.MengeLieferschein = objTempPos.MengeLieferschein
        Else
            ' No article found: only the subpositions are refreshed, each one looking itself up.
            If objP.HatUnterPos Then
                UnterpositionenAktualisieren(objP)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refreshes each subposition from the article master, using the same mode order as
    ''' Pos_Preispflege. Each is searched by its own dealer key and order number with the all-dealer
    ''' fallback; subpositions without a hit keep their values.
    ''' </summary>
    Private Sub UnterpositionenAktualisieren(objP As clsAuftragPosition)
        Dim objUPos As clsUnterposition
        Dim dtsDelArtikel As Artikel.Daten.Sätze.ArtikelSuchSatz
        Dim ColUArtikel As Collection = Nothing
        Dim ColDateilinks As Collection = Nothing
        Dim ColDELNotierungen As Collection = Nothing

        If PreispflegeOptionen.PreiseNeuKalkulieren Then

            For Each objUPos In objP.Unterpositionen.Items
                ' Snapshot of the subposition before the read: index 3 is the quantity, and
                ' indexes 4 to 6 are own, foreign and total labour minutes, restored below.
                Dim vntDaten() As Object = New Object() {objUPos.UPos_LfdNummer, objUPos.HKZ, objUPos.BestellNummer, objUPos.Menge, objUPos.LohnMinutenEigen, objUPos.LohnMinutenFremd, objUPos.Lohnminuten}

                Dim dblAlterVK As Double = objUPos.Verkauf
                Dim intAktKennung As Integer = objUPos.Kennung
                dtsDelArtikel = ArtikelBestellNrSuchen(objUPos.HKZ, objUPos.BestellNummer, False, True, ColUArtikel, ColDateilinks, ColDELNotierungen)

                If dtsDelArtikel IsNot Nothing Then
                    objUPos.ReadFromArtikel(dtsDelArtikel, False, PreispflegeOptionen.LohnminutenNeuUebernehmen Or objUPos.Lohnminuten = 0, PreispflegeOptionen.MaterialPreisPflegen)

                    objUPos.Menge = vntDaten(3)
                    ' When new minutes are not taken over, positive old minutes are written back.
                    If PreispflegeOptionen.LohnminutenNeuUebernehmen = False Then
                        If vntDaten(6) > 0 Then
                            objUPos.LohnMinutenEigenDirekt = vntDaten(4)
                            objUPos.LohnMinutenFremdDirekt = vntDaten(5)
                            objUPos.LohnMinutenDirekt = vntDaten(6)
                        End If
                    End If

                End If
            Next
            ' The recalculation through CalcUPos2Position runs once after the loop in this mode
            ' and in VKGleichLassen, but not in the other modes.
            objP.Unterpositionen.CalcUPos2Position(True, True)
        Else
            ' Keeps each subposition's sales price by recomputing Multi as old sales price over
            ' new EP, as in the parent case.
            If PreispflegeOptionen.PreiseVKGleichLassen Then
                For Each objUPos In objP.Unterpositionen.Items
                    Dim vntDaten() As Object = New Object() {objUPos.UPos_LfdNummer, objUPos.HKZ, objUPos.BestellNummer, objUPos.Menge, objUPos.LohnMinutenEigen, objUPos.LohnMinutenFremd, objUPos.Lohnminuten}
                    Dim dblAlterVK As Double = objUPos.Verkauf
                    Dim intAktKennung As Integer = objUPos.Kennung
                    dtsDelArtikel = ArtikelBestellNrSuchen(objUPos.HKZ, objUPos.BestellNummer, False, True, ColUArtikel, ColDateilinks, ColDELNotierungen)
                    If dtsDelArtikel IsNot Nothing Then
                        objUPos.ReadFromArtikel(dtsDelArtikel, False, PreispflegeOptionen.LohnminutenNeuUebernehmen Or objUPos.Lohnminuten = 0, PreispflegeOptionen.MaterialPreisPflegen)

                        objUPos.Menge = vntDaten(3)

                        If PreispflegeOptionen.LohnminutenNeuUebernehmen = False Then
                            ' Old minutes are restored only when they are positive and differ from
                            ' the total just read.
                            If vntDaten(6) > 0 AndAlso objUPos.LohnMinutenDirekt <> vntDaten(6) Then
                                objUPos.LohnMinutenEigenDirekt = vntDaten(4)
                                objUPos.LohnMinutenFremdDirekt = vntDaten(5)
                                objUPos.LohnMinutenDirekt = vntDaten(6)
                            End If
                        End If
                        objUPos.Kennung = intAktKennung
                        If objUPos.EP <> 0 Then
                            objUPos.Multi = UtilDouble.SetNachkomma(dblAlterVK / objUPos.EP, 6)
                        Else
                            objUPos.Multi = 1
                        End If
                    End If
                Next
                objP.Unterpositionen.CalcUPos2Position(True, True)
            ElseIf PreispflegeOptionen.PreiseMaterialMultiGleichLassen Then
                ' Restores the old multiplier, quantity and Kennung after reading the full
                ' article, text switch included.
                For Each objUPos In objP.Unterpositionen.Items
                    Dim dblAlterMulti As Double = objUPos.Multi
                    Dim intAktKennung As Integer = objUPos.Kennung
                    Dim dblAlterMenge As Double = objUPos.Menge
                    dtsDelArtikel = ArtikelBestellNrSuchen(objUPos.HKZ, objUPos.BestellNummer, False, True, ColUArtikel, ColDateilinks, ColDELNotierungen)
                    If dtsDelArtikel IsNot Nothing Then
                        objUPos.ReadFromArtikel(dtsDelArtikel, ColUArtikel, ColDateilinks, ColDELNotierungen, BearbPositionenTextpflege, PreispflegeOptionen.LohnminutenNeuUebernehmen Or objUPos.Lohnminuten = 0, PreispflegeOptionen.MaterialPreisPflegen)

                        objUPos.Kennung = intAktKennung
                        objUPos.MultiDirekt = dblAlterMulti
                        objUPos.MengeDirekt = dblAlterMenge
                    End If
                Next

            ElseIf PreispflegeOptionen.PreiseBruttoAlsVK_EKGleichLassen Then
                For Each objUPos In objP.Unterpositionen.Items
                    ' This local keeps the old EP, which is put back after Multi is set to list
                    ' price over it.
                    Dim dblAlterVK As Double = objUPos.EP
                    Dim intAktKennung As Integer = objUPos.Kennung
                    Dim dblAlterMenge As Double = objUPos.Menge
                    dtsDelArtikel = ArtikelBestellNrSuchen(objUPos.HKZ, objUPos.BestellNummer, False, True, ColUArtikel, ColDateilinks, ColDELNotierungen)

                    If dtsDelArtikel IsNot Nothing Then
                        objUPos.ReadFromArtikel(dtsDelArtikel, ColUArtikel, ColDateilinks, ColDELNotierungen, BearbPositionenTextpflege, PreispflegeOptionen.LohnminutenNeuUebernehmen Or objUPos.Lohnminuten = 0, PreispflegeOptionen.MaterialPreisPflegen)

                        objUPos.Kennung = intAktKennung
                        If dblAlterVK > 0 Then
                            objUPos.Multi = UtilDouble.SetNachkomma(dtsDelArtikel.ListenVk / dblAlterVK, 6)
                        End If
                        objUPos.EP = dblAlterVK
                        objUPos.MengeDirekt = dblAlterMenge
                    End If


                Next

            ElseIf PreispflegeOptionen.PreiseKeinePreisuebernahme Then
                ' Only labour minutes are copied from the article; the raw-material collection is
                ' not requested here.
                If PreispflegeOptionen.LohnminutenPflegen Then
                    For Each objUPos In objP.Unterpositionen.Items
                        dtsDelArtikel = ArtikelBestellNrSuchen(objUPos.HKZ, objUPos.BestellNummer, False, True, ColUArtikel, ColDateilinks)
                        If dtsDelArtikel IsNot Nothing Then
                            objUPos.LohnMinutenFremd = dtsDelArtikel.LohnMinuten
                            objUPos.LohnMinutenEigen = dtsDelArtikel.LohnminutenEigen
                        End If

                    Next
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Copies short and long text from the article master. Outside GAEB bidder mode, a position
    ''' with an order number and a dealer key gets its three short-text lines and, if asked, the
    ''' long text.
    ''' </summary>
    Private Sub Pos_Textpflege(objP As clsAuftragPosition, KurztextÄndern As Boolean, LangtextÄndern As Boolean)
        Dim dblMenge As Double
        Dim strBestellNr As String
        Dim ColUArtikel As Collection = Nothing
        Dim ColDateilinks As Collection = Nothing
        ' In GAEB bidder mode, or when the position lacks a number or dealer key, its own texts
        ' stay and only its subpositions are updated.
        If Not objP.Projektauftrag.GAEB_Modus_Bieter_Bearbeitung AndAlso objP.BestellNummer.ToString.Trim <> "" AndAlso objP.HKZ.ToString.Trim <> "" Then
            strBestellNr = objP.BestellNummer
            dblMenge = objP.Menge
            ' The long text is read from the master only when it is to be changed.
            Dim dtsDelArtikel As Artikel.Daten.Sätze.ArtikelSuchSatz = ArtikelBestellNrSuchen(objP.HKZ, strBestellNr, LangtextÄndern, True, ColUArtikel, ColDateilinks)
            If dtsDelArtikel IsNot Nothing Then
                With dtsDelArtikel
                    If KurztextÄndern Then
                        objP.Kurz1 = .Text1
                        objP.Kurz2 = .Text2
                        objP.Kurz3 = .Text3
                    End If
                    If LangtextÄndern Then
                        objP.Langtext = dtsDelArtikel.Langtext
                    End If
                End With

            End If
        Else
            If objP.HatUnterPos Then
                For Each objCP As clsUnterposition In objP.Unterpositionen.Items
                    If objCP.BestellNummer.ToString.Trim <> "" AndAlso objCP.HKZ.ToString.Trim <> "" Then
                        strBestellNr = objCP.BestellNummer
                        dblMenge = objCP.Menge
                        Dim dtsDelArtikel As Artikel.Daten.Sätze.ArtikelSuchSatz = ArtikelBestellNrSuchen(objCP.HKZ, strBestellNr, LangtextÄndern, True, ColUArtikel, ColDateilinks)
                        If dtsDelArtikel IsNot Nothing Then
                            With dtsDelArtikel
                                If KurztextÄndern Then
                                    ' Subpositions have a single short text, so the three article
                                    ' lines are joined with line breaks and empty lines are
                                    ' skipped. Example: Text1 A, Text2 empty and Text3 C give A, a
                                    ' line break, then C.
                                    objCP.Kurztext = .Text1
                                    If .Text2.ToString <> "" Then
                                        If objCP.Kurztext <> "" Then
                                            objCP.Kurztext &= vbNewLine
                                        End If
                                        objCP.Kurztext &= .Text2
                                    End If
                                    If .Text3.ToString <> "" Then
                                        If objCP.Kurztext <> "" Then
                                            objCP.Kurztext &= vbNewLine
                                        End If
                                        objCP.Kurztext &= .Text3
                                    End If
                                End If
                                If LangtextÄndern Then
                                    objCP.Langtext = dtsDelArtikel.Langtext
                                End If
                            End With
                        End If
                    End If
                Next
            End If
        End If
    End Sub

#Region "Preise Prüfen"
    ''' <summary>
    ''' Positions found by Pos_PreisePruefen. A new collection is created at the start of each run
    ''' that has PreisPruefen chosen.
    ''' </summary>
    Public Property PositionenMitPreisabweichung As Collection(Of clsAuftragPosition)
    ''' <summary>
    ''' Compares a position's EP with the catalogue price without changing the position, because the
    ''' article is read into the position's temporary copy. Positions without an order number or
    ''' dealer key are never listed.
    ''' </summary>
    Private Sub Pos_PreisePruefen(objP As clsAuftragPosition)
        Dim dblMenge As Double
        Dim strBestellNr As String
        Dim objTempPos As clsAuftragPosition = objP.ParentPositionCollection.CreatePosition(False)
        Dim ColUArtikel As Collection = Nothing
        Dim ColDateilinks As Collection = Nothing
        Dim ColDELNotierungen As Collection = Nothing
        objTempPos.CopyFrom(objP)
        If objP.BestellNummer.ToString.Trim <> "" AndAlso objP.HKZ.ToString.Trim <> "" Then
            objP.InitTempCopy()
            strBestellNr = objP.BestellNummer
            dblMenge = objP.Menge
            ' Only the position's own dealer is searched; there is no fallback.
            Dim dtsDelArtikel As Artikel.Daten.Sätze.ArtikelSuchSatz = ArtikelBestellNrSuchen(objP.HKZ, strBestellNr, False, False, ColDateilinks, ColUArtikel, ColDELNotierungen)
            If dtsDelArtikel IsNot Nothing Then
                ' AktArtSuche still holds this search, so its ArtikelSatz is the record just
                ' returned.
                TryCast(objP.TempCopy, clsAuftragPosition).ReadFromArtikel(AktArtSuche.ArtikelSatz, ColDateilinks, ColUArtikel, False, False, True)
                If objP.TempCopy.EP <> objP.EP AndAlso objP.TempCopy.EP <> 0 Then
                    ' Relative deviation of the current EP from the catalogue EP. Example: EP 10
                    ' against a catalogue price of 8 gives |10/8 − 1| = 0.25, which is listed at a
                    ' threshold of 25 or less. Equal prices, or a catalogue EP of 0, are not
                    ' listed.
                    If Math.Abs(UtilDouble.NZ(objP.EP, 0) / UtilDouble.NZ(objP.TempCopy.EP) - 1) >= ProzAbweichungPreisePruefen / 100 Then
                        PositionenMitPreisabweichung.Add(objP)
                    End If
                End If

            Else
                ' An order number that is not found in the dealer is listed as well.
                PositionenMitPreisabweichung.Add(objP)
            End If
        End If
    End Sub
#End Region

#End Region

#Region "Stapeleintragungen"

    ''' <summary>
    ''' Writes the one chosen field with the value from the options. Field names that match no case
    ''' do nothing.
    ''' </summary>
    Private Sub Pos_StapelEintragung(objP As clsAuftragPosition)
        Dim intKennung As Integer
        ' With Option Compare Text, the case labels match regardless of case.
        Select Case StapelEintragungAendereFeld
            Case "Lohnminuten"
                If Not objP.IsHierarchiestufe Then objP.Lohnminuten = StapelEintragungNeuerWertDouble
            Case "Para35Anteil"
                If Not objP.IsHierarchiestufe AndAlso objP.IsPositionMitPreis Then
                    ' Values above 1 are taken as percentages: 35 becomes 0.35, while 0.35 and 1
                    ' are stored as they are.
                    If StapelEintragungNeuerWertDouble > 1 Then
                        objP.Para35AnteilDirekt = StapelEintragungNeuerWertDouble / 100
                    Else
                        objP.Para35AnteilDirekt = StapelEintragungNeuerWertDouble
                    End If
                End If
            Case "EPAUFGL"
                If Not objP.IsHierarchiestufe Then objP.EPAUFGL = StapelEintragungNeuerWertBoolean
            Case "ProzentZuAbschlag"
                If Not objP.IsHierarchiestufe Then
                    objP.ProzentZuAbschlag = StapelEintragungNeuerWertDouble
                    objP.ZuschlagAufLohn = SetzeZuschlagAufLohn
                    objP.ZuschlagAufMaterial = SetzeZuschlagAufMaterial
                End If
            ' The Nachtrag key and the calculation flag are also written on hierarchy levels; the
            ' other fields skip them.
            Case "NACHTRKZ"
                objP.NACHTRKZ = StapelEintragungNeuerWertString
            Case "KalkIstOk"
                objP.KalkIstOK = StapelEintragungNeuerWertBoolean
            Case "Kennung"
                Select Case KennungAktualisierungsArt
                    Case TypKennungAktualisierungsArt.GleichSetzen
                        objP.Kennung = StapelEintragungNeueKennungNr
                    Case TypKennungAktualisierungsArt.Abziehen
                        ' Clears the given bits: Kennung 6 with mask 2 gives 6 And Not 2 = 4.
                        objP.Kennung = objP.KennungDirekt And Not StapelEintragungNeueKennungNr
                    Case TypKennungAktualisierungsArt.Hinzufügen
                        intKennung = objP.Kennung
                        ' Adds the bits after KorrektKennungNrForInsert has adjusted the existing
                        ' Kennung for them. The Kennung from before is kept so that package start
                        ' and end markers can be re-applied the same way.
                        objP.Kennung = evrovanProjektauftrag.clsPositionsKennungen.KorrektKennungNrForInsert(objP.Kennung, StapelEintragungNeueKennungNr) Or StapelEintragungNeueKennungNr
                        ' Wenn die Kennung ein Paketanfang war
                        If AB_IsPaketAnfang(intKennung) Then
                            objP.Kennung = evrovanProjektauftrag.clsPositionsKennungen.KorrektKennungNrForInsert(objP.Kennung, evrovanProjektauftrag.S_B) Or evrovanProjektauftrag.S_B
                        End If
                        ' Wenn die Kennung ein Paketende war
                        If AB_IsPaketEnde(intKennung) Then
                            objP.Kennung = evrovanProjektauftrag.clsPositionsKennungen.KorrektKennungNrForInsert(objP.Kennung, evrovanProjektauftrag.S_E) Or evrovanProjektauftrag.S_E
                        End If
                End Select

            ' The value becomes the EP only on rows of type ArbeitswertumlageEP.
            Case "AWPreis"
                If objP.Zeilentyp = Basis.evrovanProjektauftrag.AuftragPositionsarten.ArbeitswertumlageEP Then
                    objP.EP = StapelEintragungNeuerWertDouble
                End If
        End Select
    End Sub
#End Region

#Region "Steuerung"

    Dim objSEListe As Collection(Of clsStapelEintragungFeld)
    ''' <summary>
    ''' Rebuilt on every read: the same collection instance is cleared and refilled, so anything
    ''' holding the reference sees the current content, and each Is-lookup triggers a rebuild.
    ''' </summary>
    Public ReadOnly Property ListeStapeleintragungen As Collection(Of clsStapelEintragungFeld)
        Get
            If objSEListe Is Nothing Then
                objSEListe = New Collection(Of clsStapelEintragungFeld)
            Else
                objSEListe.Clear()
            End If
            With objSEListe
                .Add(New clsStapelEintragungFeld("Kalkulation OK", "KalkIstOk", True, False))
                ' The Integer third argument selects the string constructor, which makes NACHTRKZ
                ' the only string entry, limited to 3 characters.
                .Add(New clsStapelEintragungFeld("Nachtragskennzeichen", "NACHTRKZ", 3))
                .Add(New clsStapelEintragungFeld("Einzelpreis aufgliedern", "EPAUFGL", True, False))
                .Add(New clsStapelEintragungFeld("Prozent Zu-/Abschlag", "ProzentZuAbschlag", False, True))
                .Add(New clsStapelEintragungFeld("Verarbeitungskennzeichen", "Kennung", False, False))
                .Add(New clsStapelEintragungFeld("§35 Prozent Anteil", "Para35Anteil", False, True))
                .Add(New clsStapelEintragungFeld("Anzahl Lohnminuten", "Lohnminuten", False, True))
                .Add(New clsStapelEintragungFeld("Preis pro Arbeitswert", "AWPreis", False, True))
            End With
            Return objSEListe
        End Get
    End Property
    ''' <summary>
    ''' Describes one field offered for batch entry: its display text, the name matched by
    ''' Pos_StapelEintragung and the lookups, its value type and, for strings, the length limit and
    ''' upper-case switch.
    ''' </summary>
    Public Class clsStapelEintragungFeld
        Public Property AnzeigeText As String
        Public Property PropertyZuAendern As String
        Public Property IsBoolean As Boolean

        Public Property IsDouble As Boolean

        Public Property IsString As Boolean
        Public Property MaxLength As Integer = 0
        Public Property UpCase As Boolean
        ''' <summary>
        ''' String entry without upper-casing.
        ''' </summary>
        Public Sub New(AnzeigeText As String, PropertyZuÄndern As String, MaxStringLength As Integer)
            Me.New(AnzeigeText, PropertyZuÄndern, MaxStringLength, False)
        End Sub
        Public Sub New(AnzeigeText As String, PropertyZuÄndern As String, MaxStringLength As Integer, UpCase As Boolean)
            Me.AnzeigeText = AnzeigeText
            Me.PropertyZuAendern = PropertyZuÄndern
            Me.IsBoolean = False
            Me.IsDouble = False
            Me.IsString = True
            MaxLength = MaxStringLength
            Me.UpCase = UpCase
        End Sub

        ''' <summary>
        ''' Boolean or Double entry; MaxLength keeps its default of 0 and UpCase stays False.
        ''' </summary>
        Public Sub New(AnzeigeText As String, PropertyZuÄndern As String, BooleanFeld As Boolean, DoubleFeld As Boolean)
            Me.AnzeigeText = AnzeigeText
            Me.PropertyZuAendern = PropertyZuÄndern

            Me.IsBoolean = BooleanFeld
            Me.IsDouble = DoubleFeld
            Me.IsString = False
        End Sub
    End Class

    ''' <summary>
    ''' Runs the edit on AktPositionen and changes positions for real.
    ''' </summary>
    Public Sub RUN_StapelEintragungen()
        RUN_StapelEintragungen(AktPositionen, False)
    End Sub

    Dim intAnzahlPosZuAendern As Integer
    ''' <summary>
    ''' Number of selected positions. RUN_StapelEintragungen writes the field directly, so counting
    ''' raises no notification.
    ''' </summary>
    Public Overridable Property AnzahlPosZuAendern As Integer
        Get
            Return intAnzahlPosZuAendern
        End Get
        Set(value As Integer)
            intAnzahlPosZuAendern = value
            PropertyChanged("AnzahlPosZuAendern")
        End Set
    End Property

    ''' <summary>
    ''' Empty hooks. The run calls OpenProgressBar after counting, CloseProgressBar at the end, and
    ''' VerarbeitePos once for each selected row that is not a small-part row, before any change to
    ''' it.
    ''' </summary>
    Public Overridable Sub OpenProgressBar()

    End Sub

    Public Overridable Sub CloseProgressBar()

    End Sub

    Public Overridable Sub VerarbeitePos(P As clsAuftragPosition)

    End Sub
    Public Overridable Sub VerarbeitePos(P As clsKleinteilElementeEntity)

    End Sub
    ''' <summary>
    ''' Applies the chosen kinds to every selected position of PosCol. With NurVorschau, the
    ''' position-changing steps work on each position's temporary copy and selections are kept;
    ''' otherwise the real positions are changed and deselected. The order is recalculated before
    ''' and after the loop.
    ''' </summary>
    Public Overridable Sub RUN_StapelEintragungen(PosCol As clsPositionCollection, NurVorschau As Boolean)
        Dim objP As clsAuftragPosition
        Dim CheckedPosTypes As New clsPositionCheck

        ' Prüft, ob der Auftrag bearbeitet werden darf
        If PosCol.AllowEdit = False Then Exit Sub

        ' Log entry naming the order number, status and extra key; it is disposed at the end of
        ' the run.
        Dim objL As New Basis.ProgLog(Basis.ProgLog.EvrovanModul.Kleinteile, "Stapeleintragungen " & PosCol.AuftragNr & "," & PosCol.AuftragStatus & ",'" & PosCol.SonstKey & "'")
        ' Anzahlpositionen ermitteln, um Anzahl zu korrigierenden Positionen 
        ' der ProgressBarDialogBox festzustellen

        intAnzahlPosZuAendern = 0
        ' The count covers every selected row, including small-part rows that the loop only
        ' deselects.
        For Each objP In PosCol.Items
            If objP.Selected1 Then
                intAnzahlPosZuAendern += 1
            End If
        Next

        OpenProgressBar()

        ' The deviation list is replaced only when PreisPruefen is chosen; otherwise the previous
        ' list stays.
        If BearbPositionenPreisPruefen Then
            PositionenMitPreisabweichung = New Collection(Of clsAuftragPosition)
        End If

        PosCol.AuftragNeuKalkulieren()
        ' This block only writes the chosen options into the log. Any exception here is logged and
        ' the run continues.
        Try
            If BearbPositionenPositionsTyp Then
                objL.LogEintrag("Zeilentyp = " & ZeilentypNeu)
            End If
            If BearbPositionenLohnProMinute Then
                objL.LogEintrag("Preis pro Lohnminute = " & PreisProLohnMinuteNeu)
            End If
            If BearbPositionenMulti Then
                objL.LogEintrag("Multi=" & NeuerMulti)
            End If
            If BearbPositionenZuAbschlagAufEK Then
                objL.LogEintrag("Zu/Abschlag auf EK")
            End If
            If BearbPositionenZuAbschlagAufLohnminuten Then
                objL.LogEintrag("Zu/Abschlag auf Lohnminuten")
            End If
            If BearbPositionenZuschlaggruppe Then
                objL.LogEintrag("Zuschlaggruppe=" & NeueZuschlagGruppe)
            End If
            If BearbPositionenPreispflege Then
                objL.LogEintrag("Preispflege")
            End If
            If BearbPositionenTextpflege Then
                objL.LogEintrag("Textpflege")
            End If
            If BearbPositionenStapelEintragung Then
                Dim strTemp As String = "Allgemeines Stapeleintragen : Feld=" & StapelEintragungAendereFeld & " Wert="
                ' The value logged is the one that fits the field type. For Kennung, which has no
                ' type flag, only the field name is logged.
                If StapelEintragungIsBoolean Then
                    strTemp &= StapelEintragungNeuerWertBoolean
                ElseIf StapelEintragungIsDouble Then
                    strTemp &= StapelEintragungNeuerWertDouble
                ElseIf StapelEintragungIsString Then
                    strTemp &= StapelEintragungNeuerWertString
                End If
                objL.LogEintrag(strTemp)
            End If
            If BearbPositionenPreisPruefen Then
                objL.LogEintrag("Preise prüfen")
            End If

            If BearbPositionenInArtikelstamm Then
                objL.LogEintrag("Positionen in Artikelstamm")
            End If

        Catch ex As Exception
            objL.LogEintrag(ex.Message)
            objL.LogEintrag(ex.StackTrace)
        End Try

        For Each objP In PosCol.Items
            ' Every position is fed to CheckedPosTypes in list order, selected or not. FixPreis is
            ' read after the current position has been fed.
            CheckedPosTypes.SetKennung(objP.Zeilentyp, objP.Kennung)
            ' Small-part rows are never processed, only deselected below.
            If objP.Selected1 AndAlso objP.Zeilentyp <> Basis.evrovanProjektauftrag.AuftragPositionsarten.Kleinteil Then
                VerarbeitePos(objP)
                ' The temporary copy is initialised for every processed position; in preview, all
                ' Pos_ steps act on it instead of on the position.
                objP.InitTempCopy()
                Dim objTP As clsAuftragPosition
                If NurVorschau Then
                    objTP = objP.TempCopy
                Else
                    objTP = objP
                End If

                ' Vorgaben einsetzen
                ' ============================
                If BearbPositionenPositionsTyp Then
                    ' The row type changes first, so later steps, such as the price-request
                    ' checks, see the new type. Hierarchy levels keep their type only in GAEB
                    ' bidder mode.
                    If Not objTP.IsHierarchiestufe OrElse Not GAEBBieterModus Then
                        objTP.Zeilentyp = ZeilentypNeu
                    End If
                End If

                ' Price-changing steps run only on rows that are neither hierarchy levels nor
                ' fixed-price rows. They run in this order: rate, multiplier, EK surcharge, minute
                ' surcharge, surcharge group, price maintenance, and each sees the result of the
                ' one before.
                If Not CheckedPosTypes.FixPreis AndAlso Not objTP.IsHierarchiestufe Then
                    If BearbPositionenLohnProMinute Then
                        Pos_PreisProLohnminuteAendern(objTP)
                    End If
                    If BearbPositionenMulti Then
                        Pos_MultiAendern(objTP)
                    End If
                    If BearbPositionenZuAbschlagAufEK Then
                        Pos_ZuAbschlagAufEK(objTP)
                    End If
                    If BearbPositionenZuAbschlagAufLohnminuten Then
                        Pos_ZuAbschlagAufLohnminuten(objTP)
                    End If
                    If BearbPositionenZuschlaggruppe Then
                        Pos_Zuschlaggruppe(objTP)
                    End If
                    If BearbPositionenPreispflege Then
                        Pos_Preispflege(objTP)
                    End If
                End If
                ' Text maintenance and batch entry run regardless of fixed price or hierarchy
                ' level; Pos_StapelEintragung skips hierarchy levels for some fields.
                If BearbPositionenTextpflege Then
                    Pos_Textpflege(objTP, KurztextAendern, LangtextAendern)
                End If
                If BearbPositionenStapelEintragung Then
                    Pos_StapelEintragung(objTP)
                End If
                If Not objTP.IsHierarchiestufe Then
                    If BearbPositionenPreisPruefen Then
                        Pos_PreisePruefen(objTP)
                    End If
                End If
                If BearbPositionenInArtikelstamm Then
                    ' Checked again because the row type may have been changed to Kleinteil
                    ' earlier in this pass.
                    If objTP.Zeilentyp <> Basis.evrovanProjektauftrag.AuftragPositionsarten.Kleinteil Then
                        ' This step reads and calls the real position even in preview. Rows with
                        ' neither OZ nor order number are skipped; the order number is used as the
                        ' article number when present, and the formatted OZ otherwise.
                        If objP.OZ <> "" OrElse objP.BestellNummer <> "" Then
                            If objP.BestellNummer <> "" Then
                                objP.PositionInArtikelstamm(ZielHKZ, objP.BestellNummer, HeatingLabelKopieren, DELNotizenKopieren, DateilinksKopieren)
                            Else
                                objP.PositionInArtikelstamm(ZielHKZ, objP.OZFormatiert, HeatingLabelKopieren, DELNotizenKopieren, DateilinksKopieren)
                            End If
                        End If
                    End If
                End If
                ' Deselecting only outside preview keeps the selection for the real run after a
                ' preview.
                If Not NurVorschau Then
                    objP.Selected1_Direct = False

                End If
                ' The real position is saved in both modes.
                objP.SaveChanges()
                ' Bound views refresh every property of the edited object unless it has become a
                ' small-part row.
                If objTP.Zeilentyp <> Basis.evrovanProjektauftrag.AuftragPositionsarten.Kleinteil Then
                    objTP.NotifyAllPropertiesChanged()
                End If
            ElseIf objP.Selected1 Then
                If Not NurVorschau Then
                    objP.Selected1_Direct = False
                End If
            End If
        Next
        ' Second recalculation, so the order totals reflect the changed positions.
        PosCol.AuftragNeuKalkulieren()
        CloseProgressBar()
        objL.Dispose()
    End Sub

#End Region

#Region "Auftragsdaten"

    ''' <summary>
    ''' Collection of deleted positions; it is stored and notified here.
    ''' </summary>
    Dim objDelPositionen As clsPositionCollection

    Public Property DeletedPositionen As clsPositionCollection

        Get
            Return objDelPositionen
        End Get
        Set(value As clsPositionCollection)
            objDelPositionen = value
            PropertyChanged("DeletedPositionen")
        End Set
    End Property


    Public Property VorgabePositionen As clsPositionCollection
    Dim objAktPositionen As clsPositionCollection

    ''' <summary>
    ''' The collection that the parameterless run, AllowEdit, the surcharge-group lookup and the
    ''' article search all use. Assign it, directly or through SetAuftragNr, before any of them
    ''' runs.
    ''' </summary>
    Public Overridable Property AktPositionen As clsPositionCollection
        Get
            Return objAktPositionen
        End Get
        Set(value As clsPositionCollection)
            objAktPositionen = value
            PropertyChanged("AktPositionen")
        End Set
    End Property
    ''' <summary>
    ''' Text describing the edit kind. The StapelBearbArt setter also reports this name as changed.
    ''' </summary>
    Dim strStapelBearbeitungsArt As String
    Public Property StapelBearbeitungsArt As String
        Get
            Return strStapelBearbeitungsArt
        End Get
        Set(value As String)
            strStapelBearbeitungsArt = value
            PropertyChanged("StapelBearbeitungsArt")
        End Set
    End Property

    ''' <summary>
    ''' Stores only the order key and leaves AktPositionen unchanged.
    ''' </summary>
    Public Sub SetAuftragNr(AuftragNr As String, AuftragStatus As TypAuftragStatus, SonstKey As String)
        strAktAuftragNr = AuftragNr
        intAktAuftragStatus = AuftragStatus
        strAktSonstKey = SonstKey
    End Sub

    ''' <summary>
    ''' Takes the key from the collection and also makes the collection AktPositionen, raising that
    ''' notification.
    ''' </summary>
    Public Overridable Sub SetAuftragNr(PosCol As clsPositionCollection)
        strAktAuftragNr = PosCol.AuftragNr
        intAktAuftragStatus = PosCol.AuftragStatus
        strAktSonstKey = PosCol.SonstKey
        AktPositionen = PosCol
    End Sub
#End Region

    ''' <summary>
    ''' The bidder mode is set through its property, so the overridable PropertyChanged is already
    ''' called here. An override then runs before a derived constructor's own body.
    ''' </summary>
    Sub New(AGAEBBieterModus As Boolean)
        GAEBBieterModus = AGAEBBieterModus
    End Sub
    ''' <summary>
    ''' Notification hook. It is empty here, so nothing is raised unless a derived class overrides
    ''' it.
    ''' </summary>
    Overridable Sub PropertyChanged(Name As String)

    End Sub

    Dim objTH As Basis.DataSets.tblHaendler.HändlerDataTable
    ''' <summary>
    ''' Loads the dealer table on first read and returns the same cached table afterwards, so later
    ''' database changes are not seen.
    ''' </summary>
    Public ReadOnly Property HaendlerListe As Basis.DataSets.tblHaendler.HändlerDataTable
        Get
            If objTH Is Nothing Then
                Dim dtaH As New Basis.DataSets.tblHaendlerTableAdapters.HändlerTableAdapter
                objTH = dtaH.GetData
            End If
            Return objTH
        End Get

    End Property

End Class
