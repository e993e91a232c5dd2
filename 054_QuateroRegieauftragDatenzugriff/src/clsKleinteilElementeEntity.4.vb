' Maps the fields of a small-parts position in a Regie order onto a bound data row (Row) or, when
' no row is attached (objRow Is Nothing) or TempMode is set, onto private backing fields, and
' raises PropertyChanged for the affected bindings after each write. Pricing is linked: the
' setters of EK, the multipliers Multi and MultiZuschlag and the prices Vk1 and Vk2 recalculate
' one another, and UpdatePreisausgabe refreshes every derived price output. Package positions form
' a run in ParentPositionCollection from a start row to an end row; they share quantities, and
' their prices are summed into the start row. The ZUGFeRD properties report that package total on
' the start row only. Subtotal and surcharge rows build cached lists of preceding positions for
' range selection, and RefreshVonBisCollections and InitEingrenzungsCollections reset these lists.
' Option Compare Text makes every string comparison here case-insensitive, such as Kennziffer =
' "LP" and the "." checks against the OZ mask.
Option Compare Text

Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Suchen.Allgemein
Imports System.Collections.ObjectModel
Imports Quatero.Artikel.Suchen.Datentypen
Imports Quatero.Adressen.Allgemein
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Basis.Vorgaben.clsBasisvorgaben
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.evrovanPreise
Imports System.Linq
Imports Quatero.Basis.Interfaces
Imports System.Windows.Controls
Imports System.Windows
Imports Quatero.Basis.WPF
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis

