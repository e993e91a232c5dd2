' Wraps one ArtikelMakros data row for display and editing, with Eingabe properties whose setters
' write to Row, save, and, for quantity, price and labour fields, ask the owning
' clsDaten_ArtikelMakros_Anzeige to refresh its totals. ArtikelDatenLesen loads text, prices and
' labour minutes from the Artikel table, then EigenschaftenLesen splits the VKZ bit field into
' separate type, kind and flag properties. Editing one of those properties runs
' EigenschaftenInSchreiben, which rebuilds VKZ and VKz_String from them and saves. Saving goes
' through the owner, which suppresses it while loading, and the owner's Rows list also supplies
' the neighbours returned by PrevPosition and NextPosition. Option Compare Text makes every string
' comparison here, including property-name and position-type checks, case-insensitive.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Utilities
Imports System.Data

Public Class clsDaten_ArtikelMakros_Row_Anzeige
    Inherits clsDaten_ArtikelMakros_Row_Definition
    Implements IDropable_ArtikelMakroElement

#Region "Daten"
    ''' <summary>
    ''' Plain flag with no logic attached; only its own property reads or writes it.
    ''' </summary>
    Private m_NichtAusDbLöschen As Boolean = False
    Public Property NichtAusDbLöschen() As Boolean
        Get
            Return m_NichtAusDbLöschen
        End Get
        Set(ByVal value As Boolean)
            m_NichtAusDbLöschen = value
        End Set
    End Property
    ''' <summary>
    ''' Calls PropertyChanged once for each public property that reflection finds on the runtime
    ''' type, including inherited ones, so a bound view can refresh every value after bulk changes
    ''' such as CopyFromRow.
    ''' </summary>
    Public Sub AlleProptertiesUpdate()
        Dim objType As Type = Me.GetType()
        Dim properties() As System.Reflection.PropertyInfo
        properties = objType.GetProperties()
        For Each propertyInfo As System.Reflection.PropertyInfo In properties
            PropertyChanged(propertyInfo.Name)
        Next
    End Sub
    Public objclsDaten_ArtikelMakros_Anzeige As clsDaten_ArtikelMakros_Anzeige

    Private m_ParentPosition As clsDaten_ArtikelMakros_Row_Anzeige
    Public Property ParentPosition() As clsDaten_ArtikelMakros_Row_Anzeige
        Get
            Return m_ParentPosition
        End Get
        Set(ByVal value As clsDaten_ArtikelMakros_Row_Anzeige)
            m_ParentPosition = value
        End Set
    End Property
    Private m_PrevPosition As IDropable_ArtikelMakroElement
    ''' <summary>
    ''' The getter ignores m_PrevPosition and looks the row up in the owner's Rows list, so the
    ''' answer follows the current list order: a row at index 3 returns Rows(2), and index 0 or a
    ''' row not in the list (IndexOf gives -1) returns Nothing.
    ''' </summary>
    Public Property PrevPosition() As IDropable_ArtikelMakroElement Implements IDropable_ArtikelMakroElement.PrevPosition
        Get
            Dim i As Int32 = objclsDaten_ArtikelMakros_Anzeige.Rows.IndexOf(Me)
            If i > 0 Then
                Return objclsDaten_ArtikelMakros_Anzeige.Rows(i - 1)
            Else
                Return Nothing
            End If

        End Get
        Set(ByVal value As IDropable_ArtikelMakroElement)
            m_PrevPosition = value
        End Set
    End Property
    Private m_NextPosition As IDropable_ArtikelMakroElement
    ''' <summary>
    ''' Derived from the owner's Rows list like PrevPosition: with 5 rows, the row at index 4
    ''' returns Nothing and index 2 returns Rows(3).
    ''' </summary>
    Public Property NextPosition() As IDropable_ArtikelMakroElement Implements IDropable_ArtikelMakroElement.NextPosition
        Get
            Dim i As Int32 = objclsDaten_ArtikelMakros_Anzeige.Rows.IndexOf(Me)
            If i < objclsDaten_ArtikelMakros_Anzeige.Rows.Count - 1 Then
                Return objclsDaten_ArtikelMakros_Anzeige.Rows(i + 1)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As IDropable_ArtikelMakroElement)
            m_NextPosition = value
        End Set
    End Property

    ''' <summary>
    ''' Reads 0 when no Row is attached; the setter needs a Row and an owner, because it saves and
    ''' then lets the owner recompute its totals from the new quantity.
    ''' </summary>
    Public Property EingabeMenge() As Double
        Get
            If Not Row Is Nothing Then
                Return UtilDouble.NZ(Row.Menge, 0)
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            Row.Menge = UtilDouble.NZ(value, "")
            PropertyChanged("EingabeMenge")
            Speichern()
            objclsDaten_ArtikelMakros_Anzeige.SummenAkt()
        End Set
    End Property
    Public Property EingabeArtikelNr() As String
        Get
            If Not Row Is Nothing Then
                Return UtilString.NZ(Row.ArtikelNr, "")
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            Row.ArtikelNr = UtilString.NZ(value, "")
            PropertyChanged("EingabeArtikelNr")
        End Set
    End Property
    ''' <summary>
    ''' Shares Row.ArtikelNr with EingabeArtikelNr, so the setter raises change notices for both
    ''' names to keep bindings on either property current.
    ''' </summary>
    Public Overrides Property ArtikelNr() As String
        Get
            If Not Row Is Nothing Then
                Return UtilString.NZ(Row.ArtikelNr, "")
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            Row.ArtikelNr = UtilString.NZ(value, "")
            PropertyChanged("ArtikelNr")
            PropertyChanged("EingabeArtikelNr")
        End Set
    End Property
    Public Overrides Property ZeilenNummer() As Int32
        Get
            If Not Row Is Nothing Then
                Return UtilInt.NZ(Row.ZeilenNummer, 0)
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Int32)
            Row.ZeilenNummer = UtilInt.NZ(value, "")
            PropertyChanged("ZeilenNummer")
        End Set
    End Property
    Private m_IsSelektiert As Boolean
    ''' <summary>
    ''' Only selecting (True) moves the owner to this row through SpringeInZeile, and only when the
    ''' owner and its SelectedItemList exist; clearing the flag only raises the notice.
    ''' </summary>
    Public Property IsSelektiert() As Boolean
        Get
            Return m_IsSelektiert
        End Get
        Set(ByVal value As Boolean)
            m_IsSelektiert = value
            If value = True AndAlso Not objclsDaten_ArtikelMakros_Anzeige Is Nothing AndAlso Not objclsDaten_ArtikelMakros_Anzeige.SelectedItemList Is Nothing Then
                objclsDaten_ArtikelMakros_Anzeige.SpringeInZeile(Me, False)
            End If
            PropertyChanged("IsSelektiert")
        End Set
    End Property

    Private m_PositionsTyp As String
    ''' <summary>
    ''' This and the flag properties below feed EigenschaftenInSchreiben, so a single change
    ''' rewrites VKZ, VKz_String and saves, except while EigenschaftenLesen is filling them.
    ''' </summary>
    Public Property PositionsTyp_String() As String
        Get
            Return m_PositionsTyp
        End Get
        Set(ByVal value As String)
            m_PositionsTyp = value
            EigenschaftenInSchreiben()
            PropertyChanged("PositionsTyp_String")
        End Set
    End Property
    Private m_PositionsArt As String
    Public Property PositionsArt_String() As String
        Get
            Return m_PositionsArt
        End Get
        Set(ByVal value As String)
            m_PositionsArt = value
            EigenschaftenInSchreiben()
            PropertyChanged("PositionsArt_String")
        End Set
    End Property
    Private m_Ignorieren As Boolean
    Public Property Ignorieren() As Boolean
        Get
            Return m_Ignorieren
        End Get
        Set(ByVal value As Boolean)
            m_Ignorieren = value
            EigenschaftenInSchreiben()
            PropertyChanged("Ignorieren")
        End Set
    End Property
    Private m_FixPreis As Boolean
    Public Property FixPreis() As Boolean
        Get
            Return m_FixPreis
        End Get
        Set(ByVal value As Boolean)
            m_FixPreis = value
            EigenschaftenInSchreiben()
            PropertyChanged("FixPreis")
        End Set
    End Property
    Private m_PauschalPreis As Boolean
    Public Property PauschalPreis() As Boolean
        Get
            Return m_PauschalPreis
        End Get
        Set(ByVal value As Boolean)
            m_PauschalPreis = value
            EigenschaftenInSchreiben()
            PropertyChanged("PauschalPreis")
        End Set
    End Property
    Private m_OhneBrechnung As Boolean
    Public Property OhneBrechnung() As Boolean
        Get
            Return m_OhneBrechnung
        End Get
        Set(ByVal value As Boolean)
            m_OhneBrechnung = value
            EigenschaftenInSchreiben()
            PropertyChanged("OhneBrechnung")
        End Set
    End Property
    Private m_OhneEinzelArtikel As Boolean
    Public Property OhneEinzelArtikel() As Boolean
        Get
            Return m_OhneEinzelArtikel
        End Get
        Set(ByVal value As Boolean)
            m_OhneEinzelArtikel = value
            EigenschaftenInSchreiben()
            PropertyChanged("OhneEinzelArtikel")
        End Set
    End Property
    Private m_LangText As Boolean
    Public Property LangText() As Boolean
        Get
            Return m_LangText
        End Get
        Set(ByVal value As Boolean)
            m_LangText = value
            EigenschaftenInSchreiben()
            PropertyChanged("LangText")
        End Set
    End Property
    Private m_EinzelpreiseAusgeben As Boolean
    ''' <summary>
    ''' Unlike the other flag setters, this one calls Speichern directly instead of
    ''' EigenschaftenInSchreiben, so setting it alone does not rebuild VKZ.
    ''' </summary>
    Public Property EinzelpreiseAusgeben() As Boolean
        Get
            Return m_EinzelpreiseAusgeben
        End Get
        Set(ByVal value As Boolean)
            m_EinzelpreiseAusgeben = value
            Speichern()
            PropertyChanged("EinzelpreiseAusgeben")
        End Set
    End Property
    Private m_ArtikelNichtOK As Boolean = False
    Public Property ArtikelNichtOK() As Boolean
        Get
            Return m_ArtikelNichtOK
        End Get
        Set(ByVal value As Boolean)
            m_ArtikelNichtOK = value
            PropertyChanged("ArtikelNichtOK")
        End Set
    End Property
    Private m_LohnMinuten As Double = 0
    Public Property LohnMinuten() As Double
        Get
            Return m_LohnMinuten
        End Get
        Set(ByVal value As Double)
            m_LohnMinuten = value
            PropertyChanged("LohnMinuten")
        End Set
    End Property
    Private m_EigeneLohnMinuten As Double = 0
    Public Property EigeneLohnMinuten() As Double
        Get
            Return m_EigeneLohnMinuten
        End Get
        Set(ByVal value As Double)
            m_EigeneLohnMinuten = value
            PropertyChanged("EigeneLohnMinuten")
        End Set
    End Property

    ''' <summary>
    ''' Row.VKz_String is written first, even if the check fails. A non-empty text is passed with a
    ''' working copy of VKZ to AB_KennungStringCheck, and whatever wkVKZ holds afterwards goes back
    ''' to VKZ. Only on success is the row saved and the flags read again. An empty text sets VKZ to
    ''' 0, so after EigenschaftenLesen the row is a normal Position with every flag False.
    ''' </summary>
    Public Property EingabeSteuerung() As String
        Get
            If Not Row Is Nothing Then
                Return UtilString.NZ(Row.VKz_String, "")
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            Row.VKz_String = UtilString.NZ(value, "")
            PropertyChanged("EingabeSteuerung")
            If Not UtilString.IsStringLeer(value) Then
                Dim wkVKZ As Int32 = VKZ
                Dim KennungOK As Boolean = evrovanProjektauftrag.AB_KennungStringCheck(value, wkVKZ)
                VKZ = wkVKZ
                If KennungOK Then
                    Speichern()
                    EigenschaftenLesen()
                End If
            Else
                VKZ = 0
                Speichern()
                EigenschaftenLesen()
            End If
        End Set
    End Property
    ''' <summary>
    ''' A manual article, or any row with a manual VK set, shows Row.VK_Manuell; any other row shows
    ''' the catalog VK. The setter stores the value as the manual VK, saves and refreshes the
    ''' owner's totals.
    ''' </summary>
    Public Property EingabeVK_Manuell() As Double
        Get
            If Not Row Is Nothing Then
                If IsManuellerArtikel OrElse Not UtilDouble.NumLeer(Row.VK_Manuell) Then
                    Return UtilDouble.NZ(Row.VK_Manuell, 0)
                Else
                    Return UtilDouble.NZ(VK, 0)
                End If
            Else
                Return 0
            End If

        End Get
        Set(ByVal value As Double)
            Row.VK_Manuell = UtilDouble.NZ(value, 0)
            PropertyChanged("EingabeVK_Manuell")
            Speichern()
            objclsDaten_ArtikelMakros_Anzeige.SummenAkt()
        End Set
    End Property
    ''' <summary>
    ''' Manual articles show Row.Text_Manuell. Other rows show ArtikelTextAnzeigen, which itself
    ''' prefers Text_Manuell when one is set and otherwise gives the text loaded from the Artikel
    ''' table.
    ''' </summary>
    Public Property EingabeText_Manuell() As String
        Get
            If Not Row Is Nothing Then
                If IsManuellerArtikel Then
                    Return UtilString.NZ(Row.Text_Manuell, "")
                Else
                    Return UtilString.NZ(ArtikelTextAnzeigen, "")
                End If
            Else
                Return ""
            End If

        End Get
        Set(ByVal value As String)
            Row.Text_Manuell = UtilString.NZ(value, "")
            PropertyChanged("EingabeText_Manuell")
            Speichern()
        End Set
    End Property
    Public Property EingabeLohnminuten_Manuell() As Double
        Get
            If Not (Row Is Nothing) Then
                Return UtilDouble.NZ(Row.LohnMinuten_Manuell, 0)
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Double)
            Row.LohnMinuten_Manuell = UtilDouble.NZ(Value, 0)
            PropertyChanged("EingabeLohnminuten_Manuell")
            Speichern()
            objclsDaten_ArtikelMakros_Anzeige.SummenAkt()
        End Set
    End Property
    Public Property EingabeLohnminuten_Ignorieren() As Boolean
        Get
            If Not (Row Is Nothing) Then
                Return UtilBool.NZ(Row.LohnMinuten_Ignorieren, False)
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            Row.LohnMinuten_Ignorieren = UtilBool.NZ(Value, False)
            PropertyChanged("EingabeLohnminuten_Ignorieren")
            Speichern()
            objclsDaten_ArtikelMakros_Anzeige.SummenAkt()
        End Set
    End Property

    Private m_VK As Double = 0
    ''' <summary>
    ''' Same rule as EingabeVK_Manuell without the Row null check. The setter only stores the
    ''' catalog value, so assigning VK does not change the result while a manual VK is present.
    ''' </summary>
    Public Property VK() As Double
        Get
            If IsManuellerArtikel OrElse Not UtilDouble.NumLeer(Row.VK_Manuell) Then
                Return Row.VK_Manuell
            Else
                Return m_VK
            End If
        End Get
        Set(ByVal value As Double)
            m_VK = value
            PropertyChanged("VK")
        End Set
    End Property
    Private m_EK As Double = 0
    Public Property EK() As Double
        Get
            Return m_EK
        End Get
        Set(ByVal value As Double)
            m_EK = value
            PropertyChanged("EK")
        End Set
    End Property
    ''' <summary>
    ''' Colour name for the price cell: White when no manual VK is set, LightGreen when one
    ''' overrides the catalog price.
    ''' </summary>
    Public ReadOnly Property Hintergrund_VK() As String
        Get
            If UtilDouble.NumLeer(Row.VK_Manuell) Then
                Return "White"
            Else
                Return "LightGreen"
            End If
        End Get
    End Property
    ''' <summary>
    ''' Purchase prices are shown only when the global setting allows it and the user holds the EK
    ''' access right; ArtikelDatenLesen stores EK as 0 otherwise.
    ''' </summary>
    Public ReadOnly Property EK_Sichtbar() As Boolean
        Get
            Return VorgabenVerwalten.globalVorgaben().EKPreiseAnzeigen And ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.EK)
        End Get
    End Property

    ''' <summary>
    ''' An Ident that is neither empty nor -99 is looked up in Artikel by Nummer. If found, the
    ''' three texts are joined with ", ", EK is kept only when visible, and VK is Brutto per unit:
    ''' Brutto 12 with PreisPer 4 gives 3, while PreisPer 0 or 1 leaves 12. If not found, the values
    ''' are cleared and ArtikelNichtOK is set. An empty Ident also sets ArtikelNichtOK, a manual -99
    ''' clears it, and every path ends by re-deriving the flags from VKZ.
    ''' </summary>
    Public Sub ArtikelDatenLesen()
        If Not UtilInt.NumLeer(Me.Ident()) AndAlso Not Ident() = -99 Then
            Dim dt As DataTable = Artikel_GlobalVar.SqlConnector.GetData("Select isnull(EK,0) as EK,isnull(Brutto,0) as Brutto, Text1,Text2,Text3,isnull(Lohnminuten,0) as Lohnminuten,isnull(EigeneLohnminuten,0) as EigeneLohnminuten, isnull(PreisPer,0) as PreisPer From Artikel WHERE Nummer=" & Ident)
            Dim Artikeltext As String = ""
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ArtikelTextAnzeigen = UtilString.NZ(dt.Rows(0)("Text1")) & ", " & UtilString.NZ(dt.Rows(0)("Text2")) & ", " & UtilString.NZ(dt.Rows(0)("Text3"))
                If EK_Sichtbar Then
                    EK = UtilDouble.NZ(dt.Rows(0)("EK"))
                Else
                    EK = 0
                End If
                LohnMinuten = UtilDouble.NZ(dt.Rows(0)("LohnMinuten"))
                EigeneLohnMinuten = UtilDouble.NZ(dt.Rows(0)("EigeneLohnMinuten"))
                ArtikelNichtOK = False
                If UtilInt.NZ(dt.Rows(0)("PreisPer")) > 1 Then
                    VK = UtilDouble.NZ(dt.Rows(0)("Brutto")) / UtilInt.NZ(dt.Rows(0)("PreisPer"))
                Else
                    VK = UtilDouble.NZ(dt.Rows(0)("Brutto"))
                End If
            Else
                ArtikelTextAnzeigen = ""
                LohnMinuten = 0
                EigeneLohnMinuten = 0
                VK = 0
                ArtikelNichtOK = True
            End If
        Else
            If Not Ident() = -99 Then
                ArtikelNichtOK = True
            Else
                ArtikelNichtOK = False
            End If
        End If
        EigenschaftenLesen()
    End Sub


    Private m_VKz_String_HatFocus As Boolean
    Public Property VKz_String_HatFocus() As Boolean
        Get
            Return m_VKz_String_HatFocus
        End Get
        Set(ByVal value As Boolean)
            m_VKz_String_HatFocus = value
        End Set
    End Property
    ''' <summary>
    ''' Ident -99 marks a manually entered position with no Artikel record; this property and
    ''' IsManuellerArtikel are exact opposites.
    ''' </summary>
    Public ReadOnly Property IsNormalerArtikel() As Boolean
        Get
            Return Not UtilInt.NZ(Row.Ident) = -99
        End Get
    End Property
    ''' <summary>
    ''' Editing requires a manual position whose Kennung is not 100.
    ''' </summary>
    Public ReadOnly Property BearbeitungZugelassen() As Boolean
        Get
            Return UtilInt.NZ(Row.Ident) = -99 And Not UtilInt.NZ(Row.Kennung, 0) = 100
        End Get
    End Property
    Public ReadOnly Property IsManuellerArtikel() As Boolean
        Get
            Return UtilInt.NZ(Row.Ident) = -99
        End Get
    End Property
    Private m_ArtikelTextAnzeigen As String
    ''' <summary>
    ''' A non-empty Row.Text_Manuell always wins over the stored article text, so the setter's value
    ''' is hidden while a manual text exists.
    ''' </summary>
    Public Property ArtikelTextAnzeigen() As String
        Get
            If UtilString.IsStringLeer(Row.Text_Manuell) Then
                Return m_ArtikelTextAnzeigen
            Else
                Return Row.Text_Manuell
            End If
        End Get
        Set(ByVal value As String)
            m_ArtikelTextAnzeigen = value
            PropertyChanged("ArtikelTextAnzeigen")
        End Set
    End Property

    ''' <summary>
    ''' Guard raised while EigenschaftenLesen assigns the flag properties. Without it, the first
    ''' assignment would rebuild VKZ from the half-filled properties and wipe the remaining bits
    ''' before they were read.
    ''' </summary>
    Private Property BeimEigenschaftenLesen As Boolean = False

    ''' <summary>
    ''' Decodes VKZ with bit masks. Standort takes precedence over Gruppe for the position type, and
    ''' Titel over Vermerk for the kind; with neither bit set they default to Position and normal.
    ''' Each remaining flag is True when its bit is set.
    ''' </summary>
    Private Sub EigenschaftenLesen()
        BeimEigenschaftenLesen = True
        PositionsTyp_String = IDpositionstypen.Position
        If (VKZ And IDKennung.Standort) <> 0 Then
            PositionsTyp_String = IDpositionstypen.Standort
        ElseIf (VKZ And IDKennung.Gruppe) <> 0 Then
            PositionsTyp_String = IDpositionstypen.Gruppe
        End If
        PositionsArt_String = IDpositionsarten.normal
        If (VKZ And IDKennung.Titel) <> 0 Then
            PositionsArt_String = IDpositionsarten.Titel
        ElseIf (VKZ And IDKennung.Vermerk) <> 0 Then
            PositionsArt_String = IDpositionsarten.Vermerk
        End If
        Ignorieren = ((VKZ And IDKennung.IgnorierKz) <> 0)
        EinzelpreiseAusgeben = ((VKZ And IDKennung.EinzelpreiseAusgeben) <> 0)
        FixPreis = ((VKZ And IDKennung.FixPreis) <> 0)
        OhneBrechnung = ((VKZ And IDKennung.OhneBrechnung) <> 0)
        OhneEinzelArtikel = ((VKZ And IDKennung.OhneEinzelArtikel) <> 0)
        PauschalPreis = ((VKZ And IDKennung.PauschalPreis) <> 0)
        LangText = ((VKZ And IDKennung.LangText) <> 0)
        BeimEigenschaftenLesen = False

    End Sub
    ''' <summary>
    ''' Skipped while EigenschaftenLesen runs. Otherwise each property adds its IDKennung value once
    ''' (the If gives 1 or 0): a Gruppe row with FixPreis set gives IDKennung.Gruppe +
    ''' IDKennung.FixPreis. The type and kind strings can match only one value each, so
    ''' Standort/Gruppe and Titel/Vermerk never add together. The text form is built from the same
    ''' number before both are stored and saved.
    ''' </summary>
    Private Sub EigenschaftenInSchreiben()
        If BeimEigenschaftenLesen Then Exit Sub
        Dim wkVKZ As Int32 = Math.Abs(If(PositionsTyp_String = IDpositionstypen.Standort, 1, 0)) * IDKennung.Standort _
                + Math.Abs(If(PositionsTyp_String = IDpositionstypen.Gruppe, 1, 0)) * IDKennung.Gruppe _
                + Math.Abs(If(PositionsArt_String = IDpositionsarten.Titel, 1, 0)) * IDKennung.Titel _
                + Math.Abs(If(PositionsArt_String = IDpositionsarten.Vermerk, 1, 0)) * IDKennung.Vermerk _
                + Math.Abs(If(EinzelpreiseAusgeben = True, 1, 0)) * IDKennung.EinzelpreiseAusgeben _
                + Math.Abs(If(FixPreis = True, 1, 0)) * IDKennung.FixPreis _
                + Math.Abs(If(OhneBrechnung = True, 1, 0)) * IDKennung.OhneBrechnung _
                + Math.Abs(If(OhneEinzelArtikel = True, 1, 0)) * IDKennung.OhneEinzelArtikel _
                + Math.Abs(If(PauschalPreis = True, 1, 0)) * IDKennung.PauschalPreis _
                + Math.Abs(If(LangText = True, 1, 0)) * IDKennung.LangText _
                + Math.Abs(If(Ignorieren = True, 1, 0)) * IDKennung.IgnorierKz
        Dim wkString As String = evrovanProjektauftrag.KennungStringAufbauen(wkVKZ)
        VKZ = wkVKZ
        VKz_String = wkString
        Speichern()
    End Sub
    ''' <summary>
    ''' Without an owner nothing is saved, and while the owner's beimLaden is set saving is skipped,
    ''' so loading and the property cascades it triggers do not write back.
    ''' </summary>
    Public Overrides Sub Speichern()
        If Not objclsDaten_ArtikelMakros_Anzeige Is Nothing Then
            If objclsDaten_ArtikelMakros_Anzeige.beimLaden Then Exit Sub
            Call MyBase.Speichern()
        End If
    End Sub

    ''' <summary>
    ''' Only property names that also exist on clsDaten_ArtikelMakros_Row_Definition are copied, so
    ''' display-only members of this class stay untouched. Row, RowIsBesetzt and ID are skipped
    ''' unless RowKopieren is set, in which case reaching the Row property copies it and ends the
    ''' inner scan for the current destination property. String, Double, integer and Boolean values
    ''' go through the matching NZ helper with an empty or zero default first. Any exception is
    ''' shown in a message box and not passed on.
    ''' </summary>
    Public Sub CopyFromRow(ByVal Source As clsDaten_ArtikelMakros_Row_Anzeige, Optional ByVal RowKopieren As Boolean = False)
        Dim myRow As New clsDaten_ArtikelMakros_Row_Definition
        Dim objTypeDestination As Type = myRow.GetType
        Dim objTypeSource As Type = Source.GetType
        Try

            Dim propertyInfoModelList() As System.Reflection.PropertyInfo = objTypeDestination.GetProperties()

            For Each propertyInfoModel As System.Reflection.PropertyInfo In propertyInfoModelList
                Dim propertyInfoList() As System.Reflection.PropertyInfo = objTypeSource.GetProperties()
                For Each propertyInfo As System.Reflection.PropertyInfo In propertyInfoList
                    If RowKopieren AndAlso propertyInfo.Name = "Row" Then
                        Me.Set_Property(propertyInfo.Name, propertyInfo.GetValue(Source, Nothing))
                        Exit For
                    Else
                        If propertyInfoModel.Name = propertyInfo.Name And Not propertyInfo.Name = "Row" And Not propertyInfo.Name = "RowIsBesetzt" And Not propertyInfo.Name = "ID" Then
                            If propertyInfo.PropertyType.Name = "String" Then
                                Me.Set_Property(propertyInfo.Name, UtilString.NZ(propertyInfo.GetValue(Source, Nothing), ""))
                            ElseIf propertyInfo.PropertyType.Name = "Double" Then
                                Me.Set_Property(propertyInfo.Name, UtilDouble.NZ(propertyInfo.GetValue(Source, Nothing), 0))
                            ElseIf propertyInfo.PropertyType.Name = "Int32" Or propertyInfo.PropertyType.Name = "Int16" Then
                                Me.Set_Property(propertyInfo.Name, UtilInt.NZ(propertyInfo.GetValue(Source, Nothing), 0))
                            ElseIf propertyInfo.PropertyType.Name = "Short" Then
                                Me.Set_Property(propertyInfo.Name, UtilInt.NZ(propertyInfo.GetValue(Source, Nothing), 0))
                            ElseIf propertyInfo.PropertyType.Name = "Boolean" Then
                                Me.Set_Property(propertyInfo.Name, UtilBool.NZ(propertyInfo.GetValue(Source, Nothing), False))
                            Else
                                Me.Set_Property(propertyInfo.Name, propertyInfo.GetValue(Source, Nothing))
                            End If
                        End If
                    End If
                Next
            Next
        Catch err As Exception
            MsgBox(err.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Row and objTableAdapter are set here as well as in the base constructor. The owner must be
    ''' assigned before ArtikelDatenLesen, because the flag cascade it ends with reaches Speichern,
    ''' which checks the owner and its beimLaden state.
    ''' </summary>
    Public Sub New(ByVal R As ArtikelMakros.ArtikelMakrosRow, ByVal objclsDaten_ArtikelMakros_Anzeige As clsDaten_ArtikelMakros_Anzeige, ByVal objTableAdapter As Quatero.Artikel.Daten.ArtikelMakrosTableAdapters.ArtikelMakrosTableAdapter)
        MyBase.New(R, objTableAdapter)
        Row = R
        Me.objclsDaten_ArtikelMakros_Anzeige = objclsDaten_ArtikelMakros_Anzeige
        Me.objTableAdapter = objTableAdapter
        ArtikelDatenLesen()
    End Sub
    ''' <summary>
    ''' Creates an instance with no data row, owner or table adapter by chaining to the main
    ''' constructor, so ArtikelDatenLesen still runs.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing, Nothing)
    End Sub

#End Region

End Class
