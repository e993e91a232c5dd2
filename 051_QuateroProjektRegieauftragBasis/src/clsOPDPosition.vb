' Holds one line of an import/export list that mirrors a project or regie position: article
' identity (HKZ plus article number), quantity, unit and text. Data enters through the
' constructors or CopyFrom, which read a clsBaseProjektRegiePosition or another clsOPDPosition. It
' leaves through CopyTo, which reloads the article on the target position and then overwrites its
' quantity and unit. Setting HKZ, ArtikelNummer or Menge updates the bit flags in InfoFlag, and
' HatFehler and HatWarnungen are read from those flags for the list display. Option Compare Text
' makes every string comparison here case-insensitive.
Option Compare Text

Imports Quatero.Basis.DataSets.tblSpeicher
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel
Imports Quatero.Basis.Nummernkreise
Imports Quatero.Basis.Vorgaben
Imports Quatero.Projekt.Vorgaben
Imports Quatero.Common
Imports System.Windows.Media
Imports Quatero.Basis
Imports System.IO
Imports Quatero.Basis.DataSets
Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Daten.Sätze

Public Class clsOPDPosition
    Inherits clsBaseImportExportSatz

    'Member für die Anzeige fehlerhafter Zeilen in der Liste
    Public Property AnzeigeFarbe As Brush = Nothing
    Public ReadOnly Property ToolTipText As String = ""
    Public Property IsPublic As Boolean

    ''' <summary>
    ''' Left empty, so a search result passed here changes nothing on this line.
    ''' </summary>
    Public Overrides Sub ReadFromArtikel(objSource As ArtikelSuchSatz, Unterartikel As Collection,
                                         Dateilinks As Collection, Rohstoffe As Collection, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)

    End Sub
    Public Overrides Function CanCopyFrom(Src As clsBasePosition) As Boolean
        If Src IsNot Nothing Then Return True
        If TypeOf (Src) Is clsOPDPosition Then Return True
        Return MyBase.CanCopyFrom(Src)
    End Function

    ''' <summary>
    ''' A project position is mapped field by field and remembered as AuftragPosition. Another
    ''' clsOPDPosition is copied as it stands. Any other type leaves this line unchanged.
    ''' </summary>
    Public Overrides Sub CopyFrom(P As clsBasePosition)
        Dim objPosition = TryCast(P, clsBaseProjektRegiePosition)
        If objPosition IsNot Nothing Then
            AuftragPosition = P

            HKZ = objPosition.HKZ
            ' The project's order number becomes the article number. The setter re-runs the
            ' identity check, so NichtGueltigeID is cleared once HKZ or the number is non-empty.
            ArtikelNummer = objPosition.BestellNummer
            Menge = objPosition.AktAnzeigeMengeAusmultipliziert
            VKz = ""
            ' A space goes in only before a non-blank part. For example, Kurz1 "Rohr", Kurz2 ""
            ' and Kurz3 "DN50" give "Rohr DN50". Because the setter marks the text as read, no
            ' article lookup replaces it later.
            ArtikelText = objPosition.Kurz1 & IIf(objPosition.Kurz2.Trim <> "", " ", "") & objPosition.Kurz2 _
            & IIf(objPosition.Kurz3.Trim <> "", " ", "") & objPosition.Kurz3
            MengenEinheit = objPosition.Einheit
        Else
            If TypeOf P Is clsOPDPosition Then
                With TryCast(P, clsOPDPosition)
                    HKZ = .HKZ
                    ArtikelNummer = .ArtikelNummer
                    Menge = .Menge
                    VKz = .VKz
                    ' Reading the source's ArtikelText can start that source's own lazy article
                    ' search.
                    ArtikelText = .ArtikelText
                    MengenEinheit = .MengenEinheit
                End With
            End If
        End If
    End Sub
    Public Overrides Function CanCopyTo(Dest As clsBasePosition) As Boolean
        If TypeOf (Dest) Is clsBaseProjektRegiePosition Then Return True
        Return MyBase.CanCopyTo(Dest)
    End Function

    ''' <summary>
    ''' Mirrors CopyFrom. The target first reloads its article from HKZ and the article number, and
    ''' this line's quantity and unit are written afterwards so the reload cannot overwrite them.
    ''' </summary>
    Public Overrides Sub CopyTo(P As clsBasePosition)
        Dim objPosition = TryCast(P, clsBaseProjektRegiePosition)
        If objPosition IsNot Nothing Then
            objPosition.ReadFromArtikelAlleHändler(HKZ, ArtikelNummer, True, True, True)
            ' Keeps the article number as the order number when the reload left none.
            If objPosition.BestellNummer = "" Then objPosition.BestellNummer = ArtikelNummer
            objPosition.Menge = Menge
            objPosition.Einheit = MengenEinheit

            AuftragPosition = P
        Else
            If TypeOf P Is clsOPDPosition Then
                With TryCast(P, clsOPDPosition)
                    .HKZ = HKZ
                    .ArtikelNummer = ArtikelNummer
                    .Menge = Menge
                    .VKz = VKz
                    .ArtikelText = ArtikelText
                End With
            End If
        End If
    End Sub

#Region "PropertyChanged-Auslösende Eigenschaften"
    Private strMengenEinheit As String = ""
    Public Overridable Property MengenEinheit As String
        Get
            Return strMengenEinheit
        End Get
        Set(value As String)
            strMengenEinheit = value
            PropertyChanged("MengenEinheit")
        End Set
    End Property

    Private strKennung As String = ""
    Public Property Kennung As String
        Get
            Return strKennung
        End Get
        Set(value As String)
            strKennung = value
            PropertyChanged("Kennung")
        End Set
    End Property

    Private strHerstellerNr As String = ""
    Public Property HerstellerNr As String
        Get
            Return strHerstellerNr
        End Get
        Set(value As String)
            strHerstellerNr = value
            PropertyChanged("HerstellerNr")
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Set once the text has been looked up or assigned. After that, ArtikelText never searches
    ''' again.
    ''' </summary>
    Private blnArtikelGelesen As Boolean = False
    Public Function ArtikelGelesen() As Boolean
        Return blnArtikelGelesen
    End Function

    ''' <summary>
    ''' Runs an exact order-number search for one dealer code. A hit counts only if the returned
    ''' record has the same HKZ and order number, and the search term is trimmed before use.
    ''' </summary>
    Public Shared Function ArtikelBestellNrSuchen(HKZ As String, BestNr As String, LangtextLesen As Boolean,
                                                  AlleHKZFallsNichtGefunden As Boolean, Preisgruppe As String) As ArtikelSuchSatz
        Dim objSuche As New Suche
        With objSuche
            .AufrufVonModul = Artikel.Daten.ArtikelSuchenStored.eAufrufModule.Projekt
            .HKZ = HKZ
            .SuchIndex = Artikel.Daten.ArtikelSuche.SuchIndexe.cnstBestellNrSuche
            .LangTextLesen = LangtextLesen
            .Suchbegriff = BestNr.Trim
            .Suchart = Artikel.Daten.ArtikelSuchenStored.enumSuchRichtung.Exakt
            .PreisPerBeruecksichtigen = True
            .PreisGruppe = Preisgruppe
            .StartSatzSuche(False)
        End With

        If objSuche.ArtikelSatz IsNot Nothing AndAlso objSuche.AnzahlSaetze > 0 AndAlso
        objSuche.ArtikelSatz.HKZ = HKZ AndAlso objSuche.ArtikelSatz.BestellNr = BestNr Then
            Return objSuche.ArtikelSatz
        Else
            ' Fallback: each dealer in the dealer table is searched in table order, and the first
            ' hit is returned. The recursive call passes False, so it goes at most one level deep,
            ' and it passes an empty price group.
            If AlleHKZFallsNichtGefunden Then
                Dim daHändler As New DataSets.tblHaendlerTableAdapters.HändlerTableAdapter
                Dim dtHändler As DataSets.tblHaendler.HändlerDataTable = daHändler.GetData
                For Each drHändler As DataSets.tblHaendler.HändlerRow In dtHändler
                    Dim objresult = ArtikelBestellNrSuchen(drHändler.Nummer, BestNr, LangtextLesen, False, "")
                    If objresult IsNot Nothing Then Return objresult
                Next
            End If
            Return Nothing
        End If
    End Function

    Private intInfoFlag As Integer = 0
    Public Overridable Property InfoFlag As Integer
        Get
            Return intInfoFlag
        End Get
        Set(value As Integer)
            ' Each dependent property is notified as well, so the list refreshes its error and
            ' warning display whenever a flag changes.
            intInfoFlag = value
            PropertyChanged("InfoFlag", False)
            PropertyChanged("HatWarnungen", False)
            PropertyChanged("WarnungenToolTip", False)
            PropertyChanged("HatFehler", False)
            PropertyChanged("FehlerToolTip", False)
        End Set
    End Property

    Public Overrides ReadOnly Property HatWarnungen As Boolean
        Get
            ' A warning needs no error to be present, plus either a zero quantity or an InfoFlag
            ' exactly equal to NichtGueltigeMenge. This is an equality test, not a bit test, so it
            ' fails once any other flag is also set.
            If Not HatFehler AndAlso (InfoFlag = eFehlerQuelle.NichtGueltigeMenge OrElse Menge = 0) Then Return True
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property HatFehler As Boolean
        Get
            ' Any set bit of ArtikelUngueltig or NichtGueltigeID counts as an error.
            If (InfoFlag And (eFehlerQuelle.ArtikelUngueltig Or eFehlerQuelle.NichtGueltigeID)) Then Return True
            Return False
        End Get
    End Property

    Private strArtikelText As String = ""
    Public Overridable Property ArtikelText As String
        Get
            ' The search runs only when both HKZ and the article number are filled. Until then,
            ' the getter returns the stored text and tries again on the next read.
            If Not blnArtikelGelesen Then
                If ArtikelNummer <> "" AndAlso HKZ <> "" Then
                    Dim objArtikel = ArtikelBestellNrSuchen(HKZ, ArtikelNummer, False, True, "")

                    If objArtikel IsNot Nothing Then
                        ' The three text parts are joined with spaces and cut to 80 characters.
                        strArtikelText = Left(objArtikel.Text1 & " " & objArtikel.Text2 & " " & objArtikel.Text3, 80)
                        ' The bit is tested before it is subtracted, so the subtraction cannot
                        ' touch other flags.
                        If (InfoFlag And eFehlerQuelle.ArtikelUngueltig) = eFehlerQuelle.ArtikelUngueltig Then InfoFlag = InfoFlag - eFehlerQuelle.ArtikelUngueltig
                        ' Takes the HKZ of the record that was found. With the dealer fallback,
                        ' this can differ from the code that was searched.
                        HKZ = objArtikel.HKZ
                    Else
                        strArtikelText = "Artikel nicht gefunden"
                        InfoFlag = InfoFlag Or eFehlerQuelle.ArtikelUngueltig
                    End If
                    blnArtikelGelesen = True
                End If
            End If
            Return strArtikelText
        End Get
        Set(value As String)
            ' An assigned text, even an empty one, stops any later lookup from replacing it.
            strArtikelText = value
            blnArtikelGelesen = True
            PropertyChanged("ArtikelText")
        End Set
    End Property

    Public Overrides Sub UpdateAuftragPosition()
        If AuftragPosition Is Nothing Then
            Exit Sub
        End If
    End Sub
    Public Overrides Property HKZ As String
        Get
            Return MyBase.HKZ
        End Get
        Set(value As String)
            MyBase.HKZ = value
            CheckHKZArtikelNummer()
        End Set
    End Property
    Public Overrides Property ArtikelNummer As String
        Get
            Return MyBase.ArtikelNummer
        End Get
        Set(value As String)
            MyBase.ArtikelNummer = value
            CheckHKZArtikelNummer()
        End Set
    End Property
    ''' <summary>
    ''' Marks the identity as invalid only when HKZ and the article number are both empty. In the
    ''' constructor, HKZ is set before the number, so an empty HKZ raises the flag briefly until a
    ''' non-empty number clears it.
    ''' </summary>
    Private Sub CheckHKZArtikelNummer()
        If HKZ = "" AndAlso ArtikelNummer = "" Then
            InfoFlag = InfoFlag Or eFehlerQuelle.NichtGueltigeID
        Else
            If (InfoFlag And eFehlerQuelle.NichtGueltigeID) = eFehlerQuelle.NichtGueltigeID Then
                InfoFlag = InfoFlag - eFehlerQuelle.NichtGueltigeID
            End If
        End If
    End Sub