Partial Public Class clsKleinteilElementeEntity
    Inherits clsBaseProjektRegiePosition
    Implements INotifyPropertyChanged, IEvrovanEingabeschemaToModel, IPositionDateilinkverarbeitung

    ''' <summary>
    ''' Package unit price, computed only for package positions and 0 otherwise. Every member
    ''' resolves the same start row, either itself or PaketAnfang, so all rows of one package report
    ''' the same value. The setter ignores assignments.
    ''' </summary>
    Public Overrides Property PaketEP As Double

        Get
            If IsPaketPos = True Then
                Dim objFirst As clsKleinteilElementeEntity
                If IsPaketAnfang = True Then
                    objFirst = Me
                Else
                    ' PaketAnfang can yield Nothing when no start row is found; that case returns
                    ' 0 and only writes a debug message.
                    objFirst = PaketAnfang
                End If
                If objFirst Is Nothing Then
                    Debug.Print("PaketAnfang zu PaketEnde konnte nicht ermittelt werden")
                    Return 0
                Else
                    ' When the start row has calculation details, their precomputed sum is used.
                    ' Otherwise the sum is built by walking the collection from the start row.
                    If objFirst.KalkDetails Is Nothing Then
                        ' The scan begins at the row directly after the start row. The start row
                        ' contributes through dblEP instead.
                        Dim intIndex = ParentPositionCollection.IndexOf(objFirst) + 1
                        Dim objPos As clsKleinteilElementeEntity
                        Dim dblEP = objFirst.EP
                        Do While intIndex < ParentPositionCollection.Count
                            objPos = ParentPositionCollection.Item(intIndex)
                            ' A row contributes DruckEP × Menge only if it carries a price and is
                            ' not alternative, eventual or ignored. Example: start EP 0, members
                            ' 10 × 2 and 5 × 4 give a package EP of 40.
                            If objPos.IsPositionMitPreis AndAlso Not objPos.Alternativ AndAlso Not objPos.Eventual = True AndAlso Not objPos.Ignorieren Then
                                dblEP += objPos.DruckEP * objPos.Menge
                            End If
                            ' The end test comes after the row has been added, so the end row
                            ' itself is included. If no end row is found, the scan runs to the end
                            ' of the collection.
                            If objPos.IsPaketEnde Then
                                Exit Do
                            End If
                            intIndex += 1
                        Loop
                        Return dblEP
                    Else
                        Return objFirst.KalkDetails.Summe
                    End If
                End If
            Else
                Return 0
            End If
        End Get
        Set(value As Double)
        End Set
    End Property

    ''' <summary>
    ''' Only the start row reports the package total, as PaketEP × Stueck (for example 40 × 3 =
    ''' 120). Member rows return 0, so the total appears on one row only.
    ''' </summary>
    Public Overrides Property PaketGP As Double
        Get
            If IsPaketAnfang = True Then
                Return PaketEP * Stueck
            Else
                Return 0
            End If
        End Get
        Set(value As Double)
        End Set
    End Property

    ''' <summary>
    ''' Quantity is stored as Stueck; Menge is an alias for it in both directions.
    ''' </summary>
    Public Overrides Property Menge As Double
        Get
            Return Stueck
        End Get
        Set(value As Double)
            Stueck = value
        End Set
    End Property
    ''' <summary>
    ''' A member row's quantity is per package, so it is multiplied by the start row's quantity.
    ''' Example: 3 packages × 2 pieces = 6. Member rows therefore expect PaketAnfang to be set.
    ''' </summary>
    Public Overrides ReadOnly Property ZUGFeRD_Menge As Double
        Get
            If IsPaketAnfang = False AndAlso IsPaketPos Then
                Return PaketAnfang.Menge * Menge
            Else
                Return Menge
            End If
        End Get
    End Property
    ''' <summary>
    ''' Rabatt is stored as a fraction, so 0.05 is reported as 5.
    ''' </summary>
    Public Overrides ReadOnly Property ZUGFeRD_ProzentZuAbschlag As Double
        Get
            Return Rabatt * 100
        End Get
    End Property
    Public Overrides ReadOnly Property ZUGFeRD_Mengeneinheit As String
        Get
            Return MengenEinheit
        End Get
    End Property

    ''' <summary>
    ''' The start row carries the whole package price. Members report 0 because their prices are
    ''' already inside PaketEP. Ordinary rows report their printed unit price.
    ''' </summary>
    Public Overrides ReadOnly Property ZUGFeRD_EP As Double

        Get
            If IsPaketAnfang = True Then
                Return PaketEP
            ElseIf IsPaketPos Then
                Return 0
            Else
                Return DruckEP
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same split as ZUGFeRD_EP, applied to total prices.
    ''' </summary>
    Public Overrides ReadOnly Property ZUGFeRD_GP As Double
        Get
            If IsPaketAnfang = True Then
                Return PaketGP
            ElseIf IsPaketPos Then
                Return 0
            Else
                Return DruckGP
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property ZUGFeRD_Bezeichnung As String
        Get
            ' The long text is used only when the order enables long-text printing, the long text
            ' is not empty, and the row is not a subtotal. It is converted from RTF to plain text.
            ' In every other case the three short-text lines are joined with single spaces.
            If Regieauftrag.RegieDaten.Vor_LangtextDrucken = True AndAlso Not LangtextIstLeer() AndAlso Zeilentyp <> Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
                Return Datentypen.UtilString.RTF2ASCII(Langtext)
            Else
                Return Kurz1 & " " & Kurz2 & " " & Kurz3
            End If
        End Get
    End Property

    ''' <summary>
    ''' When a percentage surcharge or discount applies, the price before it is taken from the list
    ''' price Vk1 or the surcharge price Vk2, depending on the order's calculation mode. Without a
    ''' percentage it equals the final EP.
    ''' </summary>
    Public Overrides ReadOnly Property ZUGFeRD_EPOhneProzentZuAbschlag As Double
        Get
            If ZUGFeRD_ProzentZuAbschlag <> 0 Then
                If Regieauftrag.ListenpreisKalkulation Then
                    Return Vk1
                Else
                    Return Vk2
                End If
            Else
                Return ZUGFeRD_EP
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property ZUGFeRD_EPProzentZuAbschlagAnteil As Double
        Get
            ' Gives the amount the percentage adds per unit, rounded to two decimals through
            ' SetNachkomma. Example: EP 105 and base 100 give 5; a discount gives a negative
            ' value.
            Return Datentypen.UtilDouble.SetNachkomma(Me.ZUGFeRD_EP - Me.ZUGFeRD_EPOhneProzentZuAbschlag, 2)
        End Get
    End Property



#Region "Regieauftragwerte"
    Public Overrides Property AuftragNr() As String
        Get
            Return KopfNummer
        End Get
        Set(Value As String)
            KopfNummer = Value
        End Set
    End Property
    ''' <summary>
    ''' The status is read from the owning order whenever one is attached. The setter only writes
    ''' the base value, so while an order is attached, reads keep returning the order's status.
    ''' </summary>
    Public Overrides Property AuftragStatus As Integer
        Get
            If Me.Regieauftrag IsNot Nothing Then
                Return Me.Regieauftrag.AuftragStatus
            Else
                Return MyBase.AuftragStatus
            End If
        End Get
        Set(value As Integer)
            MyBase.AuftragStatus = value
        End Set
    End Property

    Public Property KopfNummer As String
        Get
            ' This storage switch repeats in every row-backed property below. Without a bound row
            ' or in TempMode the value lives in a private field; otherwise it lives in the
            ' data-row column. Toggling TempMode therefore changes which storage is read.
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return strKopfNummer
            Else
                Return Row.KopfNummer
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                strKopfNummer = value
            Else
                Row.KopfNummer = value
            End If
            PropertyChanged("KopfNummer")
            ' AuftragNr is an alias for KopfNummer, so bindings to both names are notified.
            PropertyChanged("AuftragNr")
        End Set
    End Property
    Public Property LaufendeNummer As Integer
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return intLaufendeNummer
            Else
                Return Row.LaufendeNummer
            End If
        End Get
        Set(value As Integer)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                intLaufendeNummer = value
            Else
                Row.LaufendeNummer = value
                ' In row mode the Heatinglabel object is kept in step with the row's running
                ' number. In field mode only the private field changes.
                Heatinglabel.LaufendeNummer = value
            End If
            PropertyChanged("LaufendeNummer")
            PropertyChanged("LfdNummer")
        End Set
    End Property
    ''' <summary>
    ''' Maps to the row column Zähler. In field mode the base class holds the value.
    ''' </summary>
    Public Overrides Property LfdZaehler As Integer
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return MyBase.LfdZaehler
            Else
                Return Row.Zähler
            End If
        End Get
        Set(value As Integer)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                MyBase.LfdZaehler = value
            Else
                Row.Zähler = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The formatted OZ is cached in strOZFormatiert. It is rebuilt when blnOZFormatieren is set,
    ''' or when the cache is empty while a position number exists. A free mask (OZMaskeWahlfrei)
    ''' uses the raw number; any other mask goes through FormatiereOZ with OZMASKE. Without an order
    ''' the cached text is returned unchanged.
    ''' </summary>
    Public Overrides Property OZFormatiert As String
        Get
            If Me.Regieauftrag IsNot Nothing Then
                If blnOZFormatieren OrElse (strOZFormatiert = "" AndAlso PositionsNummer <> "") Then
                    If Regieauftrag.OZMaskeWahlfrei = True Then
                        strOZFormatiert = PositionsNummer
                    Else
                        If PositionsNummer <> "" Then
                            strOZFormatiert = evrovanProjektauftrag.FormatiereOZ(PositionsNummer, Regieauftrag.OZMASKE)
                        End If
                    End If
                    ' Clearing the flag makes later reads return the cache until OZ or the flag
                    ' forces a rebuild.
                    blnOZFormatieren = False
                End If
            End If
            Return strOZFormatiert
        End Get
        Set(Value As String)
            ' The previous number is kept so that OZChanged can be given both the old value and
            ' this position.
            Dim strAlt = PositionsNummer
            If Regieauftrag.OZMaskeWahlfrei() Then
                PositionsNummer = Value
                strOZFormatiert = PositionsNummer
            Else
                ' With a fixed mask, an empty input leaves PositionsNummer and the cache
                ' unchanged.
                If Value <> "" Then
                    Dim strOZ = ""
                    Dim strMaske = Regieauftrag.OZMASKEWPFFormat
                    Dim i As Int32
                    ' Walks the input and the WPF mask from right to left over the shorter length.
                    ' A "." is dropped where the mask also has one; every other character is kept.
                    ' Example: input "01.02" with mask "99.99" becomes "0102". Input characters
                    ' beyond the mask length are dropped, so "01.025" also becomes "0102".
                    For i = Math.Min(Value.Length, strMaske.Length) - 1 To 0 Step -1
                        ' ist an der Stelle in der Maske ein ".", dann nur übernehmen, 
                        ' wenn in der OZ nicht "." zwingend liegt.
                        If Value(i) = "." AndAlso _
                           strMaske(i) = "." Then
                            'Do Nothing
                        Else
                            strOZ = Value(i) & strOZ
                        End If
                    Next
                    PositionsNummer = strOZ
                    ' The stored number contains no mask dots. The display form is rebuilt from it
                    ' with the regular OZMASKE.
                    strOZFormatiert = evrovanProjektauftrag.FormatiereOZ(PositionsNummer, Regieauftrag.OZMASKE)
                End If
            End If
            ' The collection is informed in both mask modes, including a free-mask edit and an
            ' empty masked input.
            If ParentPositionCollection IsNot Nothing Then
                ParentPositionCollection.OZChanged(strAlt, Me)
            End If
            PropertyChanged("OZFormatiert")
        End Set
    End Property
    ''' <summary>
    ''' OZ von Basisklasse für Regie auch erfüllen
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Property OZ() As String
        Get
            Return PositionsNummer
        End Get
        Set(Value As String)
            ' Writes only on a real change. Clearing the cache makes the next OZFormatiert read
            ' reformat, because the cache is then empty while the number is not.
            If PositionsNummer <> Value Then
                MyBase.OZ = Value
                strOZFormatiert = ""
                PositionsNummer = Value
            End If
        End Set
    End Property


    Public Property PositionsNummer As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return strPositionsNummer
            Else
                Return Row.PositionsNummer
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                strPositionsNummer = value
            Else
                Row.PositionsNummer = value
            End If
            ' A number change also invalidates the formatted and base OZ, so all three names are
            ' raised in one call.
            MyBase.PropertyChanged("PositionsNummer", "OZFormatiert", "OZ")
        End Set
    End Property
    Public ReadOnly Property OZIsReadOnly() As Boolean
        Get
            ' A field is editable when the position belongs to no collection or its collection
            ' allows editing. The read-only flags below use the same test.
            Return ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.AllowEdit = False
        End Get
    End Property
    Public ReadOnly Property BestellNummerIsReadOnly() As Boolean
        Get
            Return ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.AllowEdit = False
        End Get
    End Property
    Public ReadOnly Property MengeReadOnly() As Boolean
        Get
            Return ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.AllowEdit = False
        End Get
    End Property

    Public ReadOnly Property PositionReadOnly() As Boolean
        Get
            Return ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.AllowEdit = False
        End Get
    End Property
    Public ReadOnly Property KurztextReadOnly() As Boolean
        Get
            Return ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.AllowEdit = False
        End Get
    End Property

    Public Property TerminLfdNr As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return strTerminNr
            Else
                Return Row.TerminLfdNr
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                strTerminNr = value
            Else
                Row.TerminLfdNr = value
            End If


            ' Bindings to this value are notified under the name "TerminNr".
            PropertyChanged("TerminNr")
        End Set
    End Property

    Public Property ISBN As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return strISBN
            Else
                Return Row.ISBN
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                strISBN = value
            Else
                Row.ISBN = value
            End If

            PropertyChanged("ISBN")
        End Set
    End Property

    Public Overrides Property MATCHCODE As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return MyBase.MATCHCODE
            Else
                Return Row.MatchCode
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                MyBase.MATCHCODE = value
            Else
                Row.MatchCode = value
                ' In field mode the base setter stores the value, and no notification is raised
                ' from here.
                PropertyChanged("MatchCode")
            End If
        End Set
    End Property

    Public Overrides Property HKZ() As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return MyBase.HKZ
            Else
                Return Row.HKZ
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                MyBase.HKZ = value
            Else
                Row.HKZ = value
            End If
            PropertyChanged("HKZ")
        End Set
    End Property

    Public Property Bezeichnung As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return strBezeichnung
            Else
                Return Row.Bezeichnung
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                strBezeichnung = value
            Else
                Row.Bezeichnung = value
            End If
            PropertyChanged("Bezeichnung")
        End Set
    End Property

    Public Overrides Property BestellNummer As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return MyBase.BestellNummer
            Else
                Return Row.BestellNummer
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                MyBase.BestellNummer = value
            Else
                Row.BestellNummer = value
            End If
            PropertyChanged("BestellNummer")
            ' On every assignment, in either storage mode, bytIsRechAbschlussPosition is set to 2.
            bytIsRechAbschlussPosition = 2
        End Set
    End Property

    Public Overrides Property Kurz(Zeile As Byte) As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return MyBase.Kurz(Zeile)
            End If
            Select Case Zeile
                Case 1
                    Return Kurz1
                Case 2
                    Return Kurz2
                Case 3
                    Return Kurz3
                Case Else
                    Return MyBase.Kurz(Zeile)
            End Select
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then

                MyBase.Kurz(Zeile) = value
            Else
                Select Case Zeile
                    Case 1
                        Kurz1 = value
                    Case 2
                        Kurz2 = value
                    Case 3
                        Kurz3 = value
                End Select
                MyBase.Kurz(Zeile) = value
            End If

        End Set
    End Property
    Public Overrides Property Kurz1 As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return MyBase.Kurz1
            Else
                Return Row.Text1
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                MyBase.Kurz1 = value

            Else
                Row.Text1 = value
                ' Kurz1 is notified only in row mode, while Text1 is notified in both modes. Kurz2
                ' and Kurz3 behave the same way.
                PropertyChanged("Kurz1")
            End If
            PropertyChanged("Text1")
        End Set
    End Property
    Public Overrides Property Kurz2 As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return MyBase.Kurz2
            Else
                Return Row.Text2
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                MyBase.Kurz2 = value
            Else
                Row.Text2 = value
                PropertyChanged("Kurz2")
            End If
            PropertyChanged("Text2")
        End Set
    End Property
    Public Overrides Property Kurz3 As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return MyBase.Kurz3
            Else
                Return Row.Text3
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                MyBase.Kurz3 = value
            Else
                Row.Text3 = value
                PropertyChanged("Kurz3")
            End If
            PropertyChanged("Text3")
        End Set
    End Property

    ''' <summary>
    ''' Text1 to Text3 are binding aliases for Kurz1 to Kurz3 and share their storage.
    ''' </summary>
    Public Property Text1 As String
        Get
            Return Kurz1
        End Get
        Set(value As String)
            Kurz1 = value
        End Set
    End Property
    Public Property Text2 As String
        Get
            Return Kurz2
        End Get
        Set(value As String)
            Kurz2 = value
        End Set
    End Property
    Public Property Text3 As String
        Get
            Return Kurz3
        End Get
        Set(value As String)
            Kurz3 = value
        End Set
    End Property
    ''' <summary>
    ''' Input alias for Langtext; the Langtext setter raises EingabeLangtext, so both stay
    ''' refreshed.
    ''' </summary>
    Public Property EingabeLangtext As String
        Get
            Return Langtext
        End Get
        Set(value As String)
            Langtext = value
        End Set
    End Property
    Public Overrides Property Langtext As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return MyBase.Langtext
            Else
                Return Row.Langtext
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                MyBase.Langtext = value
            Else
                Row.Langtext = value
                PropertyChanged("Langtext")
            End If
            ' The format flags derived from the long text are refreshed in both storage modes.
            PropertyChanged("LangtextIsASCII")
            PropertyChanged("LangtextIsRTF")
            PropertyChanged("EingabeLangtext")
        End Set
    End Property

    Public ReadOnly Property LangtextReadOnly() As Boolean
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Hierarchy levels have no purchase price of their own. Surcharge and subtotal rows take
    ''' theirs from KalkDetails.Summe, or 0 without details. Only other rows read the stored value.
    ''' </summary>
    Public Overrides Property EK As Double
        Get
            If IsHierarchiestufe Then
                Return 0
            Else
                If Me.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag OrElse Me.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
                    If KalkDetails IsNot Nothing Then
                        Return KalkDetails.Summe
                    Else
                        Return 0
                    End If
                Else
                    If objRow Is Nothing OrElse Me.TempMode = True Then
                        Return dblEK
                    Else
                        Return Row.Ek
                    End If
                End If
            End If
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                dblEK = value
            Else
                Row.Ek = value
            End If
            ' The prices are rewritten from the unchanged multipliers, for example EK 10 with
            ' Multi 1.5 and MultiZuschlag 1.2 gives Vk1 15 and Vk2 12. The Direkt setters bypass
            ' the Vk1 and Vk2 setters, which would recalculate the multipliers and EK again.
            Vk1Direkt = SetNachkomma(value * Multi, 2)
            Vk2Direkt = SetNachkomma(value * MultiZuschlag, 2)
            PropertyChanged("EK")
        End Set
    End Property
    Public Property Listenpreis As Double
        Get
            Return Vk1
        End Get
        Set(value As Double)
            Vk1 = value
        End Set
    End Property
    Public ReadOnly Property ListenpreisReadOnly() As Boolean
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Writes only on a real difference, so an unchanged price raises no notifications.
    ''' </summary>
    Public Sub CalcVK1()
        Dim dblTmp = SetNachkomma(EK * Multi, 2)
        If Vk1 <> dblTmp Then
            Vk1Direkt = dblTmp
        End If
    End Sub
    Public Sub CalcVK2()
        Dim dblTmp = SetNachkomma(EK * MultiZuschlag, 2)
        If Vk2 <> dblTmp Then
            Vk2Direkt = dblTmp
        End If
    End Sub

    ''' <summary>
    ''' Recalculates both sale prices from the current EK and multipliers.
    ''' </summary>
    Public Sub CalcVKs()
        CalcVK1()
        CalcVK2()
    End Sub


    Public Property Vk1 As Double
        Get
            ' The getter compares the stored list price with EK × Multi and only prints a debug
            ' line on a mismatch. It always returns the stored value.
            Dim dblVK1Calc = SetNachkomma(EK * Multi, 2)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                If dblVK1Calc <> dblVk1 Then
                    Debug.Print("kkkkkkkkkkkkkkk")
                End If
                Return dblVk1
            Else
                If dblVK1Calc <> Row.Vk1 Then
                    Debug.Print("kkkkkkkkkkkkkk")
                End If
                Return Row.Vk1
            End If
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                dblVk1 = value
            Else
                Row.Vk1 = value
            End If
            ' The setter derives the remaining values backwards. With EK set, Multi = price / EK,
            ' unrounded (15 / 10 = 1.5). With EK 0 and a multiplier, EK = price / Multi (15 / 1.5
            ' = 10). With both 0, EK takes the price and both multipliers become 1.
            If EK <> 0 Then
                Multi = value / EK
            Else
                If Multi <> 0 Then
                    EK = value / Multi
                Else
                    EK = value
                    Multi = 1
                    MultiZuschlag = 1
                End If
            End If

            PropertyChanged("Vk1")
            PropertyChanged(cListenpreis)

        End Set
    End Property
    ''' <summary>
    ''' Writes the list price without touching EK or the multipliers. The EK setter, CalcVK1 and
    ''' EingabeMulti use this setter for that reason.
    ''' </summary>
    Public Property Vk1Direkt As Double
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return dblVk1
            Else
                Return Row.Vk1
            End If
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                dblVk1 = value
            Else
                Row.Vk1 = value
            End If
            PropertyChanged("Vk1")
            PropertyChanged(cListenpreis)
            PropertyChanged("Vk1Direkt")
        End Set
    End Property
    Public Property Vk2Direkt As Double
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return dblVk2
            Else
                Return Row.Vk2
            End If
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                dblVk2 = value
            Else
                Row.Vk2 = value
            End If
            PropertyChanged("Vk2")
            PropertyChanged(cListenpreis)
            PropertyChanged("Zuschlagspreis")
            PropertyChanged("Vk2Direkt")
        End Set
    End Property
    ''' <summary>
    ''' Binding alias for the surcharge price Vk2.
    ''' </summary>
    Public Property Zuschlagspreis As Double
        Get
            Return Vk2
        End Get
        Set(value As Double)
            Vk2 = value
        End Set
    End Property
    Public ReadOnly Property ZuschlagspreisReadOnly() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Property Vk2 As Double
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return dblVk2
            Else
                Return Row.Vk2
            End If
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                dblVk2 = value
            Else

                Row.Vk2 = value

            End If
            ' With no purchase price yet, the entered price becomes EK. The EK setter then
            ' rewrites both prices through the Direkt setters.
            If EK = 0 Then
                EK = value
            End If
            If EK <> 0 AndAlso Regieauftrag IsNot Nothing Then
                If Regieauftrag.ListenpreisKalkulation Then
                    ' The multiplier is derived net of Rabatt and rounded to six decimals.
                    ' Example: price 11, Rabatt 0.1, EK 5 gives 11 / 1.1 / 5 = 2. List-price mode
                    ' stores the result in Multi, otherwise in MultiZuschlag. Nothing is derived
                    ' without an order.
                    Multi = SetNachkomma(value / (1 + Rabatt) / EK, 6)
                Else
                    MultiZuschlag = SetNachkomma(value / (1 + Rabatt) / EK, 6)
                End If
            End If

            PropertyChanged("Vk2")
            PropertyChanged("Zuschlagspreis")
        End Set
    End Property
    Public Overrides Property Multi As Double
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return dblMulti
            Else
                Return Row.Multi
            End If
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                dblMulti = value
            Else
                ' The row is written only on a real change; the notification is raised either way.
                If Row.Multi <> value Then
                    Row.Multi = value
                End If
            End If
            MyBase.PropertyChanged("Multi", "EingabeMulti")
        End Set
    End Property
    ''' <summary>
    ''' The multiplier edit field shows Multi in list-price mode, or MultiZuschlag in surcharge mode
    ''' or without an order.
    ''' </summary>
    Public Overloads Property EingabeMulti As Double?
        Get
            If Regieauftrag IsNot Nothing AndAlso Regieauftrag.ListenpreisKalkulation Then
                Return Multi
            Else

                Return MultiZuschlag
            End If
        End Get
        Set(value As Double?)
            If Regieauftrag IsNot Nothing Then
                If Regieauftrag.ListenpreisKalkulation Then
                    ' The chosen multiplier is stored first and the matching price is then
                    ' recomputed from EK. Example: EK 10 with 1.25 gives 12.5. Without an order
                    ' nothing is stored.
                    Multi = value
                    Vk1Direkt = SetNachkomma(EK * Multi, 2)
                Else

                    MultiZuschlag = value
                    Vk2Direkt = SetNachkomma(EK * MultiZuschlag, 2)
                End If
            End If
            ' ZuschlGr is cleared after every manual multiplier entry, even without an order.
            ZuschlGr = ""
            UpdatePreisausgabe()
        End Set
    End Property

    ''' <summary>
    ''' Raises every printed and derived price name in one call, so all price columns re-read after
    ''' a change to a multiplier, Rabatt or quantity.
    ''' </summary>
    Public Sub UpdatePreisausgabe()
        MyBase.PropertyChanged("DruckEP", "DruckGP", "ProzentZuAbschlagAnteilEP", "MaterialEP", "LohnEP", "EP", "GP")
    End Sub
    Public ReadOnly Property MultiReadOnly() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The setter sets the list price to Brutto × factor; the Vk1 setter then recalculates Multi
    ''' from EK.
    ''' </summary>
    Public Property MultiAufBrutto() As Double
        Get
            Return ListenZuschlag
        End Get
        Set(value As Double)
            Vk1 = SetNachkomma(Brutto * value, 2)
            MyBase.PropertyChanged("MultiAufBrutto", "ListenZuschlag")
        End Set
    End Property
    Public ReadOnly Property MultiAufBruttoReadOnly() As Boolean
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' The list-price factor on the gross price, at six decimals. Example: Vk1 12 on Brutto 10
    ''' gives 1.2. With Brutto 0 the factor is 1.
    ''' </summary>
    Public Property ListenZuschlag() As Double
        Get
            If Brutto <> 0 Then
                Return SetNachkomma(Vk1 / Brutto, 6)
            Else
                Return 1
            End If
        End Get
        Set(value As Double)
            Vk1 = SetNachkomma(Brutto * value, 2)
            If EK <> 0 Then
                ' After the Vk1 setter has set an unrounded Multi, Multi is overwritten with a
                ' two-decimal value. Example: Brutto 10, factor 1.2, EK 8 gives Vk1 12 and Multi
                ' 1.5.
                Multi = SetNachkomma(Listenpreis / EK, 2)
            End If
            PropertyChanged("ListenZuschlag")
        End Set
    End Property
    Public Property Rabatt As Double
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return dblRabatt
            Else
                Return Row.Rabatt
            End If
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                dblRabatt = value
            Else
                Row.Rabatt = value
            End If
            ' Rabatt changes every printed price, so the percent view and all price outputs are
            ' refreshed.
            MyBase.PropertyChanged("Rabatt", "RabattProzent")
            UpdatePreisausgabe()
        End Set
    End Property
    Public Property RabattProzent As Double
        Get
            Return Rabatt * 100
        End Get
        Set(value As Double)
            ' Converts percent to the stored fraction, for example 5 to 0.05.
            Rabatt = value / 100
            PropertyChanged("ProzentZuAbschlag")
        End Set
    End Property
    Public Property Stueck() As Double
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return dblStueck
            Else
                Return Row.Stueck
            End If
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                dblStueck = value
            Else
                Row.Stueck = value
            End If
            MyBase.PropertyChanged("Stueck", "EingabeStueck", "Menge")
        End Set
    End Property
    Public Property EingabeStueck As Double
        Get
            Return Stueck
        End Get
        Set(value As Double)
            Dim blnPaketMengenVorzeichenChange As Boolean = False
            ' The sign is compared before Stueck is overwritten. Math.Sign(0) is 0, so a change
            ' from 0 to any non-zero value also counts, for example 3 to -2 or 0 to 4.
            If Math.Sign(value) <> Math.Sign(Stueck) Then
                blnPaketMengenVorzeichenChange = True
            End If
            Stueck = value
            If blnPaketMengenVorzeichenChange = True Then
                UpdateZuschlagSummeKurztext()
            End If
            ' A package start passes its quantity as PaketMenge to each following row, up to and
            ' including the end row, or until no next row exists.
            If Me.IsPaketAnfang Then
                Dim objNextPos As clsKleinteilElementeEntity = Me.NextPosition
                Do While Not objNextPos Is Nothing
                    objNextPos.PaketMenge = value
                    If objNextPos.IsPaketEnde Then
                        Exit Do
                    End If
                    objNextPos = objNextPos.NextPosition
                Loop
            End If
            ' Applies only to a non-zero quantity on a work-value row that has no EK yet, so an EK
            ' that is already set is kept.
            If value <> 0 AndAlso Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert AndAlso EK = 0 Then
                'Bei Positionen über Kennziffer gibt es hier automatisch eine Änderung innerhalb der eigenen Properties, sodass der Arbeitswert hier anzupassen ist.
                EK = Me.Regieauftrag.PreisProArbeitswert
                Multi = 1
                MultiZuschlag = 1
            End If
            UpdatePreisausgabe()
        End Set
    End Property

    Public Overrides Property Lohnminuten As Double
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return dblLohnminuten
            Else
                Return Row.LohnMinuten
            End If
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                dblLohnminuten = value
            Else
                Row.LohnMinuten = value
            End If
            PropertyChanged("LohnMinuten")
        End Set
    End Property

    Public Property LohnAufschlag As Double
        Get
            ' The labour markup per unit is the labour price minus the labour cost minus the
            ' percentage part. The setter changes nothing.
            Return LohnEP - LohnEK - LohnZuAbschlagAnteilEP()
        End Get
        Set(value As Double)
            If value > 0 Then
            Else
            End If
        End Set
    End Property

    Friend Function LohnZuAbschlagAnteilEP() As Double
        ' The percentage part applies to labour only when ZuschlagAufLohn is set. It is then the
        ' labour price before the percentage, multiplied by ProzentZuAbschlag.
        If ZuschlagAufLohn Then
            Return LohnEPOhneProzZuschlag() * ProzentZuAbschlag
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Unpriced rows give 0. Without Rabatt, LohnEP already serves as the base. With Rabatt,
    ''' work-value rows use EK × Multi at two decimals, and others use minutes × price per minute at
    ''' four decimals, for example 30 × 0.8 = 24.
    ''' </summary>
    Public Function LohnEPOhneProzZuschlag() As Double
        If IsPositionMitPreis() Then
            If Rabatt = 0 Then
                Return LohnEP
            Else
                If Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert Then
                    Return SetNachkomma(EK * Multi, 2)
                Else
                    Return SetNachkomma(Lohnminuten * PreisProLohnMinute, 4)
                End If
            End If
        Else
            Return 0
        End If
    End Function
    Public Property LohnEK As Double
        Get
            ' EK counts as labour cost only for Kennziffer "LP" or work-value rows. The setter
            ' accepts values only for "LP", so assignments on work-value rows are ignored.
            If Kennziffer = "LP" OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert Then
                Return EK
            Else
                Return 0
            End If
        End Get
        Set(value As Double)
            If Kennziffer = "LP" Then
                EK = value
                PropertyChanged("LohnEK")
            End If
        End Set
    End Property
    Public Overrides Property LohnEP As Double
        Get
            ' Hierarchy and subtotal rows take the labour part from KalkDetails.Lohn, or 0 without
            ' details.
            If IsHierarchiestufe OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
                If KalkDetails IsNot Nothing Then
                    Return KalkDetails.Lohn
                Else
                    Return 0
                End If
            Else
                If Kennziffer = "LP" OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert Then
                    Return DruckEP
                Else
                    ' For other rows, a labour share is taken from the printed price only when the
                    ' collection evaluates Para35 and the share lies in (0, 1]. Example: 100 × 0.4
                    ' = 40. Otherwise the result is 0.
                    If ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.Para35Auswerten = True AndAlso _
                      Para35Anteil > 0 AndAlso Para35Anteil <= 1 Then
                        Return SetNachkomma(DruckEP * Para35Anteil, 4)
                    End If
                End If
            End If
            Return 0
        End Get
        Set(value As Double)
            ' Only "LP" and work-value rows accept a labour price; it is written straight into
            ' DruckEP.
            If Kennziffer = "LP" OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert Then
                DruckEP = value
                PropertyChanged("LohnEK")
            End If
        End Set
    End Property

    Public Property Kennziffer As String
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return strKennziffer
            Else
                Return Row.Kennziffer
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                strKennziffer = value

            Else
                Row.Kennziffer = value
            End If
            PropertyChanged("Kennziffer")
        End Set
    End Property

    ''' <summary>
    ''' Affects only subtotal and surcharge rows. It empties the lists but keeps the instances.
    ''' VonPositionCollection refills on its next read because it is empty. BisPositionCollection is
    ''' rebuilt only when its field is Nothing, so it stays empty until InitEingrenzungsCollections
    ''' runs.
    ''' </summary>
    Public Sub RefreshVonBisCollections()
        If Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
            If objVonPositionCollection IsNot Nothing Then
                objVonPositionCollection.Clear()
            End If
            If objBisPositionCollection IsNot Nothing Then
                objBisPositionCollection.Clear()
            End If
            MyBase.PropertyChanged("VonPositionCollection", "BisPositionCollection", "VonLfdNr", "BisLfdNr", "VonLfdNummer", "BisLfdNummer", "VonPosition", "BisPosition")
        End If
    End Sub

    ''' <summary>
    ''' Built lazily and only for subtotal and surcharge rows. Other row types get the field as it
    ''' is, which may be Nothing.
    ''' </summary>
    Public ReadOnly Property VonPositionCollection As ObservableCollection(Of clsKleinteilElementeEntity)
        Get
            If Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme _
                OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                If objVonPositionCollection Is Nothing Then
                    objVonPositionCollection = New ObservableCollection(Of clsKleinteilElementeEntity)
                End If
                If objVonPositionCollection.Count = 0 Then
                    Dim objVonPos As clsKleinteilElementeEntity

                    ' A package row walks backwards to the package start, including it. Each row
                    ' is inserted at the front, so the list keeps collection order.
                    If IsPaketPos Then
                        objVonPos = PrevPosition
                        Do While Not objVonPos Is Nothing
                            objVonPositionCollection.Insert(0, objVonPos)
                            If objVonPos.IsPaketAnfang Then 'Paket
                                Exit Do
                            End If
                            objVonPos = objVonPos.PrevPosition
                        Loop
                    Else
                        ' Takes the positions from index 1 up to the one just before this row.
                        ' Example: at index 4, that is indices 1 to 3. If this row is not in the
                        ' collection, IndexOf gives -1 and nothing is added.
                        If ParentPositionCollection.ParentPositionenModel Is Nothing OrElse
                           ParentPositionCollection.ParentPositionenModel.AnzeigeFürTermin Is Nothing Then
                            For i = 1 To ParentPositionCollection.IndexOf(Me) - 1
                                objVonPositionCollection.Add(ParentPositionCollection(i))
                            Next
                        Else
                            Dim objPos As clsKleinteilElementeEntity
                            Dim strTerminLfdNr = ParentPositionCollection.ParentPositionenModel.AnzeigeFürTermin.LfdNr
                            For i = 1 To ParentPositionCollection.IndexOf(Me) - 1
                                objPos = ParentPositionCollection(i)
                                ' When the view is limited to one appointment, only rows without
                                ' an appointment or with that appointment's running number are
                                ' offered.
                                If objPos.TerminLfdNr = "" OrElse objPos.TerminLfdNr = strTerminLfdNr Then
                                    objVonPositionCollection.Add(objPos)
                                End If

                            Next
                        End If

                    End If
                End If
            End If

            Return objVonPositionCollection
        End Get
    End Property
    Public ReadOnly Property BisPositionCollection As ObservableCollection(Of clsKleinteilElementeEntity)
        Get
            If Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                ' Uses the same selection rules as VonPositionCollection. The list is built only
                ' while the field is Nothing, not when it is merely empty.
                If objBisPositionCollection Is Nothing Then
                    objBisPositionCollection = New ObservableCollection(Of clsKleinteilElementeEntity)
                    Dim objBisPos As clsKleinteilElementeEntity

                    If IsPaketPos Then
                        objBisPos = PrevPosition
                        Do While Not objBisPos Is Nothing
                            objBisPositionCollection.Insert(0, objBisPos)
                            If objBisPos.IsPaketAnfang Then 'Paket
                                Exit Do
                            End If
                            objBisPos = objBisPos.PrevPosition
                        Loop
                    Else
                        Dim objPos As clsKleinteilElementeEntity
                        If ParentPositionCollection.ParentPositionenModel Is Nothing OrElse
                              ParentPositionCollection.ParentPositionenModel.AnzeigeFürTermin Is Nothing Then
                            For i = 1 To ParentPositionCollection.IndexOf(Me) - 1
                                objBisPositionCollection.Add(ParentPositionCollection(i))
                            Next
                        Else
                            Dim strTerminLfdNr = ParentPositionCollection.ParentPositionenModel.AnzeigeFürTermin.LfdNr
                            For i = 1 To ParentPositionCollection.IndexOf(Me) - 1
                                objPos = ParentPositionCollection(i)
                                If objPos.TerminLfdNr = "" OrElse objPos.TerminLfdNr = strTerminLfdNr Then
                                    objBisPositionCollection.Add(objPos)
                                End If

                            Next
                        End If
                    End If
                End If
            End If

            Return objBisPositionCollection
        End Get
    End Property

    ''' <summary>
    ''' Dropping both lists makes the next read of either property rebuild it from the current
    ''' positions.
    ''' </summary>
    Public Overridable Sub InitEingrenzungsCollections()
        objBisPositionCollection = Nothing
        objVonPositionCollection = Nothing

        PropertyChanged("VonPositionCollection", False)
        PropertyChanged("BisPositionCollection", False)
    End Sub

    Public ReadOnly Property PosEingrenzungVisibility() As Visibility
        Get
            ' The range selection is shown only for surcharge and subtotal rows, the same types
            ' for which the lists are built.
            If Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
                Return Visibility.Visible
            Else
                Return Visibility.Collapsed
            End If
        End Get
    End Property
    Public Property VonPos As Integer
        Get
            If objRow Is Nothing OrElse Me.TempMode = True Then
                Return intVonPos
            Else
                Return Row.VonPos
            End If
        End Get
        Set(value As Integer)
            If objRow Is Nothing OrElse Me.TempMode = True Then
                intVonPos = value
            Else
                Row.VonPos = value
            End If
            ' A new range start changes the position range, so the surcharge or subtotal short
            ' text is rebuilt before the range bindings are notified.
            UpdateZuschlagSummeKurztext()
            PropertyChanged("VonPos")
            PropertyChanged("VonLfdNummer")
            PropertyChanged("VonLfdNr")
        End Set
    End Property



#End Region
End Class
