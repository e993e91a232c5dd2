' Represents one detail line of the Auftrag_Aufmass_Mengen_Details table: order number, sheet,
' running counter, row, index, formula number, factor, marker, formula text, result, remark, and
' up to five parameter values with operators. Most stored values live in private fields until
' objRow is set, and then in that bound data row. Each of those getters and setters checks objRow
' first and then raises PropertyChanged, so the same instance works before and after it is tied to
' the database. Derived classes parse and write the text format through the abstract members.
' SaveChanges writes the line to the table and binds objRow afterwards.
Option Compare Text
Imports Quatero.ProjektRegieauftrag.Basis

Public MustInherit Class clsBaseREBDatenzeile
    Inherits clsBaseDatenhandling
    ''' <summary>
    ''' Derived classes implement reading and writing a line through an open file number and parsing
    ''' one text line into these properties.
    ''' </summary>
    Public MustOverride Function ReadFromFile(ByVal intFileNr As Integer) As Integer
    Public MustOverride Sub WriteToFile(ByVal intFileNr As Integer)
    Public MustOverride Sub ZeileAuswerten(ByVal Zeile As String)

    ''' <summary>
    ''' Writes the source's property values directly into this instance's private fields, bypassing
    ''' objRow and raising no PropertyChanged. The copy therefore stays detached even when this
    ''' instance is bound. The loop starts at 1, like the numbered ParameterWert properties, so slot
    ''' 0 is left as it is.
    ''' </summary>
    Public Sub CopyToTemp(ByVal Quell As clsBaseREBDatenzeile)
        strAuftragNr = Quell.AuftragNr
        strBlattNr = Quell.BlattNr
        bytIndex = Quell.Index
        bytREB_FormelNr = Quell.REB_FormelNr
        strBemerkung = Quell.Bemerkung
        dblFaktor = Quell.Faktor
        dblErgebnis = Quell.Ergebnis
        strFormeltext = Quell.Formeltext
        ' LfdZaehler is declared without a type and so returns Object, which is why CInt is needed
        ' here.
        intLfdZaehler = CInt(Quell.LfdZaehler)
        Dim i As Integer
        For i = 1 To UBound(dblParameterWert)
            dblParameterWert(i) = Quell.ParameterWert(i)
        Next i
    End Sub
    ''' <summary>
    ''' Reads the source's private fields and assigns them through this instance's properties.
    ''' Values therefore land in objRow when this instance is bound, and each setter raises
    ''' PropertyChanged. This restores what CopyToTemp stored in a detached instance.
    ''' </summary>
    Public Sub CopyFromTemp(ByVal Quell As clsBaseREBDatenzeile)
        AuftragNr = Quell.strAuftragNr
        BlattNr = Quell.strBlattNr
        Index = Quell.bytIndex
        REB_FormelNr = Quell.bytREB_FormelNr
        Bemerkung = Quell.strBemerkung
        Faktor = Quell.dblFaktor
        Ergebnis = Quell.dblErgebnis
        Formeltext = Quell.strFormeltext
        LfdZaehler = Quell.intLfdZaehler
        Dim i As Integer
        For i = 1 To UBound(dblParameterWert)
            dblParameterWert(i) = Quell.dblParameterWert(i)
        Next i
    End Sub
    ''' <summary>
    ''' Values flow from the argument into this instance, despite the parameter name. They are read
    ''' through the argument's properties, so they come from its bound row if it has one.
    ''' </summary>
    Public Overloads Sub CopyTo(ByVal Ziel As clsBaseREBDatenzeile)
        AuftragNr = Ziel.AuftragNr
        BlattNr = Ziel.BlattNr
        Index = Ziel.Index
        REB_FormelNr = Ziel.REB_FormelNr
        Bemerkung = Ziel.Bemerkung
        Faktor = Ziel.Faktor
        Ergebnis = Ziel.Ergebnis
        Formeltext = Ziel.Formeltext
        LfdZaehler = Ziel.LfdZaehler
        Dim i As Integer
        For i = 1 To UBound(dblParameterWert)
            dblParameterWert(i) = Ziel.ParameterWert(i)
        Next i
    End Sub

    Property ParentREBDatei As clsREBDatei = Nothing
    Overridable Property DAVersion As String
    ''' <summary>
    ''' Values 0, 1 and 2 are tested as bit flags by HatFormelfehler, so a code can carry several
    ''' errors at once.
    ''' </summary>
    Enum REBFehlercode
        KeinFehler
        Formelfehler
        SpeichernFehler
    End Enum
    Private intFehlercode As Integer = 0
    ''' <summary>
    ''' The setter also notifies HatFormelfehler because that property is computed from this code.
    ''' </summary>
    Overridable Property Fehlercode As Integer
        Get
            Return intFehlercode
        End Get
        Set(ByVal Value As Integer)
            intFehlercode = Value
            PropertyChanged("Fehlercode")
            PropertyChanged("HatFormelfehler")
        End Set
    End Property
    ReadOnly Property HatFormelfehler As Boolean
        Get
            ' Masks out the Formelfehler bit. For example, code 3 gives 3 And 1 = 1, which is
            ' True, while code 2 gives 2 And 1 = 0, which is False.
            Return (Fehlercode And REBFehlercode.Formelfehler) = REBFehlercode.Formelfehler
        End Get
    End Property
    Dim strFehlertexte As String
    Property Fehlertexte As String
        Get
            Return strFehlertexte
        End Get
        Set(ByVal Value As String)
            strFehlertexte = Value
            PropertyChanged("Fehlertexte")
        End Set
    End Property
    Dim blnPositionNichtGefunden As Boolean
    Property PositionNichtGefunden As Boolean
        Get
            Return blnPositionNichtGefunden
        End Get
        Set(ByVal Value As Boolean)
            blnPositionNichtGefunden = Value
            PropertyChanged("PositionNichtGefunden")
        End Set
    End Property
    Dim blnVerarbeitet As Boolean = False
    Overridable Property Verarbeitet As Boolean
        Get
            Return blnVerarbeitet
        End Get
        Set(ByVal Value As Boolean)
            blnVerarbeitet = Value
            PropertyChanged("Verarbeitet")
        End Set
    End Property

    Dim strOZ As String
    Overridable Property OZ As String
        Get
            Return strOZ
        End Get
        Set(ByVal Value As String)
            ' Longer values are cut to 9 characters after a message box warns the user. For
            ' example, "1234567890" becomes "123456789".
            If Value.Length > 9 Then
                MsgBox("Achtung, OZ überschreitet maximale Länge von 9 Zeichen!")
                strOZ = Left(Value, 9)
            Else
                strOZ = Value
            End If
            PropertyChanged("OZ")
        End Set
    End Property
    Dim strAuftragNr As String
    Overridable Property AuftragNr As String
        Get
            If objRow Is Nothing Then
                Return strAuftragNr
            Else
                Return objRow.AuftragNr.ToString
            End If
        End Get
        Set(ByVal Value As String)
            If objRow Is Nothing Then
                strAuftragNr = Value
            Else
                objRow.AuftragNr = Value
            End If
            PropertyChanged("AuftragNr")
        End Set
    End Property
    ''' <summary>
    ''' When set, the bound properties read and write this data row instead of the private fields.
    ''' SaveChanges assigns it after a successful update or insert.
    ''' </summary>
    Friend objRow As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsRow
    Dim strBlattNr As String
    Overridable Property BlattNr As String
        Get
            If objRow Is Nothing Then
                Return strBlattNr
            Else
                Return objRow.BlattNr
            End If
        End Get
        Set(ByVal Value As String)
            If objRow Is Nothing Then
                strBlattNr = Value
            Else
                objRow.BlattNr = Value
            End If
            PropertyChanged("BlattNr")
        End Set
    End Property
    Dim intLfdZaehler As Integer
    ''' <summary>
    ''' Untyped, so the getter returns Object. The setter converts with CInt into either the field
    ''' or the row.
    ''' </summary>
    Overridable Property LfdZaehler
        Get
            If objRow Is Nothing Then
                Return intLfdZaehler
            Else
                Return objRow.LfdZaehler
            End If
        End Get
        Set(ByVal Value)
            If objRow Is Nothing Then
                intLfdZaehler = CInt(Value)
            Else
                objRow.LfdZaehler = CInt(Value)
            End If
            PropertyChanged("LfdZaehler")
        End Set
    End Property

    Dim bytZeile As Byte
    Overridable Property ZeileNr As Byte
        Get
            If objRow Is Nothing Then
                Return bytZeile
            Else
                Return objRow.ZeileNr
            End If
        End Get
        Set(ByVal Value As Byte)
            If objRow Is Nothing Then
                bytZeile = Value
            Else
                objRow.ZeileNr = Value
            End If
            PropertyChanged("ZeileNr")
            ' ZeileNrChar is derived from ZeileNr, so its binding is refreshed here too.
            PropertyChanged("ZeileNrChar")
        End Set
    End Property
    Overridable Property ZeileNrChar As Char
        Get
            ' Maps the row number to a letter starting at "A". For example, 0 gives "A" and 1
            ' gives "B".
            Return Chr(65 + ZeileNr)
        End Get
        Set(ByVal Value As Char)
            ' A digit is taken as its own value, so "3" gives 3. Any other character is counted
            ' from "A" plus 10, so "A" gives 10 and "C" gives 12.
            If CStr(Value) >= "0" AndAlso CStr(Value) <= "9" Then
                ZeileNr = CByte(Val(Value))
            Else
                ZeileNr = CByte(Asc(Value) - Asc("A") + 10)
            End If
            PropertyChanged("ZeileNrChar")
        End Set
    End Property

    Dim bytIndex As Byte
    Overridable Property Index As Byte
        Get
            If objRow Is Nothing Then
                Return bytIndex
            Else
                Return objRow.Index
            End If
        End Get
        Set(ByVal Value As Byte)
            If objRow Is Nothing Then
                bytIndex = Value
            Else
                objRow.Index = Value
            End If
            PropertyChanged("Index")
        End Set
    End Property

    Overridable Property IndexChar As Char
        Get
            ' Returns the decimal text of Index without surrounding spaces.
            Return CStr(Index).Trim
        End Get
        Set(ByVal Value As Char)
            ' Only the digits 0 to 9 are accepted; any other character leaves Index unchanged.
            ' Notification comes from the Index setter, as "Index".
            If CStr(Value) >= "0" AndAlso CStr(Value) <= "9" Then
                Index = CByte(Value.ToString)
            End If
        End Set
    End Property
    Dim bytREB_FormelNr As Byte
    Overridable Property REB_FormelNr As Byte
        Get
            If objRow Is Nothing Then
                Return bytREB_FormelNr
            Else
                Return objRow.REB_FormelNr
            End If
        End Get
        Set(ByVal Value As Byte)
            If objRow Is Nothing Then
                bytREB_FormelNr = Value
            Else
                objRow.REB_FormelNr = Value
            End If
            PropertyChanged("REB_FormelNr")
        End Set
    End Property

    Dim dblFaktor As Double
    Overridable Property Faktor As Double
        Get
            If objRow Is Nothing Then
                Return dblFaktor
            Else
                Return objRow.Faktor
            End If
        End Get
        Set(ByVal Value As Double)
            If objRow Is Nothing Then
                dblFaktor = Value
            Else
                objRow.Faktor = Value
            End If
            PropertyChanged("Faktor")
        End Set
    End Property

    Dim strKennzeichen As String = ""
    Overridable Property Kennzeichen As String
        Get
            If objRow Is Nothing Then
                Return strKennzeichen
            Else
                Return objRow.Kennzeichen
            End If
        End Get
        Set(ByVal Value As String)
            If objRow Is Nothing Then
                strKennzeichen = Value
            Else
                objRow.Kennzeichen = Value
            End If
            PropertyChanged("Kennzeichen")
        End Set
    End Property
    Overridable ReadOnly Property Adresse As String
        Get
            ' Joins the sheet number, padded or cut to 4 characters, with the row letter and the
            ' index. For example, BlattNr "12", ZeileNr 1 and Index 3 give "12  B3".
            Return FormatAsFixedString(BlattNr, Len:=4) & CStr(ZeileNrChar) & IndexChar
        End Get
    End Property
    ''' <summary>
    ''' Stored in Faktor, so setting one changes the other. Reading rounds with CShort, so a Faktor
    ''' of 2.5 yields 2 and 3.5 yields 4.
    ''' </summary>
    Property AnzahlParameter As Short
        Get
            Return CShort(Me.Faktor)
        End Get
        Set(ByVal Value As Short)
            Me.Faktor = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds six slots, 0 to 5; the named accessors use 1 to 5. These values are not written to
    ''' objRow.
    ''' </summary>
    Dim dblParameterWert(5) As Double
    ''' <summary>
    ''' Indexed access raises no PropertyChanged, unlike ParameterWert1 to ParameterWert5.
    ''' </summary>
    Default Overridable Property ParameterWert(ByVal Index As Integer) As Double
        Get
            Return dblParameterWert(Index)
        End Get
        Set(ByVal Value As Double)
            dblParameterWert(Index) = Value
        End Set
    End Property
    Overridable Property ParameterWert1 As Double
        Get
            Return dblParameterWert(1)
        End Get
        Set(ByVal Value As Double)
            dblParameterWert(1) = Value
            PropertyChanged("ParameterWert1")
        End Set
    End Property
    Overridable Property ParameterWert2 As Double
        Get
            Return dblParameterWert(2)
        End Get
        Set(ByVal Value As Double)
            dblParameterWert(2) = Value
            PropertyChanged("ParameterWert2")
        End Set
    End Property
    Overridable Property ParameterWert3 As Double
        Get
            Return dblParameterWert(3)
        End Get
        Set(ByVal Value As Double)
            dblParameterWert(3) = Value
            PropertyChanged("ParameterWert3")
        End Set
    End Property
    Overridable Property ParameterWert4 As Double
        Get
            Return dblParameterWert(4)
        End Get
        Set(ByVal Value As Double)
            dblParameterWert(4) = Value
            PropertyChanged("ParameterWert4")
        End Set
    End Property
    Overridable Property ParameterWert5 As Double
        Get
            Return dblParameterWert(5)
        End Get
        Set(ByVal Value As Double)
            dblParameterWert(5) = Value
            PropertyChanged("ParameterWert5")
        End Set
    End Property
    Dim strRechenzeichen(5) As String
    Overridable Property Rechenzeichen(ByVal Index As Integer) As String
        Get
            Return strRechenzeichen(Index)
        End Get
        Set(ByVal Value As String)
            strRechenzeichen(Index) = Value
        End Set
    End Property
    Overridable Property Rechenzeichen1 As String
        Get
            Return strRechenzeichen(1)
        End Get
        Set(ByVal Value As String)
            strRechenzeichen(1) = Value
            PropertyChanged("Rechenzeichen1")
        End Set
    End Property
    Overridable Property Rechenzeichen2 As String
        Get
            Return strRechenzeichen(2)
        End Get
        Set(ByVal Value As String)
            strRechenzeichen(2) = Value
            PropertyChanged("Rechenzeichen2")
        End Set
    End Property
    Overridable Property Rechenzeichen3 As String
        Get
            Return strRechenzeichen(3)
        End Get
        Set(ByVal Value As String)
            strRechenzeichen(3) = Value
            PropertyChanged("Rechenzeichen3")
        End Set
    End Property
    Overridable Property Rechenzeichen4 As String
        Get
            Return strRechenzeichen(4)
        End Get
        Set(ByVal Value As String)
            strRechenzeichen(4) = Value
            PropertyChanged("Rechenzeichen4")
        End Set
    End Property
    Overridable Property Rechenzeichen5 As String
        Get
            Return strRechenzeichen(5)
        End Get
        Set(ByVal Value As String)
            strRechenzeichen(5) = Value
            PropertyChanged("Rechenzeichen5")
        End Set
    End Property
    ''' <summary>
    ''' Works on a local copy of the line, consuming it left to right with NextString. The first
    ''' field is 9 characters and the next four are 6. Each numeric field is divided by 1000 and
    ''' followed by one operator character. For example, "000002500*001500+" gives
    ''' ParameterWert(1)=2.5 with "*", then ParameterWert(2)=1.5 with "+".
    ''' </summary>
    Public Sub ParameterWerteAuslesen(ByVal BemerkungZeile As String)
        Dim i As Integer
        Dim s As String

        For i = 1 To 5
            If i = 1 Then
                s = Me.NextString(BemerkungZeile, 9)
            Else
                s = Me.NextString(BemerkungZeile, 6)
            End If
            ' When a field is not numeric, no operator character is consumed and the slot keeps
            ' its previous value and operator.
            If IsNumeric(s) Then
                Me.ParameterWert(i) = Val(s) / 1000
                Me.Rechenzeichen(i) = Me.NextString(BemerkungZeile, 1)
            End If
        Next i
    End Sub
    Overridable Property Rest As String
        Get
            Return strRest
        End Get
        Set(ByVal Value As String)
            strRest = Value
            PropertyChanged("Rest")
        End Set
    End Property
    Overridable Property evrovan_Formeltext As String
    Overridable Property Formeltext As String
        Get
            If objRow Is Nothing Then
                Return strFormeltext
            Else
                ' In the bound row the formula text is stored in the BerechnungsFeld column.
                Return objRow.BerechnungsFeld.ToString
            End If
        End Get
        Set(ByVal Value As String)
            If objRow Is Nothing Then
                strFormeltext = Value
            Else
                objRow.BerechnungsFeld = Value
            End If
            PropertyChanged("Formeltext")
        End Set
    End Property
    Overridable Property Ergebnis As Double
        Get
            If objRow Is Nothing Then
                Return dblErgebnis
            Else
                Return objRow.Ergebnis
            End If
        End Get
        Set(ByVal Value As Double)
            If objRow Is Nothing Then
                dblErgebnis = Value
            Else
                objRow.Ergebnis = Value
            End If
            PropertyChanged("Ergebnis")
        End Set
    End Property

    Private strRest As String
    Private strFormeltext As String = ""
    Private dblErgebnis As Double
    Private strBemerkung As String = ""

    Overridable Property Bemerkung As String
        Get
            If objRow Is Nothing Then
                Return strBemerkung
            Else
                Return objRow.Bemerkung.ToString
            End If
        End Get
        Set(ByVal Value As String)
            If objRow Is Nothing Then
                strBemerkung = Value
            Else
                objRow.Bemerkung = Value
            End If
            PropertyChanged("Bemerkung")
        End Set
    End Property

    ''' <summary>
    ''' Returns the first Len characters and removes them from the caller's string. At most 200
    ''' characters are kept as the remainder. For example, "ABCDEF" with Len 2 returns "AB" and
    ''' leaves "CDEF". When the string is shorter than Len, the whole string is returned and the
    ''' remainder is empty.
    ''' </summary>
    Friend Function NextString(ByRef Zeile As String, ByVal Len As Short) As String
        NextString = Left(Zeile, Len)
        Zeile = Mid(Zeile, Len + 1, 200)
    End Function
    ''' <summary>
    ''' Cuts S to Len characters and pads it with spaces up to Len. With the default, "12" and Len 4
    ''' give "12  "; with LinksBündig False they give "  12".
    ''' </summary>
    Public Function FormatAsFixedString(ByVal S As String, ByVal Len As Integer, Optional ByVal LinksBündig As Boolean = True) As String
        Dim myString As String
        myString = Left(S, Len)
        If myString.Length < Len Then
            If LinksBündig Then
                Return myString & StrDup(Len - myString.Length, " ")
            Else
                Return StrDup(Len - myString.Length, " ") & myString
            End If
        Else
            Return myString
        End If
    End Function

    Public Overrides Sub Delete()
    End Sub
    Public Overrides Sub SaveChanges()
        ' A bound row is written back directly. Otherwise the row is looked up by its key
        ' (AuftragNr, BlattNr, LfdZaehler, ZeileNr, Index). If exactly one row matches, it is
        ' updated; if none matches, a new row is inserted. Either way objRow points to the stored
        ' row afterwards, unless an exception is raised.
        Dim Ta As New tblAuftrag_Aufmass_Mengen_DetailsTableAdapters.Auftrag_Aufmass_Mengen_DetailsTableAdapter

        If Not (objRow Is Nothing) Then
            Ta.Update(objRow)
        Else
            Dim Dt As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsDataTable
            Dt = Ta.GetDataByPK(Me.AuftragNr, Me.BlattNr, CInt(Me.LfdZaehler), Me.ZeileNr, Me.Index)
            If Dt.Rows.Count = 1 Then
                Dim Dr As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsRow
                Dr = CType(Dt.Rows(0), tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsRow)
                Dim fp As clsFormelParser = Nothing
                Try
                    ' The parser is shared through ParentREBDatei, which creates it on first use.
                    ' Without a parent, a new parser is created for this call.
                    If fp Is Nothing Then
                        If Not (ParentREBDatei Is Nothing) Then
                            If ParentREBDatei.FormelParser Is Nothing Then
                                ParentREBDatei.FormelParser = New clsFormelParser
                            End If
                            fp = ParentREBDatei.FormelParser
                        Else
                            fp = New clsFormelParser
                        End If
                    End If
                    Try
                        ' Val only reads a dot as the decimal separator, so a comma in the
                        ' parser's output is replaced first. For example, "2,5" becomes "2.5",
                        ' which is 2.5. If evaluation throws, the result is 0.
                        Dr.Ergebnis = Val(Replace(fp.EvalFormel(Me.Formeltext), ",", ".", Compare:=vbTextCompare))
                    Catch ex As Exception
                        Dr.Ergebnis = 0
                    End Try
                    ' Copies this instance's values onto the found row, trimming trailing spaces
                    ' from the formula text and remark, then saves it and binds it.
                    Dr.Index = Me.Index
                    Dr.REB_FormelNr = Me.REB_FormelNr
                    Dr.Faktor = Me.Faktor
                    Dr.Kennzeichen = Me.Kennzeichen
                    Dr.Ergebnis = Me.Ergebnis
                    Dr.BerechnungsFeld = Me.Formeltext.TrimEnd
                    Dr.Bemerkung = Me.Bemerkung.TrimEnd
                    Ta.Update(Dr)
                    Me.objRow = Dr
                Catch ex As Exception
                End Try
            Else
                ' The insert uses the current values as they are. The new row is then read back by
                ' the same key so that later saves take the bound path.
                Ta.Insert(Me.AuftragNr, Me.BlattNr, CInt(Me.LfdZaehler), Me.ZeileNr, Me.Index, Me.REB_FormelNr, Me.Faktor, Me.Kennzeichen, Me.Formeltext.ToString, Me.Ergebnis, Me.Bemerkung.ToString)
                Try
                    Me.objRow = CType(Ta.GetDataByPK(Me.AuftragNr, Me.BlattNr, CInt(Me.LfdZaehler), Me.ZeileNr, Me.Index).Rows(0), tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsRow)
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Does nothing in this class; derived classes may override it.
    ''' </summary>
    Overridable Sub SaveToAufmassMengen()
    End Sub
End Class