#Region "Properties, die Auswirkungen auf Kalkulation haben, immer lt. Projekt"
    Public Overrides Property Menge As Double
        Get
            Return MyBase.Menge
        End Get
        Set(value As Double)
            MyBase.Menge = value
            ' HatWarnungen depends on a zero quantity, so it is re-announced whenever the quantity
            ' changes.
            PropertyChanged("HatWarnungen")
        End Set
    End Property
#End Region
    'Dient lediglich der Konvertierung beim Schreiben der Datei
    Friend ReadOnly Property MengeZumSchreiben()
        Get
            ' Gives a fixed 8-character string holding thousandths. For 2.5, i is 2500 and three
            ' zeros pad it: "0" & "000" & "2500" = "00002500". For -1.25, the result is
            ' "-0001250".
            If Menge <> 0 Then
                Dim i As Integer = CInt(Menge * 1000)
                Dim strVorZeichen As String
                If i < 0 Then
                    strVorZeichen = "-"
                Else
                    strVorZeichen = "0"
                End If
                ' When the scaled value has more than seven digits, the repeat count goes
                ' negative, and StrDup rejects it with an exception.
                Return strVorZeichen & StrDup(7 - Len(Math.Abs(i).ToString), "0") & Format(Math.Abs(i), "00")
            Else
                Return StrDup(8, "0")
            End If
        End Get
    End Property

    Private strVKz As String = ""
    Public Property VKz As String
        Get
            Return strVKz
        End Get
        Set(value As String)
            strVKz = value
            PropertyChanged("VKz")
        End Set
    End Property

    ''' <summary>
    ''' Left empty, so nothing is written for this line.
    ''' </summary>
    Public Overrides Sub Write(m_fs As StreamWriter)

    End Sub
    Public Overrides Function TryParse(Zeile As String) As Boolean
        'Überlesen, dient lediglich der Kopie von ProjektPositionen in die OPD
        Return False
    End Function

    Public Overrides ReadOnly Property KZ As String
        Get
            Return "A"
        End Get
    End Property

    Public Overrides Function UnterstütztUnterpositionen() As Boolean
        Return True
    End Function
    Public Overrides Property Unterpositionen As clsBasePositionCollection
        Get
            ' Created on first access, so callers never see Nothing. The new collection has no
            ' parent position.
            If MyBase.Unterpositionen Is Nothing Then MyBase.Unterpositionen = New clsOPDPositionCollection(Nothing)
            Return MyBase.Unterpositionen
        End Get
        Set(value As clsBasePositionCollection)
            MyBase.Unterpositionen = value
        End Set
    End Property

    Public Sub New(ParentCol As clsBasePositionCollection, LfdNummer As Integer, S As String)
        MyBase.New(ParentCol, LfdNummer, S)
    End Sub
    Public Sub New(ParentCol As clsBasePositionCollection, LfdNummer As Integer, P As clsBaseProjektRegiePosition)
        ' Keeps the link to the source position without copying any of its fields.
        MyBase.New(ParentCol, LfdNummer, "")
        AuftragPosition = P
    End Sub
    Public Sub New(ParentCol As clsBasePositionCollection, LfdNummer As Integer, AHKZ As String,
                      AArtikelNummer As String, AMenge As Double, AVKz As String, AMengenEinheit As String,
                      AKennung As String, AHerstelleNr As String, AArtikeltext As String)
        ' The values are assigned through the property setters, so the flags and notifications
        ' run. ArtikelText comes last, and since assigning it marks the text as read, no article
        ' search happens later.
        Me.New(ParentCol, LfdNummer, "")
        HKZ = AHKZ
        ArtikelNummer = AArtikelNummer
        Menge = AMenge
        VKz = AVKz
        MengenEinheit = AMengenEinheit
        Kennung = AKennung
        HerstellerNr = AHerstelleNr
        ArtikelText = AArtikeltext
    End Sub

End Class
