' Holds the data-bound properties and save logic of one position in a Regieauftrag's Kleinteil
' element list. Nearly every property reads and writes the typed row `Row` when one is attached
' and TempMode is off; otherwise it uses a private field, and after a write it raises
' PropertyChanged for bound views. Discount and surcharge lines find their Von/Bis target
' positions among the siblings in ParentPositionCollection by Zähler. The integer Kennung and its
' text form KennungString are kept in step through two reentrancy flags, and a Kennung change
' spreads the IsPaketPos state over the positions that follow. Option Compare Text makes every
' string comparison here case-insensitive, so "ap", "a" and "e" match "AP", "A" and "E".
Option Compare Text
Imports Quatero.Artikel.Suchen
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteilElementeTableAdapters


Partial Public Class clsKleinteilElementeEntity
    Inherits clsBaseProjektRegiePosition
    Implements INotifyPropertyChanged
    Implements IEvrovanEingabeschemaToModel
    Implements IPositionDateilinkverarbeitung

#Region "Eigenschaften"

#End Region

#Region "Properties Delegate Business Regieauftrag"

    ''' <summary>
    ''' Alias of VonLfdNummer, so both names read and write the same start reference.
    ''' </summary>
    Public Property VonLfdNr() As String
        Get
            ' The value comes from the resolved VonPosition, so it is empty whenever this line is
            ' not a Rabatt or Z_Zuschlag line.
            Return Me.VonLfdNummer
        End Get
        Set(ByVal value As String)
            Me.VonLfdNummer = value
        End Set
    End Property

    Public Property VonLfdNummer() As String
        Get
            ' The cast assumes the resolved start position is a clsKleinteilElementeEntity; the
            ' getter yields "" when no position resolves.
            If Not Me.VonPosition Is Nothing Then Return CType(Me.VonPosition, clsKleinteilElementeEntity).LaufendeNummer
            Return ""
        End Get
        Set(ByVal value As String)
            ' An empty value clears the reference by setting VonPos to 0, while a value equal to
            ' the current number changes nothing.
            If Me.VonLfdNummer = value OrElse value = "" Then
                If value = "" Then
                    VonPos = 0
                End If
            Else
                ' Looks up the sibling whose LaufendeNummer matches and stores its Zähler. If no
                ' sibling matches, VonPos keeps its old value.
                Dim pos As clsKleinteilElementeEntity
                For Each pos In Me.ParentPositionCollection
                    If pos.LaufendeNummer = value Then
                        VonPos = pos.Zähler
                        Exit For
                    End If
                Next
            End If
        End Set
    End Property

    ' Delegate
    Public Overrides Property VonPosition As clsBaseProjektRegiePosition
        Get
            ' Only discount (Rabatt) and surcharge (Z_Zuschlag) lines refer to a start position;
            ' every other line type gets Nothing.
            If (Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Rabatt Or Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag) Then
                ' A Mareon surcharge counts as its own range, so it returns itself.
                If IsMareonZuschlag() Then Return Me

                If VonPos >= 0 AndAlso Not ParentPositionCollection Is Nothing Then
                    ' The base holds a cached position. It is searched again only when that cache
                    ' is empty or its LfdZaehler no longer equals VonPos, so repeated reads skip
                    ' the scan.
                    If MyBase.VonPosition Is Nothing OrElse Not MyBase.VonPosition.LfdZaehler = Me.VonPos Then
                        ' Delegates
                        For Each pos As clsKleinteilElementeEntity In Me.ParentPositionCollection
                            If pos.Zähler = Me.VonPos Then
                                MyBase.VonPosition = pos
                                Exit For
                            End If
                        Next
                    End If

                    ' If the scan finds no match, the return value is whatever the base already
                    ' held.
                    Return MyBase.VonPosition

                End If
            End If

            Return Nothing
        End Get
        Set(ByVal value As clsBaseProjektRegiePosition)
            ' The counter is taken from the given position first, so the next read of the getter
            ' finds the cache already matching VonPos.
            Me.VonPos = value.LfdZaehler
            MyBase.VonPosition = value
        End Set
    End Property

    ''' <summary>
    ''' Shadows the base BisPos. Because the summary text and the two derived number properties
    ''' depend on it, each write refreshes them.
    ''' </summary>
    Public Shadows Property BisPos() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intBisPos Else Return Row.BisPos
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then intBisPos = value Else Row.BisPos = value

            ' Rebuilds the surcharge line's summary text so that it reflects the new end of the
            ' range.
            UpdateZuschlagSummeKurztext()

            PropertyChanged("BisPos")
            PropertyChanged("BisLfdNummer")
            PropertyChanged("BisLfdNr")

        End Set
    End Property

    ' Delegate
    Public Overrides Property BisPosition As clsBaseProjektRegiePosition
        Get
            If (Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Rabatt Or Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag) Then
                If IsMareonZuschlag() Then
                    Return Me
                End If

                ' Unlike VonPosition, this getter needs BisPos above zero, so a BisPos of 0, which
                ' an empty BisLfdNummer sets, always yields Nothing here.
                If BisPos > 0 AndAlso Not ParentPositionCollection Is Nothing Then

                    ' Cached the same way as VonPosition: the sibling list is scanned only when
                    ' the cached end position is missing or its LfdZaehler differs from BisPos.
                    If MyBase.BisPosition Is Nothing OrElse Not MyBase.BisPosition.LfdZaehler = Me.BisPos Then
                        ' Delegates
                        For Each pos As clsKleinteilElementeEntity In ParentPositionCollection
                            If pos.Zähler = Me.BisPos Then
                                MyBase.BisPosition = pos
                                Exit For
                            End If
                        Next
                    End If

                    Return MyBase.BisPosition

                End If
            End If

            Return Nothing

        End Get
        Set(ByVal value As clsBaseProjektRegiePosition)
            ' Only the base cache is set here. BisPos is left unchanged, so a later read compares
            ' the cache's LfdZaehler against the old BisPos.
            MyBase.BisPosition = value
        End Set
    End Property


    ''' <summary>
    ''' Alias of BisLfdNummer.
    ''' </summary>
    Public Property BisLfdNr() As String
        Get
            Return Me.BisLfdNummer
        End Get
        Set(ByVal value As String)
            Me.BisLfdNummer = value
        End Set
    End Property

    Public Property BisLfdNummer() As String
        Get
            ' The cast assumes the end position is a clsKleinteilElementeEntity.
            If Not Me.BisPosition Is Nothing Then Return CType(Me.BisPosition, clsKleinteilElementeEntity).LaufendeNummer
            Return ""
        End Get
        Set(ByVal value As String)
            ' Mirrors VonLfdNummer: an empty value sets BisPos to 0, and an unmatched number
            ' leaves BisPos unchanged.
            If Me.BisLfdNummer = value OrElse value = "" Then
                If value = "" Then
                    BisPos = 0
                End If
            Else
                Dim pos As clsKleinteilElementeEntity
                For Each pos In Me.ParentPositionCollection
                    If pos.LaufendeNummer = value Then
                        BisPos = pos.Zähler
                        Exit For
                    End If
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shadows the base Paket. The package flag is also mirrored into the bits of Kennung.
    ''' </summary>
    Public Shadows Property Paket() As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strPaket Else Return Row.Paket
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then strPaket = value Else Row.Paket = value

            ' PaketAnfang 4
            ' PaketEnde   1
            If value = "A" Then Kennung = CInt(Kennung) Or 4 : Return
            If value = "E" Then Kennung = CInt(Kennung) Or 1 : Return
            ' Any other value, including "", clears both package bits. For example, 7 becomes 2.
            Kennung = CInt(Kennung) And Not (4)
            Kennung = CInt(Kennung) And Not (1)

            PropertyChanged("Paket")
        End Set
    End Property

    Public Shadows Property Kopieren() As Boolean
        Get
            If objRow Is Nothing OrElse TempMode Then Return blnKopieren Else Return Row.Kopieren
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing OrElse TempMode Then blnKopieren = value Else Row.Kopieren = value
            PropertyChanged("Kopieren")
        End Set
    End Property

    Public Shadows Property Gedruckt() As Boolean
        Get
            If objRow Is Nothing OrElse TempMode Then Return blnGedruckt Else Return Row.Gedruckt
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing OrElse TempMode Then blnGedruckt = value Else Row.Gedruckt = value
            PropertyChanged("Gedruckt")
        End Set
    End Property

    Public Shadows Property Verarbeitet() As Boolean
        Get
            If objRow Is Nothing OrElse TempMode Then Return blnVerarbeitet Else Return Row.Verarbeitet
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing OrElse TempMode Then blnVerarbeitet = value Else Row.Verarbeitet = value
            PropertyChanged("Verarbeitet")
        End Set
    End Property

    ''' <summary>
    ''' The VAT id is kept twice, as the string Mwst and in the base. The getter prefers the string
    ''' whenever it is numeric: for example, Mwst "2" gives 2, and a non-numeric Mwst falls back to
    ''' the base value.
    ''' </summary>
    Public Overrides Property MWSTID() As Byte
        Set(ByVal value As Byte)
            Me.Mwst = value.ToString
            MyBase.MWSTID = value
        End Set
        Get
            If IsNumeric(Mwst) Then
                Return Mwst
            Else
                Return MyBase.MWSTID
            End If
        End Get
    End Property

    ''' <summary>
    ''' GetMWSTSatz returns the rate as a fraction, so 0.19 becomes 19.
    ''' </summary>
    Public Overridable ReadOnly Property MWSTSatzProzent As Double
        Get
            Return Regieauftrag.GetMWSTSatz(MWSTID) * 100
        End Get
    End Property

    Public Property Mwst() As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strMwst Else Return Row.Mwst
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then strMwst = value Else Row.Mwst = value
            PropertyChanged("Mwst")
        End Set
    End Property


    ''' <summary>
    ''' Einheit is a plain alias of MengenEinheit.
    ''' </summary>
    Public Overrides Property Einheit() As String
        Get
            Return Me.MengenEinheit
        End Get
        Set(ByVal value As String)
            Me.MengenEinheit = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the unit of quantity. Each write also becomes the collection's VorgabeMengeneinheit.
    ''' </summary>
    Public Property MengenEinheit() As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strEinheit Else Return Row.MengenEinheit

        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then strEinheit = value Else Row.MengenEinheit = value

            'Einheit wird nicht genutzt im Projekt.
            MyBase.PropertyChanged("MengenEinheit", "Einheit")

            ' Without a parent collection, the value is only stored on this position.
            If Not ParentPositionCollection Is Nothing Then
                ParentPositionCollection.VorgabeMengeneinheit = value
            End If

        End Set
    End Property

    Public Shadows Property ArtikelIdent() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intArtikelIdent Else Return Row.ArtikelIdent
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then intArtikelIdent = value Else Row.ArtikelIdent = value
            PropertyChanged("ArtikelIdent")
        End Set
    End Property

    ''' <summary>
    ''' Holds the surcharge multiplier. Listeners for both MultiZuschlag and EingabeMulti are told
    ''' about changes.
    ''' </summary>
    Public Property MultiZuschlag() As Double
        Get
            If objRow Is Nothing OrElse TempMode Then Return dblMultiZuschlag Else Return Row.MultiZuschlag
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing OrElse TempMode Then
                dblMultiZuschlag = value
            Else
                ' The row column is assigned only when its value actually differs, so an equal
                ' value triggers no column-change handling on the row.
                If Not Row.MultiZuschlag = value Then Row.MultiZuschlag = value 'Beseitigt Fehler; Paranoia in der Poxml
            End If
            MyBase.PropertyChanged("MultiZuschlag", "EingabeMulti")
        End Set
    End Property

    Public Shadows Property Zähler() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intZähler Else Return Row.Zähler
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then intZähler = value Else Row.Zähler = value
            PropertyChanged("Zähler")
        End Set
    End Property

    Public Shadows Property Langtext_Drucken() As Boolean
        Get
            If objRow Is Nothing OrElse TempMode Then Return blnLangtext_Drucken Else Return Row.Langtext_Drucken
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing OrElse TempMode Then blnLangtext_Drucken = value Else Row.Langtext_Drucken = value
            PropertyChanged("Langtext_Drucken")
        End Set
    End Property

    Public Shadows Property Lagernummer() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intLagernummer Else Return Row.Lagernummer
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then intLagernummer = value Else Row.Lagernummer = value
            PropertyChanged("Lagernummer")
        End Set
    End Property

    Public Shadows Property AlternativeArtikelNr() As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strAlternativeArtikelNr Else Return Row.AlternativeArtikelNr
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then strAlternativeArtikelNr = value Else Row.AlternativeArtikelNr = value
            PropertyChanged("AlternativeArtikelNr")
        End Set
    End Property

    Public Overrides Property ArtikelNummer() As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return MyBase.ArtikelNummer Else Return Row.ArtikelNummer
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                MyBase.ArtikelNummer = value
            Else
                Row.ArtikelNummer = value
                PropertyChanged("ArtikelNummer")
            End If

        End Set
    End Property

    Public Property LagerGebucht() As Boolean
        Get
            If objRow Is Nothing OrElse TempMode Then Return blnLagerGebucht Else Return Row.LagerGebucht
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing OrElse TempMode Then blnLagerGebucht = value Else Row.LagerGebucht = value
            PropertyChanged("LagerGebucht")
        End Set
    End Property

    ''' <summary>
    ''' Holds the surcharge group number. As with MultiZuschlag, the row is written only on a real
    ''' change, and both the stored and the input name are notified.
    ''' </summary>
    Public Property ZuschlGr() As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strZuschlGr Else Return Row.ZuschlGr
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strZuschlGr = value
            Else
                If Not Row.ZuschlGr = value Then Row.ZuschlGr = value
            End If
            MyBase.PropertyChanged("ZuschlGr", "EingabeZuschlGr")

        End Set
    End Property

    ''' <summary>
    ''' Input form of ZuschlGr: besides storing the number, it looks up the matching group and
    ''' recalculates the prices.
    ''' </summary>
    Public Property EingabeZuschlGr() As String
        Get
            Return Me.ZuschlGr
        End Get
        Set(ByVal value As String)
            ' Setzen der Eigenschaft ZuschlGr
            Me.ZuschlGr = value

            ' Matches groups by Nummer, case-insensitively because of Option Compare Text. Only
            ' the first match is used.
            Dim zuschlagsgruppen = From zg As clsBaseZuschlaggruppe In Regieauftrag.ZuschlagGruppen
                                   Where zg.Nummer = value
                                   Select zg
            ' If no group matches, Multi, MultiZuschlag and both VK values keep their old values.
            If Not zuschlagsgruppen Is Nothing AndAlso zuschlagsgruppen.Count > 0 Then
                ' Both VKs come from EK times the group's Zuschlag, rounded to 2 places. For
                ' example, EK 10 and Zuschlag 1.25 give Vk1Direkt 12.5 and Vk2Direkt 12.5.
                Me.Multi = zuschlagsgruppen.First().Zuschlag
                Vk1Direkt = UtilDouble.SetNachkomma(Me.EK * Me.Multi, 2)
                MultiZuschlag = Multi
                Vk2Direkt = UtilDouble.SetNachkomma(Me.EK * Me.MultiZuschlag, 2)
            End If

        End Set
    End Property

    Public Shadows Property ID() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intID Else Return Row.ID
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then intID = value Else Row.ID = value
            PropertyChanged("ID")
        End Set
    End Property

    ' Überladene Eigenschaft ohne Delegate.
    Public Overrides Property PaketMenge() As Double
        Get
            ' Without a row, the getter reads the base value while the setter writes
            ' dblPaketMenge, so the base must read from that same field for the two to match.
            If objRow Is Nothing OrElse TempMode Then Return MyBase.PaketMenge Else Return Row.PaketMenge
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing OrElse TempMode Then dblPaketMenge = value Else Row.PaketMenge = value
            PropertyChanged("PaketMenge")
        End Set
    End Property

    Public Property ArtikelZuschlagUnterdrücken As Boolean
        Get
            If objRow Is Nothing OrElse TempMode Then Return blnArtikelZuschlagUnterdrücken Else Return Row.ArtikelZuschlagUnterdrücken
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing OrElse TempMode Then blnArtikelZuschlagUnterdrücken = value Else Row.ArtikelZuschlagUnterdrücken = value
            PropertyChanged("ArtikelZuschlagUnterdrücken")

            ' Marks the collection's ArtikelZuschlagFarbeChanged only once: the position must have
            ' a ForeColor, the flag must still be False, a view manager must be present and its
            ' schema must not be "L1UML". Nothing here resets the flag.
            If Not Me.ParentPositionCollection Is Nothing AndAlso Me.ForeColor <> Nothing AndAlso Me.ParentPositionCollection.ArtikelZuschlagFarbeChanged = False AndAlso CType(Me.ParentPositionCollection, clsKleinteilElementeCollection).GetViewManagerFromRegieauftrag IsNot Nothing AndAlso CType(Me.ParentPositionCollection, clsKleinteilElementeCollection).GetViewManagerFromRegieauftrag.ShemaName <> "L1UML" Then
                Me.ParentPositionCollection.ArtikelZuschlagFarbeChanged = True
            End If

        End Set
    End Property

    ''' <summary>
    ''' Only "AP" rows carry a material purchase price, so the getter returns 0.0 for any other
    ''' Kennziffer.
    ''' </summary>
    Public Property MaterialEK() As Double
        Get
            If Kennziffer = "AP" Then
                Return EK
            Else
                'Bei AV und AA = 0.0
                Return 0.0
            End If
        End Get
        Set(value As Double)
            'EK-Wert wird über property EK gesetzt

            If Kennziffer = "AP" Then
                ' The setter ignores writes on non-"AP" rows and keeps the stored EK unchanged.
                EK = value
                PropertyChanged("MaterialEK")
            End If
        End Set
    End Property

    ' überladene Property auf EP.
    Public Overrides Property MaterialEP() As Double
        Get
            ' MaterialEP is an alias of MaterialVK, so the same rounding and §35 reduction apply.
            Return MaterialVK
        End Get
        Set(value As Double)
            MaterialVK = value
            PropertyChanged("MaterialEP")
        End Set
    End Property

    Public Property MaterialVK() As Double
        Get

            ' Hierarchy levels and title lines take their material value from the summed
            ' KalkDetails, or 0.0 when none exist.
            If Me.IsHierarchiestufe OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Titel Then
                If Not KalkDetails Is Nothing Then
                    Return KalkDetails.Material
                Else
                    Return 0.0
                End If
            Else

                If Kennziffer = "AP" Then
                    ' On "AP" rows, when the collection evaluates §35 and the share lies in (0,
                    ' 1], that share is removed from DruckEP. For example, DruckEP 100 and a share
                    ' of 0.2 give 80.0, rounded to 4 places.
                    If Not ParentPositionCollection Is Nothing AndAlso ParentPositionCollection.Para35Auswerten AndAlso Para35Anteil > 0.0 AndAlso Para35Anteil <= 1.0 Then
                        Return UtilDouble.SetNachkomma(DruckEP * (1 - Para35Anteil), 4)
                    Else
                        Return UtilDouble.SetNachkomma(DruckEP, 4)
                    End If
                Else
                    ' Zuschlagszeile die Null gesetzt werden soll.
                    Return 0.0
                End If
            End If

        End Get
        Set(value As Double)
            ' Discount lines ignore the write. For any other line the value goes straight into
            ' DruckEP, so with a §35 share the getter later returns less than was set (100 set
            ' reads back as 80 at a share of 0.2).
            If Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Rabatt Then Return

            DruckEP = value
            PropertyChanged("MaterialVK")
        End Set
    End Property

    ''' <summary>
    ''' The markup is EK times the multiplier minus one, rounded to 4 places. List-price calculation
    ''' uses Multi, anything else uses MultiZuschlag. For example, EK 10 and a multiplier of 1.3
    ''' give 3.0.
    ''' </summary>
    Public ReadOnly Property MaterialAufschlag() As Double
        Get
            If Kennziffer = "AP" Then
                If Regieauftrag.ListenpreisKalkulation Then
                    Return UtilDouble.SetNachkomma(EK * (Multi - 1), 4)
                Else
                    Return UtilDouble.SetNachkomma(EK * (MultiZuschlag - 1), 4)
                End If
            Else
                ' Zuschlagszeile die Null gesetzt werden soll.
                Return 0.0
            End If
        End Get
    End Property

    Public ReadOnly Property MaterialZuAbschlag() As Double
        Get
            If Kennziffer = "AP" Then
                ' The sale value EK × Multi is rounded to 2 places before the Rabatt factor is
                ' applied. For example, EK 10, Multi 1.3 and Rabatt -0.1 give 13.00 × -0.1 = -1.3.
                Return UtilDouble.SetNachkomma(UtilDouble.SetNachkomma(EK * Multi, 2) * Rabatt, 2)
            Else
                ' Zuschlagszeile die Null gesetzt werden soll.
                Return 0.0
            End If
        End Get
    End Property

    Public ReadOnly Property MaterialZuAbschlagEKAnteil() As Double
        Get
            If Kennziffer = "AP" Then
                ' Applies the discount to the purchase part: EK 10 with Rabatt -0.1 gives 10 × 0.9
                ' = 9.0.
                Return UtilDouble.SetNachkomma(UtilDouble.SetNachkomma(EK, 2) * (1 + Rabatt), 2)
            Else
                ' Zuschlagszeile die Null gesetzt werden soll.
                Return 0.0
            End If
        End Get
    End Property

    Public ReadOnly Property MaterialZuAbschlagAufschlagAnteil() As Double
        Get
            If Kennziffer = "AP" Then
                ' Applies the discount to the markup part: a MaterialAufschlag of 3.0 with Rabatt
                ' -0.1 gives 2.7. This share and the EK share together add up to the discounted
                ' sale value.
                Return UtilDouble.SetNachkomma(UtilDouble.SetNachkomma(MaterialAufschlag, 4) * (1 + Rabatt), 2)
            Else
                ' Zuschlagszeile die Null gesetzt werden soll.
                Return 0.0
            End If
        End Get
    End Property

    Public Property Mareon_LeistungsSchlüssel As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strMareon_LeistungsSchlüssel Else Return Row.Mareon_LeistungsSchlüssel
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then strMareon_LeistungsSchlüssel = value Else Row.Mareon_LeistungsSchlüssel = value
            PropertyChanged("Mareon_LeistungsSchlüssel")
        End Set
    End Property

    Public Property Kupferpreis As Double
        Get
            If objRow Is Nothing OrElse TempMode Then Return dblKupferpreis Else Return Row.Kupferpreis
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse TempMode Then dblKupferpreis = value Else Row.Kupferpreis = value
            PropertyChanged("Kupferpreis")
        End Set
    End Property

    Public Property Provision As Boolean
        Get
            If objRow Is Nothing OrElse TempMode Then Return blnProvision Else Return Row.Provision
        End Get
        Set(value As Boolean)
            If objRow Is Nothing OrElse TempMode Then blnProvision = value Else Row.Provision = value
            PropertyChanged("Provision")
        End Set
    End Property

    ''' <summary>
    ''' Text form of Kennung. The getter ignores TempMode and falls back to the field only when
    ''' there is no row or the row was removed from the DataTable.
    ''' </summary>
    Public Shadows Property KennungString() As String
        Get
            ' Wird für die Property Kennung abgefangen.
            If objRow Is Nothing OrElse PosAusDataTableGelöscht() Then Return strKennungString Else Return Row.KennungString
        End Get
        Set(ByVal value As String)
            Dim setzeKennung As Integer

            ' Reentrancy guard: the Kennung setter writes KennungString back, and this flag stops
            ' that write from parsing the string a second time.
            If blnKennungStringUpdate Then Exit Property
            blnKennungStringUpdate = True

            If value Is Nothing Then value = ""

            ' The text is stored upper-cased, and a null value is stored as "".
            value = value.ToUpper()

            If objRow Is Nothing OrElse TempMode Then
                strKennungString = value
            Else
                Row.KennungString = value
            End If

            ' Only a string that AB_KennungStringCheck accepts produces an integer Kennung. An
            ' invalid string is still stored, and all notifications below are still raised.
            If Not evrovanProjektAuftrag.AB_KennungStringCheck(value, setzeKennung) Then
            Else
                ' Inside a call that comes from the Kennung setter, the integer is already being
                ' written, so only the text is taken here.
                If blnKennungUpdate Then
                Else
                    If objRow Is Nothing OrElse TempMode Then
                        ' Writes the integer directly instead of going through the Kennung setter,
                        ' so no package propagation over the following positions runs on this
                        ' path.
                        intKennung = setzeKennung

                        If evrovanProjektAuftrag.AB_IsPaketAnfang(setzeKennung) Then
                            strPaket = "A" : ' Paketflag und dessen Eigenschaft Paket müssen immer in Abhängigkeit zur Kennung stehen.
                        ElseIf evrovanProjektAuftrag.AB_IsPaketEnde(setzeKennung) Then
                            strPaket = "E"
                        ElseIf Not strPaket = "" Then
                            strPaket = ""
                        End If

                    Else
                        ' In row mode the Langtext_Drucken flag is also derived from the Kennung,
                        ' and it is assigned only when it differs.
                        Row.Kennung = setzeKennung

                        If Not evrovanProjektAuftrag.AB_Pos_LangtextDrucken(setzeKennung) = Row.Langtext_Drucken Then
                            Row.Langtext_Drucken = evrovanProjektAuftrag.AB_Pos_LangtextDrucken(setzeKennung)
                        End If

                        If evrovanProjektAuftrag.AB_IsPaketAnfang(setzeKennung) Then
                            Row.Paket = "A" : ' Paketflag und dessen Eigenschaft Paket müssen immer in Abhängigkeit zur Kennung stehen.
                        ElseIf evrovanProjektAuftrag.AB_IsPaketEnde(setzeKennung) Then
                            Row.Paket = "E"
                        ElseIf Not Row.Paket = "" Then
                            Row.Paket = ""
                        End If

                    End If

                    ' Bit 16 is tested before bit 8, so a Kennung of 24 gives "AA". Without either
                    ' bit the result is "AP".
                    If (setzeKennung And 16) = 16 Then Kennziffer = "AA" Else If (setzeKennung And 8) = 8 Then Kennziffer = "AV" Else Kennziffer = "AP"

                    PropertyChanged("Kennung")
                End If
            End If

            ' Every property that depends on the Kennung bits is notified, so bound views refresh
            ' their colour and package state.
            PropertyChanged("KennungString", True)
            PropertyChanged("EingabeKennungString")
            PropertyChanged("EingabeZeilentyp")
            PropertyChanged("Kennung")

            PropertyChanged("KennungStringAuchGeerbt")
            PropertyChanged("KennungAuchGeerbt")
            PropertyChanged("IsPaketAnfang")
            PropertyChanged("IsPaketEnde")
            PropertyChanged("Alternativ")
            PropertyChanged("Eventual")
            PropertyChanged("Ignorieren")
            PropertyChanged("AnzeigeFarbeBrush")

            blnKennungStringUpdate = False

        End Set
    End Property

    ''' <summary>
    ''' In a valid row, the stored Kennung is returned with bit 16 added for "AA" rows. For example,
    ''' a stored 2 on an "AA" row reads as 18. A missing column value goes through UtilInt.NZ.
    ''' </summary>
    Public Overrides Property Kennung() As Integer
        Get

            ' Bei Kennziffer AA wird die Kennung + 16 geliefert.

            If Not ValidRow() OrElse PosAusDataTableGelöscht() Then
                Return intKennung
            Else

                If Kennziffer = "AA" Then
                    Return UtilInt.NZ(objRow("Kennung")) Or 16
                Else
                    Return UtilInt.NZ(objRow("Kennung"))
                End If

            End If

        End Get
        Set(ByVal value As Integer)
            ' The old package flags are captured before writing. Without them, the code below
            ' could not tell that a position has just stopped being a package start or end.
            Dim isPAnfang As Boolean = Me.IsPaketAnfang
            Dim isPEnde As Boolean = Me.IsPaketEnde

            ' Guard against reentrancy through KennungString, which sets this property again only
            ' through its own path.
            If blnKennungUpdate Then Exit Property
            blnKennungUpdate = True

            ' In Abhängigkeit des Modus Kalkulation oder Bieterbearbeitung, sind im Positionsfeld Kennung die Bitwerte 512 und 1024 klar zudefinieren.
            ' Aufrgund kann jetzt die komplette Kennung im Kernsystem einheitlich abgeleitet und verwendet werden.
            If Not ParentPositionCollection Is Nothing AndAlso ParentPositionCollection.Regieauftrag.GAEB_Modus_Bieter_Bearbeitung Then
                ' In GAEB bidder mode the incoming value is not stored as given. The current
                ' Kennung is kept and only bits 512 and 1024 are added from the value. For
                ' example, current 2 with a value that counts as AB_Pos_F becomes 514.
                Dim neueKennung As Integer = Kennung
                If evrovanProjektAuftrag.AB_Pos_F(value) Then
                    neueKennung = neueKennung Or 512
                End If
                If evrovanProjektAuftrag.AB_OhneBerechnung(value) Then
                    neueKennung = neueKennung Or 1024
                End If
                value = neueKennung
            End If

            ' Unlike most properties, this setter ignores TempMode and writes into the row column
            ' whenever a row exists.
            If objRow Is Nothing Then
                intKennung = value
            Else
                objRow("Kennung") = value
            End If

            PropertyChanged("Kennung", True)
            PropertyChanged("IsPaketAnfang")
            PropertyChanged("IsPaketEnde")
            PropertyChanged("Alternativ")
            PropertyChanged("Eventual")
            PropertyChanged("Ignorieren")

            ' Keeps the text form in step. The KennungString setter then sees blnKennungUpdate and
            ' takes only the text.
            If blnKennungStringUpdate = False Then
                KennungString = evrovanProjektAuftrag.KennungStringAufbauen(value)
            End If

            Dim clsPos As clsKleinteilElementeEntity


            ' hinzugenommen wurde auch Vorgänger ist Paketanfang
            If IsPaketAnfang OrElse isPAnfang = True Then
                IsPaketPos = IsPaketAnfang
                ' Ab der Folgeposition bis zum Paketende sind alle Positionen IsPaketPos

                clsPos = NextPosition
                Do While Not clsPos Is Nothing
                    If IsPaketAnfang Then

                        If clsPos.IsPaketEnde Then
                            clsPos.IsPaketPos = True
                            Exit Do
                        Else
                            clsPos.IsPaketPos = True
                        End If
                    Else
                        clsPos.IsPaketPos = False
                    End If
                    clsPos = clsPos.NextPosition
                Loop

            ElseIf IsPaketEnde Then
                ' A package end belongs to its package. The positions after it lose IsPaketPos
                ' until the next package start or end.
                IsPaketPos = IsPaketEnde
                clsPos = NextPosition
                Do While Not clsPos Is Nothing
                    If clsPos.IsPaketAnfang OrElse clsPos.IsPaketEnde Then
                        Exit Do
                    Else
                        clsPos.IsPaketPos = False
                    End If
                    clsPos = clsPos.NextPosition
                Loop

            Else
                ' hat sich was geändert und Paketende ist Vorgänger
                If isPEnde = True Then

                    ' übernimm IsPaketPos - Status der Vorgängerposition 
                    If Not PrevPosition Is Nothing Then
                        IsPaketPos = CType(PrevPosition, clsKleinteilElementeEntity).IsPaketPos
                    End If


                    ' suche Folgepositionen bis Paketende und bestimme IsPaketPos
                    clsPos = NextPosition
                    Do While Not clsPos Is Nothing
                        If clsPos.IsPaketAnfang OrElse clsPos.IsPaketEnde Then
                            Exit Do
                        Else
                            clsPos.IsPaketPos = IsPaketPos
                        End If
                        clsPos = clsPos.NextPosition
                    Loop

                End If
            End If

            ' The setter clears the guard only after the propagation has finished, so nested
            ' Kennung writes made during the walk are ignored.
            PropertyChanged("AnzeigeFarbeBrush")
            PropertyChanged("KennungString")

            blnKennungUpdate = False

        End Set
    End Property

    ''' <summary>
    ''' Inside a package, the price is the calculated sum of the package start, and the stored value
    ''' is only used outside packages. This assumes PaketAnfang and its KalkDetails are present
    ''' whenever IsPaketPos is set.
    ''' </summary>
    Public Property PaketPreis As Double
        Get
            If IsPaketPos Then
                Return CType(PaketAnfang, clsKleinteilElementeEntity).KalkDetails.Summe
            End If
            If objRow Is Nothing OrElse TempMode Then Return dblPaketPreis Else Return Row.PaketPreis
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing OrElse TempMode Then dblPaketPreis = value Else Row.PaketPreis = value

            PropertyChanged("PaketPreis")
        End Set
    End Property

    ''' <summary>
    ''' The share is stored as a fraction and shown as a percent. Input of 1 or more counts as a
    ''' percent: 20 is stored as 0.2 and 1 as 0.01. Input below 1 is stored as it stands, so 0.5
    ''' reads back as 50.
    ''' </summary>
    Public Property Para35AnteilProzent As Double
        Get
            'In Prozent
            If objRow Is Nothing OrElse TempMode Then Return dblPara35Anteil * 100 Else Return Row.Para35Anteil * 100
        End Get
        Set(value As Double)
            ' Abfang für Rechnungsabschlussverzeichnisse.
            If IsRechAbschlussPosition AndAlso Not value = 0.0 Then Exit Property

            ' IIf returns Object, so this division is late-bound.
            If objRow Is Nothing OrElse TempMode Then dblPara35Anteil = value / IIf(value >= 1, 100, 1) Else Row.Para35Anteil = value / IIf(value >= 1, 100, 1)
            PropertyChanged("Para35AnteilProzent")
            PropertyChanged("Para35Anteil")
            PropertyChanged("Para35AnteilBetrag")
        End Set
    End Property

    ''' <summary>
    ''' Holds the raw §35 fraction. The percent and amount views are notified with it.
    ''' </summary>
    Public Overrides Property Para35Anteil() As Double
        Get
            If objRow Is Nothing OrElse TempMode Then Return MyBase.Para35Anteil Else Return Row.Para35Anteil
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse TempMode Then MyBase.Para35Anteil = value Else Row.Para35Anteil = value
            PropertyChanged("Para35AnteilProzent")
            PropertyChanged("Para35Anteil")
            PropertyChanged("Para35AnteilBetrag")
        End Set
    End Property

    ''' <summary>
    ''' The amount is DruckEP times the percent share. For example, DruckEP 200 at 25 % gives 50.
    ''' </summary>
    Public Property Para35AnteilBetrag As Double
        Get
            Return DruckEP * Para35AnteilProzent / 100.0
        End Get
        Set(value As Double)
            ' Writing divides by DruckEP to get a fraction, so 50 on a DruckEP of 200 gives 0.25,
            ' which the percent setter keeps as 0.25. Nothing is changed while DruckEP is 0.
            If Not DruckEP = 0.0 Then
                Para35AnteilProzent = value / DruckEP
            End If
        End Set
    End Property

    Public Shadows Property Brutto() As Double
        Get
            If objRow Is Nothing OrElse TempMode Then Return dblBrutto Else Return Row.Brutto
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing OrElse TempMode Then dblBrutto = value Else Row.Brutto = value
            PropertyChanged("Brutto")
        End Set
    End Property

    ''' <summary>
    ''' Saves with a new table adapter; the overload below does the actual work.
    ''' </summary>
    Public Overrides Sub SaveChanges()
        Dim tableAdapter As New KleinteilElementeTableAdapter
        SaveChanges(tableAdapter)
    End Sub

    ' Methoden
    Public Overloads Sub SaveChanges(ByVal UseAdapter As KleinteilElementeTableAdapter)
        If Not Row Is Nothing Then
            ' The row is sent only when it is added, modified or deleted. File links and the
            ' heating label are saved in every case.
            If Not Row.RowState = DataRowState.Unchanged Then UseAdapter.Update(Row)
        End If
        SaveChangesDateilinks()
        SaveChangesHeatingLabel()
    End Sub


    ''' <summary>
    ''' Deletes the heating label row and writes the collection's whole PosHLDataTable, so other
    ''' pending heating label changes in that table are saved too. Afterwards the cached label is
    ''' dropped and its dependent properties are notified.
    ''' </summary>
    Public Sub RemoveHeatinglabelDaten()
        If Not Heatinglabel.Row Is Nothing Then
            Dim tadap = New tblKleinteil_Positionen_HLTableAdapters.Kleinteil_Positionen_HLTableAdapter
            Heatinglabel.Row.Delete()
            tadap.Update(ParentPositionCollection.PosHLDataTable)
        End If
        objHeatinglabel = Nothing
        PropertyChanged("Heatinglabel")
        PropertyChanged("InfoIsHeatinglabelRelevant")
    End Sub

    ''' <summary>
    ''' Writes the file-link table shared by the whole parent collection, so link changes of every
    ''' position in it are saved, not just this one. A parent collection must be set.
    ''' </summary>
    Public Sub SaveChangesDateilinks()
        Dim tblAdap = New tblKT_Positionen_DateiLinksTableAdapters.KT_Positionen_DateiLinksTableAdapter

        tblAdap.Update(ParentPositionCollection.PosDateilinksDataTable)
        tblAdap = Nothing
    End Sub

#End Region


End Class
