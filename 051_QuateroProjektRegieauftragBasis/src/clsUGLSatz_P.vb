' Represents one "POA" position record of a fixed-width UGL exchange file, stored in a
' Laum_PositionenRow that the base class holds as objRow. TryParse fills the row from a text line,
' and Write turns the row back into a line with the same column offsets. CopyFrom and CopyTo map
' the row to and from a clsBaseProjektRegiePosition. AuftragPositionPOTSätzeErzeugen splits a
' position's text into clsUGLSatz_POT records, three 40-character lines each. Langtext and
' MarkierePOT_ElementeAlsVerarbeitet find those records again through a matching PosNrHW, and most
' members cast the parent collection to clsUGLPositionCollection, so the record must belong to
' one.
Option Compare Text
Option Strict Off
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Public Class clsUGLSatz_P
    Inherits clsBaseImportExportSatz
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Backing value for InfoFlag; setting it raises change notifications for the flag and for the
    ''' warning and error display names.
    ''' </summary>
    Private intInfoFlag As Integer = 0
    Private dblListenVK As Double
    Private dblLohnanteil As Double
    Private strPostyp As String

    ''' <summary>
    ''' The getter reads only Row.Menge. The setter also updates the base value so both stay equal;
    ''' TryParse writes Row.Menge directly and so changes only the row copy.
    ''' </summary>
    Public Overrides Property Menge As Double
        Get
            Return Row.Menge
        End Get
        Set(value As Double)
            Row.Menge = value
            MyBase.Menge = value
        End Set
    End Property

    Public Overrides ReadOnly Property HatWarnungen As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides ReadOnly Property HatFehler As Boolean
        Get
            Return False
        End Get
    End Property

    Public Property AnzeigeFarbe As System.Windows.Media.Brush = Nothing
    Public ReadOnly Property ToolTipText As String = ""

    ''' <summary>
    ''' Typed view of the base field objRow. The constructor sets it, and every Row access after
    ''' that relies on objRow holding a Laum_PositionenRow.
    ''' </summary>
    Public Property Row As Quatero.Basis.DataSets.tblLaum_Positionen.Laum_PositionenRow
        Get
            Return CType(objRow, Quatero.Basis.DataSets.tblLaum_Positionen.Laum_PositionenRow)
        End Get
        Set(value As Quatero.Basis.DataSets.tblLaum_Positionen.Laum_PositionenRow)
            objRow = value
        End Set
    End Property

    ''' <summary>
    ''' Record kind code. It is written into Row.Kennung and as the first three characters in Write,
    ''' and TryParse accepts only lines that begin with it.
    ''' </summary>
    Public Overrides ReadOnly Property KZ As String
        Get
            Return "POA"
        End Get
    End Property
    Public Overrides Sub ReadFromArtikel(objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Collection, Rohstoffe As Collection, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)
    End Sub
    ''' <summary>
    ''' The two accepted source types match the two branches of CopyFrom.
    ''' </summary>
    Public Overrides Function CanCopyFrom(Src As Quatero.Basis.Datentypen.clsBasePosition) As Boolean

        If TypeOf Src Is clsBaseProjektRegiePosition Then
            Return True
        ElseIf TypeOf Src Is clsUGLSatz_P Then
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' If every input string fits MaxLen, Out is the input array unchanged. Otherwise the strings
    ''' are joined with newlines and passed to UtilString.FlattenString with MaxLen and a set of
    ''' punctuation characters, and the result is split again on newlines. An empty first string
    ''' adds no line, but an empty later string adds a blank line.
    ''' </summary>
    Private Sub StringsAufLängePrüfen(InStrings() As String, MaxLen As Integer, ByRef Out() As String)
        Dim blnOk As Boolean = True
        Dim ges As String = ""

        For Each strString As String In InStrings
            If strString.Length > MaxLen Then blnOk = False
        Next

        If blnOk Then
            Out = InStrings
        Else
            For Each strString As String In InStrings
                If ges <> "" Then
                    ges = ges & vbNewLine & strString
                Else
                    ges = strString
                End If
            Next

            ges = UtilString.FlattenString(ges, MaxLen, vbNewLine, ",.;:-?!")
            ' Trailing CR/LF is removed so that Split does not return an empty last element, which
            ' would otherwise become an extra text line.
            ges = ges.TrimEnd(vbCr, vbLf)

            Out = Split(ges, vbNewLine, , CompareMethod.Text)
        End If
    End Sub

    Public Sub AuftragPositionPOTSätzeErzeugen(Pos As clsBaseProjektRegiePosition, CopyPos As clsBaseProjektRegiePosition)
        ' AndAlso binds tighter than OrElse. The block therefore runs when any short text is
        ' filled, or when details are exported and a long text exists.
        If Pos.Kurz1 <> "" OrElse Pos.Kurz2 <> "" OrElse Pos.Kurz3 <> "" OrElse CType(ParentPositionCollection, clsUGLPositionCollection).DetailsExportieren AndAlso Pos.Langtext <> "" Then
            Dim strA() As String = Nothing
            Dim intS As Integer = 0
            Dim SatzKopf As clsUGLSatz_POT = Nothing
            Dim SatzAnhang As clsBasePosition = Nothing

            ' The long text, converted from RTF to ASCII, is used only when it is non-empty and
            ' details or LangtextInPOT are switched on. In every other case the three short texts
            ' are used.
            If CType(ParentPositionCollection, clsUGLPositionCollection).DetailsExportieren OrElse CType(ParentPositionCollection, clsUGLPositionCollection).LangtextInPOT Then
                If Pos.Langtext <> "" Then
                    StringsAufLängePrüfen({UtilString.RTF2ASCII(Pos.Langtext)}, 40, strA)
                Else
                    StringsAufLängePrüfen({Pos.Kurz1, Pos.Kurz2, Pos.Kurz3}, 40, strA)
                End If
            Else
                StringsAufLängePrüfen({Pos.Kurz1, Pos.Kurz2, Pos.Kurz3}, 40, strA)
            End If

            ' Every POT record created below is inserted with this record as the anchor.
            ' SatzAnhang never changes inside the loop.
            SatzAnhang = Me
            For Each strText As String In strA
                intS += 1
                Debug.Print(intS)
                Select Case intS
                    Case 1
                        SatzKopf = New clsUGLSatz_POT(CType(ParentPositionCollection, clsUGLPositionCollection), CType(ParentPositionCollection, clsUGLPositionCollection).ParentUGLImportExport.DTLaumText.NewLaum_TexteRow)
                        SatzKopf.Row.KopfNummer = CType(ParentPositionCollection, clsUGLPositionCollection).ParentUGLImportExport.AnfrageNummer
                        SatzKopf.Row.Kennung = SatzKopf.KZ
                        ' The format pads the counter to ten digits; for example, LfdZaehler 12
                        ' becomes "0000000012". Langtext and MarkierePOT_ElementeAlsVerarbeitet
                        ' later compare this value with the position's PosNrHW.
                        SatzKopf.Row.PosNrHW = Format(CopyPos.LfdZaehler, StrDup(10, "0"))
                        SatzKopf.Row.PosNrGH = StrDup(10, "0")
                        SatzKopf.Row.Text_1 = strText
                    Case 2
                        SatzKopf.Row.Text_2 = strText
                    Case 3
                        SatzKopf.Row.Text_3 = strText

                        With CType(ParentPositionCollection, clsUGLPositionCollection).ParentUGLImportExport
                            SatzKopf.HKZ = .VorgabeHKZ
                            .DTLaumText.AddLaum_TexteRow(SatzKopf.Row)
                        End With

                        ParentPositionCollection.Insert({SatzKopf}, SatzAnhang)
                        SatzKopf = Nothing
                        intS = 0

                End Select
            Next

            ' Completes a record left over with one or two lines when the line count is not a
            ' multiple of three.
            If Not SatzKopf Is Nothing Then
                ParentPositionCollection.Insert({SatzKopf}, SatzAnhang)

                With CType(ParentPositionCollection, clsUGLPositionCollection).ParentUGLImportExport
                    SatzKopf.HKZ = .VorgabeHKZ
                    .DTLaumText.AddLaum_TexteRow(SatzKopf.Row)
                End With
            End If

        End If
    End Sub
    Public Property POTSaetze As ObservableCollection(Of clsUGLSatz_POT)
    ''' <summary>
    ''' Handles two sources: a project position, whose fields are mapped and converted, or another
    ''' clsUGLSatz_P, whose row is copied column by column. Both branches then take KopfNummer from
    ''' the parent collection.
    ''' </summary>
    Public Overrides Sub CopyFrom(P As clsBasePosition)
        Dim SrcPos = TryCast(P, clsBaseProjektRegiePosition)
        If Not SrcPos Is Nothing Then
            AuftragPosition = CType(P, clsBaseProjektRegiePosition)
            ' If the parent lookup for CountPOA throws, the exception is caught and HKZ is set
            ' again. LaufendeNummer keeps its old value, and the copy continues.
            Try
                Me.HKZ = SrcPos.HKZ
                Me.Row.LaufendeNummer = CType(ParentPositionCollection, clsUGLPositionCollection).CountPOA + 1
            Catch ex As Exception
                Me.HKZ = SrcPos.HKZ
            End Try
            Me.ArtikelNummer = SrcPos.BestellNummer
            Me.Menge = SrcPos.AktAnzeigeMengeAusmultipliziert
            Me.Row.Netto = SrcPos.EK
            ' The gross price is the net price times the position's multiplier; for example, EK 10
            ' and Multi 1.25 give Brutto 12.5. CopyTo divides Brutto by EK to get the multiplier
            ' back.
            Me.Row.Brutto = Me.Row.Netto * SrcPos.Multi
            ' Both descriptions are cut to 40 characters because Write pads them to 40 columns but
            ' does not shorten longer values.
            Me.Row.Bez_1 = Microsoft.VisualBasic.Left(SrcPos.Kurz1, 40)
            Me.Row.Bez_2 = Microsoft.VisualBasic.Left(SrcPos.Kurz2, 40)
            Me.Row.Mengeneinheit = SrcPos.Einheit
            ' With a parent, the next number after the current count is used; without one, the
            ' source's counter is used.
            If Not ParentPositionCollection Is Nothing Then
                Me.Row.PosNrHW = ParentPositionCollection.Count + 1
            Else
                Me.Row.PosNrHW = SrcPos.LfdZaehler
            End If

            Me.Row.LeistungsverzeichnisNr = SrcPos.OZ
            Me.Row.PosNrGH = StrDup(10, "0")
            Me.Row.Kennung = Me.KZ
            Me.Row.PreisEinheit = "1"

            'Lohnminuten:
            Me.Lohnminuten = SrcPos.Lohnminuten

        ElseIf TypeOf P Is clsUGLSatz_P Then
            Dim Source = TryCast(P, clsUGLSatz_P)
            If Not Source Is Nothing Then
                ' Both rows come from the same table type, so every column name exists in the
                ' source row. The values that live outside the row are copied afterwards.
                For Each dc As DataColumn In Me.Row.Table.Columns
                    Me.Row(dc.ColumnName) = Source.Row(dc.ColumnName)
                Next

                Me.HKZ = Source.HKZ
                Me.ArtikelNummer = Source.ArtikelNummer
                ' Assigning through the property rather than only the row also updates the base
                ' Menge.
                Me.Menge = Source.Menge
                Me.Lohnminuten = Source.Lohnminuten
                Me.Lohnanteil = Source.Lohnanteil
                Me.ListenVK = Source.ListenVK
                Me.IsPaketAnfang = Source.IsPaketAnfang
                Me.IsPaketEnde = Source.IsPaketEnde
            End If
        End If
        Me.Row.KopfNummer = CType(ParentPositionCollection, clsUGLPositionCollection).KopfNummer

    End Sub
    ''' <summary>
    ''' Returns True for a project position. It returns False for any other destination that would
    ''' itself accept a project position, which is probed with a new empty instance. All remaining
    ''' cases are left to the base class.
    ''' </summary>
    Public Overrides Function CanCopyTo(Dest As Quatero.Basis.Datentypen.clsBasePosition) As Boolean
        If TypeOf Dest Is clsBaseProjektRegiePosition Then
            Return True
        ElseIf Dest.CanCopyFrom(New clsBaseProjektRegiePosition) Then
            Return False
        End If

        Return MyBase.CanCopyTo(Dest)
    End Function
    Public Overrides Sub CopyTo(P As clsBasePosition)
        Dim PR = TryCast(P, clsBaseProjektRegiePosition)
        If Not PR Is Nothing Then
            PR.HKZ = Me.HKZ
            PR.BestellNummer = Me.ArtikelNummer
            PR.Menge = Me.Menge
            PR.Einheit = Me.Row.Mengeneinheit
            PR.Kurz1 = Me.Row.Bez_1
            PR.Kurz2 = Me.Row.Bez_2
            PR.EK = Me.Row.Netto
            PR.LohnMinutenEigen = Me.Lohnminuten
            ' The single Lohnminuten value goes into own, external and total minutes alike.
            PR.LohnMinutenFremd = Me.Lohnminuten
            PR.Lohnminuten = Me.Lohnminuten
            PR.Alternativ = Me.Alternativ

            ' The price per minute is derived only for a positive minute count; for example,
            ' Lohnanteil 30 over 60 minutes gives 0.5. Otherwise the destination keeps its
            ' previous value.
            If Me.Lohnminuten > 0 Then
                PR.PreisProLohnMinute = Me.Lohnanteil / Me.Lohnminuten
            End If
            ' The multiplier reverses the calculation in CopyFrom; for example, Brutto 12.5 and EK
            ' 10 give 1.25. A zero EK gives 1 instead of a division by zero.
            If PR.EK <> 0 Then
                PR.Multi = Me.Row.Brutto / PR.EK
            Else
                PR.Multi = 1
            End If

            PR.IsPaketAnfang = Me.IsPaketAnfang
            PR.IsPaketEnde = Me.IsPaketEnde

            ''Bearbeitung wird abgeschlossen
            Me.MarkierePOT_ElementeAlsVerarbeitet()
        Else

        End If
    End Sub

    ''' <summary>
    ''' HatWarnungen and HatFehler always return False in this class, so the notifications raised
    ''' here do not change what they return.
    ''' </summary>
    Public Overridable Property InfoFlag As Integer
        Set(ByVal value As Integer)
            intInfoFlag = value
            PropertyChanged("InfoFlag", False)
            PropertyChanged("HatWarnung", False)
            PropertyChanged("WarnungenToolTip", False)
            PropertyChanged("HatFehler", False)
            PropertyChanged("FehlerToolTip", False)
        End Set
        Get
            Return intInfoFlag
        End Get
    End Property


    Public Overrides Property ArtikelNummer() As String
        Get
            Return Row.Artikelnummer
        End Get
        Set(ByVal Value As String)
            Row.Artikelnummer = Value
            PropertyChanged("ArtikelNummer")
        End Set
    End Property
    Public Overrides Property HKZ As String
        Get
            Return Row.HKZ
        End Get
        Set(ByVal Value As String)
            Row.HKZ = Value
            PropertyChanged("HKZ")
        End Set
    End Property

    ''' <summary>
    ''' Builds the long text from every selected POT record in the parent whose trimmed PosNrHW
    ''' equals this record's. It appends Text_1 to Text_4 and puts a newline only before non-empty
    ''' parts. A PosNrHW that is empty or made only of zeros returns "" at once; for example,
    ''' "0000000000" has nothing left once the zeros are removed.
    ''' </summary>
    Public Shadows ReadOnly Property Langtext As String
        Get
            ''Sammeln der Detailtexte

            Dim strL As String = ""

            If Trim(Row.PosNrHW.Replace("0", "")) <> "" AndAlso ParentPositionCollection IsNot Nothing Then
                For Each Pos As clsBaseImportExportSatz In ParentPositionCollection.Items
                    Dim Kopf = TryCast(Pos, clsUGLSatz_POT)

                    If Not Kopf Is Nothing AndAlso Kopf.Selected1 Then
                        If Trim(Kopf.Row.PosNrHW) = Trim(Row.PosNrHW) Then

                            ' For the first matching record, Text_1 is taken without a leading
                            ' newline even when it is empty; for later records, it gets one only
                            ' when it is non-empty.
                            If strL = "" Then
                                strL = Kopf.Row.Text_1 & IIf(Kopf.Row.Text_2 <> "", vbNewLine, "") & Kopf.Row.Text_2 & IIf(Kopf.Row.Text_3 <> "", vbNewLine, "") & Kopf.Row.Text_3 & IIf(Kopf.Row.Text_4 <> "", vbNewLine, "") & Kopf.Row.Text_4
                            Else
                                strL = strL & IIf(Kopf.Row.Text_1 <> "", vbNewLine, "") & Kopf.Row.Text_1 & IIf(Kopf.Row.Text_2 <> "", vbNewLine, "") & Kopf.Row.Text_2 & IIf(Kopf.Row.Text_3 <> "", vbNewLine, "") & Kopf.Row.Text_3 & IIf(Kopf.Row.Text_4 <> "", vbNewLine, "") & Kopf.Row.Text_4
                            End If


                        End If
                    End If
                Next

                Return strL

            Else
                Return ""
            End If

        End Get
    End Property
    ''' <summary>
    ''' Uses the same matching rule as Langtext: selected POT records with the same trimmed PosNrHW.
    ''' It sets each matching record's Tag to "k".
    ''' </summary>
    Public Sub MarkierePOT_ElementeAlsVerarbeitet()

        ''Löschflag setzen
        ''Sammeln der Detailtexte

        Dim strL As String = ""

        If Trim(Row.PosNrHW.Replace("0", "")) <> "" AndAlso ParentPositionCollection IsNot Nothing Then
            For Each Pos As clsBaseImportExportSatz In ParentPositionCollection.Items
                Dim Kopf = TryCast(Pos, clsUGLSatz_POT)

                If Not Kopf Is Nothing AndAlso Kopf.Selected1 Then
                    If Trim(Kopf.Row.PosNrHW) = Trim(Row.PosNrHW) Then
                        Kopf.Tag = "k"
                    End If
                End If
            Next

        Else
        End If
    End Sub


    ''' <summary>
    ''' Private event behind INotifyPropertyChanged; the PropertyChanged override raises it.
    ''' </summary>
    Private Event INotifyPropertyChanged_PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Overrides Sub UpdateAuftragPosition()
        Throw New NotImplementedException()
    End Sub
    ''' <summary>
    ''' Builds one fixed-width line: "POA", PosNrHW and PosNrGH as ten digits each, the article
    ''' number padded to 15, and Menge times 1000 as eleven digits. Then come 80 characters of
    ''' descriptions and a 33-character price block, both blank when details are off, followed by
    ''' the 18-character LV number and the unit. Data fields start at the same offsets TryParse
    ''' reads; for example, Menge 2.5 is written as "00000002500" at column 39.
    ''' </summary>
    Public Overrides Sub Write(m_fs As IO.StreamWriter)

        Dim strZeile As String

        strZeile = Me.KZ + Format(Val(Row.PosNrHW), StrDup(10, "0"))
        strZeile = strZeile + Format(Val(Row.PosNrGH), StrDup(10, "0"))
        strZeile = strZeile & String.Format("{0,-15:G}", Row.Artikelnummer)

        ' A local cast of the parent to clsUGLPositionCollection so that DetailsExportieren can be
        ' read; it hides the property for the rest of the method.
        Dim ParentPositionCollection = CType(Me.ParentPositionCollection, clsUGLPositionCollection)

        strZeile = strZeile & Format(Row.Menge * 1000, StrDup(11, "0"))

        If ParentPositionCollection.DetailsExportieren Then
            strZeile = strZeile & String.Format("{0,-40:G}", Row.Bez_1)
            strZeile = strZeile & String.Format("{0,-40:G}", Row.Bez_2)
        Else
            strZeile = strZeile & StrDup(80, " ")
        End If

        If ParentPositionCollection.DetailsExportieren Then
            strZeile = strZeile & Format(Row.Brutto * 100, StrDup(11, "0"))
            strZeile = strZeile & String.Format("{0,-1:G}", Row.PreisEinheit)
            ' The net column holds the line total, not the unit price. For example, Netto 4.2 and
            ' Menge 3 are written as "00000001260", and the extended-mode TryParse divides this by
            ' 100 and by Menge to get 4.2 back.
            strZeile = strZeile & Format(Row.Netto * Row.Menge * 100, StrDup(11, "0"))
            strZeile = strZeile & Format(Row.Rabatt_1, StrDup(5, "0"))
            strZeile = strZeile & Format(Row.Rabatt_2, StrDup(5, "0"))
        Else
            strZeile = strZeile & StrDup(33, " ")
        End If

        strZeile = strZeile & String.Format("{0,-18:G}", Row.LeistungsverzeichnisNr)
        strZeile = strZeile & " H"
        strZeile = strZeile & " "
        If ParentPositionCollection.DetailsExportieren Then
            strZeile = strZeile & String.Format("{0,-3:G}", Microsoft.VisualBasic.Left(Row.Mengeneinheit, 3))
        Else
            strZeile = strZeile & "   "
        End If
        strZeile = strZeile & " "
        strZeile = strZeile & " "
        strZeile = strZeile & StrDup(12, " ")


        m_fs.WriteLine(strZeile)
    End Sub
    ''' <summary>
    ''' The list price is filled by TryParse and copied in CopyFrom; like the following properties,
    ''' its setter raises a change notification.
    ''' </summary>
    Public Property ListenVK() As Double
        Set(ByVal Value As Double)
            dblListenVK = Value
            PropertyChanged("ListenVK")
        End Set
        Get
            Return dblListenVK
        End Get
    End Property
    ''' <summary>
    ''' The wage share is read from columns 210-220 in TryParse, and CopyTo divides it by
    ''' Lohnminuten to get PreisProLohnMinute.
    ''' </summary>
    Public Property Lohnanteil() As Double
        Set(ByVal Value As Double)
            dblLohnanteil = Value
            PropertyChanged("Lohnanteil")
        End Set
        Get
            Return dblLohnanteil
        End Get
    End Property
    Public Property Postyp() As String
        Set(ByVal Value As String)
            strPostyp = Value
            PropertyChanged("Postyp")
        End Set
        Get
            Return strPostyp
        End Get
    End Property

    Public Property Preisart As String

    Public Overrides Property IsPaketEnde As Boolean
        Get
            Return MyBase.IsPaketEnde
        End Get
        Set(value As Boolean)
            MyBase.IsPaketEnde = value
        End Set
    End Property
    ''' <summary>
    ''' Because of Option Compare Text, the prefix test ignores case. Mid returns "" beyond the end
    ''' of a short line, and Val("") is 0, so fields missing at the end of a line give zero.
    ''' </summary>
    Public Overrides Function TryParse(Zeile As String) As Boolean
        If Microsoft.VisualBasic.Left(Zeile, 3) = "POA" Then
            Dim strT As String

            ''Alternativ

            If UtilString.NZ(Mid(Zeile, 181, 1)) = "A" Then
                Alternativ = True
            End If


            ' Example: "00000000500" at column 210 and "00000001500" at column 199 give Lohnanteil
            ' 5 and ListenVK 20. In the non-extended branch, ListenVK is replaced later from
            ' column 130.
            Lohnanteil = Val(Mid(Zeile, 210, 11)) / 100
            ListenVK = Val(Mid(Zeile, 199, 11)) / 100 + Lohnanteil


            ''Lohnminuten
            Lohnminuten = Val(Mid(Zeile, 221, 5))

            Row.Kennung = "POA"
            Row.PosNrHW = Trim(Mid(Zeile, 4, 10))
            Row.PosNrGH = Trim(Mid(Zeile, 14, 10))

            Row.Artikelnummer = Trim(Mid(Zeile, 24, 15))

            ' Quantity is stored in thousandths; for example, "00000002500" becomes 2.5. A
            ' non-numeric field leaves Row.Menge unchanged, and the later divisions by Menge read
            ' this row value.
            strT = Mid(Zeile, 39, 11)
            If IsNumeric(strT) Then
                Row.Menge = CDbl(strT) / 1000
            End If

            Row.Bez_1 = RTrim(Mid(Zeile, 50, 40))
            Row.Bez_2 = RTrim(Mid(Zeile, 90, 40))
            strPostyp = Mid(Zeile, 182, 1)
            ' A "J" in column 182 marks the start of a package.
            If strPostyp = "J" Then
                Me.IsPaketAnfang = True
            End If


            ' In the standard layout, column 130 is the list price and becomes the gross price,
            ' discounts are stored in ten-thousandths, and the net value is reduced to a unit
            ' price.
            If Not CType(Me.ParentPositionCollection, clsUGLPositionCollection).IsErweiterteUGL Then

                strT = Mid(Zeile, 130, 11)
                If IsNumeric(strT) Then
                    ListenVK = CDbl(strT) / 100
                Else
                    ListenVK = 0
                End If

                Row.Brutto = ListenVK
                Preisart = "Brutto"

                Me.EK = 0

                Dim dblRab1 As Double = 0
                Dim dblRab2 As Double = 0

                strT = Mid(Zeile, 142, 11)
                If IsNumeric(strT) Then
                    ' The field holds a line total; for example, "00000001260" with Menge 3 gives
                    ' 12.60 / 3, which is 4.2 after SetNachkomma with 2. With Menge 0 or less, the
                    ' total is used as it is.
                    If Menge > 0 Then
                        Me.EK = UtilDouble.SetNachkomma(CDbl(Val(strT)) / 100 / Menge, 2)
                    Else
                        Me.EK = CDbl(Val(strT)) / 100
                    End If
                End If

                strT = Mid(Zeile, 153, 5)
                If IsNumeric(strT) Then
                    ' For example, "02500" becomes a discount fraction of 0.25.
                    dblRab1 = CDbl(Val(strT)) / 10000
                    Row.Rabatt_1 = dblRab1
                End If

                strT = Mid(Zeile, 158, 5)
                If IsNumeric(strT) Then
                    dblRab2 = CDbl(strT) / 10000
                    Row.Rabatt_2 = dblRab2
                End If


                ' Without a net value but with a list price, EK is derived from the list price by
                ' subtracting each non-zero discount in turn. Each step also divides by Menge when
                ' Menge is not zero. For example, ListenVK 100, discount 0.25, Menge 2 and no
                ' second discount give (100 - 25) / 2 = 37.5.
                If Me.EK = 0 AndAlso Me.ListenVK <> 0 Then
                    Me.EK = Me.ListenVK

                    If dblRab1 <> 0 Then
                        If Menge <> 0 Then
                            Me.EK = UtilDouble.SetNachkomma((Me.EK - Me.EK * dblRab1) / Menge, 2)
                        Else
                            Me.EK = UtilDouble.SetNachkomma((Me.EK - Me.EK * dblRab1), 2)
                        End If
                    End If

                    If dblRab2 <> 0 Then
                        If Menge <> 0 Then
                            Me.EK = UtilDouble.SetNachkomma((Me.EK - Me.EK * dblRab2) / Menge, 2)
                        Else
                            Me.EK = UtilDouble.SetNachkomma((Me.EK - Me.EK * dblRab2), 2)
                        End If
                    End If
                End If

                Row.Netto = Me.EK

            Else
                ' In the extended layout, the prices are read directly, the price unit is the
                ' single character at column 141, discounts are divided by 100 instead of 10000,
                ' and the LV number is read untrimmed from column 163.
                strT = Mid(Zeile, 130, 11)
                If IsNumeric(strT) Then
                    Row.Brutto = CDbl(strT) / 100
                End If

                Row.PreisEinheit = Mid(Zeile, 141, 1)

                strT = Mid(Zeile, 142, 11)
                If IsNumeric(strT) Then  'Nettostückpreis - kein Menge * Nettostückpreis
                    Row.Netto = CDbl(strT) / 100
                    If Menge <> 0 Then
                        Row.Netto = UtilDouble.SetNachkomma(Row.Netto / Menge, 2)
                    End If
                End If

                strT = Mid(Zeile, 153, 5)
                If IsNumeric(strT) Then
                    Row.Rabatt_1 = CDbl(strT) / 100
                End If

                strT = Mid(Zeile, 158, 5)
                If IsNumeric(strT) Then
                    Row.Rabatt_2 = CDbl(strT) / 100
                End If

                Row.LeistungsverzeichnisNr = Mid(Zeile, 163, 18)

            End If

            ' Applies to both layouts: a three-character unit at column 184.
            Row.Mengeneinheit = Mid(Zeile, 184, 3).Trim

            Return True
        End If

        Return False

    End Function


    ''' <summary>
    ''' ParentCol must not be Nothing, because its Count plus one is passed to the base constructor.
    ''' The row is attached only after base construction.
    ''' </summary>
    Public Sub New(ParentCol As clsBasePositionCollection, R As Quatero.Basis.DataSets.tblLaum_Positionen.Laum_PositionenRow)
        MyBase.New(ParentCol, ParentCol.Count + 1, "")
        Me.Row = R
    End Sub

    ''' <summary>
    ''' Raises the interface event, so every setter in this class that calls PropertyChanged reaches
    ''' bound views.
    ''' </summary>
    Public Overrides Sub PropertyChanged(Name As String)
        RaiseEvent INotifyPropertyChanged_PropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


    Public Overloads Property ParentPositionCollection() As clsBasePositionCollection
        Get
            Return CType(MyBase.ParentPositionCollection, clsBasePositionCollection)
        End Get
        Set(value As clsBasePositionCollection)
            MyBase.ParentPositionCollection = value
        End Set
    End Property

    ''' <summary>
    ''' Changing the selection makes the parent UGL collection refresh its AnzahlSelected1 property
    ''' and raise its selection-count event. Selection also decides which POT records Langtext and
    ''' MarkierePOT_ElementeAlsVerarbeitet take into account.
    ''' </summary>
    Public Overrides Property Selected1() As Boolean
        Get
            Return MyBase.Selected1
        End Get
        Set(value As Boolean)
            MyBase.Selected1 = value
            With TryCast(ParentPositionCollection, clsUGLPositionCollection)
                .MyPropertyChanged("AnzahlSelected1")
                .RaiseEvent_AnzahlSelected1Changed()
            End With

        End Set
    End Property


    Public Overrides Function PositionKalkulieren() As clsKalkulationDetails
        Throw New NotImplementedException()
    End Function


    Public Overrides Function PaketKalkulieren(MittelwerteBerechnen As Boolean, DruckwerteKalkulieren As Boolean) As clsKalkulationDetails
        Throw New NotImplementedException()
    End Function
End Class
