' Option Compare Text makes every = and <> string comparison below case-insensitive, including the
' POT check in TryParse. The class holds one fixed-width POT text record of a UGL file: up to four
' 40-character text lines in a Laum_Texte row, plus the PosNrHW and PosNrGH of the position they
' belong to. TryParse fills the row from a file line, and Write produces the line again. CopyFrom
' and CopyTo convert between the record and a project position. Consecutive POT records with equal
' position numbers form one long text, which CopyTo gathers into Langtext and which is selected as
' a unit.
Option Compare Text
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports System.ComponentModel
Imports Quatero.Lager
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datenbank

Public Class clsUGLSatz_POT
    Inherits clsBaseImportExportSatz
    Implements INotifyPropertyChanged

    Public Property AnzeigeFarbe As System.Windows.Media.Brush
    Public ReadOnly Property ToolTipText As String = ""

    ''' <summary>
    ''' No checks are made for this record type, so it reports neither warnings nor errors.
    ''' </summary>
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

    ''' <summary>
    ''' Typed access to the base objRow, which the constructor sets; every parse, write and copy
    ''' step goes through it.
    ''' </summary>
    Public Property Row As tblLaum_Texte.Laum_TexteRow
        Get
            Return objRow
        End Get
        Set(value As tblLaum_Texte.Laum_TexteRow)
            objRow = value
        End Set
    End Property

    Public Overrides ReadOnly Property KZ As String
        Get
            Return "POT"
        End Get
    End Property

    Public Overrides Sub ReadFromArtikel(objSource As Quatero.Artikel.Daten.Sätze.ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Collection, Rohstoffe As Collection, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)

    End Sub

    Public Overrides Function CanCopyFrom(Src As clsBasePosition) As Boolean
        If TypeOf Src Is clsBaseProjektRegiePosition Then Return True
        If TypeOf Src Is clsUGLSatz_P Then Return True
        Return MyBase.CanCopyFrom(Src)
    End Function

    Public Overrides Sub CopyFrom(P As clsBasePosition)
        Dim C = TryCast(P, clsBaseProjektRegiePosition)
        If C IsNot Nothing Then
            ' The import/export object's default HKZ is preferred; if reaching it throws, the
            ' source position's HKZ is used instead.
            Try
                HKZ = DirectCast(ParentPositionCollection, clsUGLPositionCollection).ParentUGLImportExport.VorgabeHKZ
            Catch ex As Exception
                HKZ = C.HKZ
            End Try
            ' The lines are rewrapped only when some line exceeds the 40-column field; otherwise
            ' they are copied one to one.
            If C.Kurz1.Length > 40 OrElse C.Kurz2.Length > 40 OrElse C.Kurz3.Length > 40 OrElse C.Kurz4.Length > 40 Then
                Dim S As String = ""
                ' Joins the lines with single spaces and skips empty ones after the first; for
                ' example "Kabel", "", "NYM" gives "Kabel NYM".
                For i = 1 To 4
                    If S <> "" AndAlso C.Kurz(i) <> "" Then
                        S += " " & C.Kurz(i)
                    ElseIf S = "" Then
                        S = C.Kurz(i)
                    End If
                Next
                ' FlattenString wraps at width 40; only the first four resulting lines are kept,
                ' and any further ones are dropped.
                S = UtilString.FlattenString(S, 40)
                Dim St() As String = S.Split(ControlChars.CrLf)
                For i = 0 To UBound(St)
                    Select Case i
                        Case 0
                            Row.Text_1 = St(0)
                        Case 1
                            Row.Text_2 = St(1)
                        Case 2
                            Row.Text_3 = St(2)
                        Case 3
                            Row.Text_4 = St(3)
                    End Select
                Next
            Else
                Row.Text_1 = C.Kurz1
                Row.Text_2 = C.Kurz2
                Row.Text_3 = C.Kurz3
                Row.Text_4 = C.Kurz4
            End If

            Row.Kennung = KZ
            Row.PosNrGH = StrDup(10, "0")
        End If
    End Sub

    Public Overrides Function CanCopyTo(Dest As clsBasePosition) As Boolean
        If TypeOf Dest Is clsBaseProjektRegiePosition Then Return True
        Return False
    End Function

    Public Overrides Sub CopyTo(P As clsBasePosition)
        Dim C = TryCast(P, clsBaseProjektRegiePosition)
        Dim LangText As String = ""
        ' If the record just before this one is a selected P record of the same position, that
        ' record handles the copy, so this call returns without touching P.
        Dim Index As Integer = ParentPositionCollection.Items.IndexOf(Me)
        If Index > 0 Then
            Dim S As clsBaseProjektRegiePosition = ParentPositionCollection.Items(Index - 1)
            Dim sUGLSatz_P As clsUGLSatz_P = TryCast(S, clsUGLSatz_P)
            If sUGLSatz_P IsNot Nothing Then
                If sUGLSatz_P.Selected1 AndAlso sUGLSatz_P.Row.PosNrGH.Trim = Me.Row.PosNrGH.Trim AndAlso sUGLSatz_P.Row.PosNrHW.Trim = Me.Row.PosNrHW.Trim Then
                    Return
                End If
            End If
        End If
        ' Walks forward starting at this record itself. Each POT with equal trimmed numbers adds
        ' its four lines to LangText, trailing blanks removed and CrLf appended. POTs of other
        ' positions are skipped, and the first non-POT ends the walk.
        For i As Integer = ParentPositionCollection.Items.IndexOf(Me) To ParentPositionCollection.Count - 1
            Dim S As clsBaseProjektRegiePosition = ParentPositionCollection.Items(i)
            Dim sUGLSatz_POT As clsUGLSatz_POT = TryCast(S, clsUGLSatz_POT)
            If sUGLSatz_POT IsNot Nothing Then
                If sUGLSatz_POT.Row.PosNrGH.Trim = Me.Row.PosNrGH.Trim AndAlso sUGLSatz_POT.Row.PosNrHW.Trim = Me.Row.PosNrHW.Trim Then
                    LangText &= sUGLSatz_POT.Row.Text_1.TrimEnd & ControlChars.CrLf
                    LangText &= sUGLSatz_POT.Row.Text_2.TrimEnd & ControlChars.CrLf
                    LangText &= sUGLSatz_POT.Row.Text_3.TrimEnd & ControlChars.CrLf
                    LangText &= sUGLSatz_POT.Row.Text_4.TrimEnd & ControlChars.CrLf
                End If
            Else
                Dim sUGLSatz_P As clsUGLSatz_P = TryCast(S, clsUGLSatz_P)
                If sUGLSatz_P IsNot Nothing Then
                    ' A selected P record of the same position right after the text block takes
                    ' over the whole copy, and the gathered text is discarded.
                    If sUGLSatz_P.Selected1 Then
                        If sUGLSatz_P.Row.PosNrGH.Trim = Me.Row.PosNrGH.Trim AndAlso sUGLSatz_P.Row.PosNrHW.Trim = Me.Row.PosNrHW.Trim Then
                            sUGLSatz_P.CopyTo(P)
                            Return
                        End If
                    End If
                End If
                Exit For
            End If
        Next


        ' Kurz1 to Kurz4 come from this record alone, while Langtext covers the whole block
        ' including it; two matching POTs give eight lines.
        If C IsNot Nothing Then
            C.Kurz1 = Row.Text_1.TrimEnd
            C.Kurz2 = Row.Text_2.TrimEnd
            C.Kurz3 = Row.Text_3.TrimEnd
            C.Kurz4 = Row.Text_4.TrimEnd
            C.Langtext = LangText
        End If


    End Sub
    ''' <summary>
    ''' Setting the flag also announces the warning and error related names, so bound views re-read
    ''' them.
    ''' </summary>
    Private intInfoFlag As Integer = 0
    Public Overridable Property InfoFlag As Integer
        Get
            Return intInfoFlag
        End Get
        Set(value As Integer)
            intInfoFlag = value
            PropertyChanged("InfoFlag", False)
            PropertyChanged("HatWarnung", False)
            PropertyChanged("WarnungenToolTip", False)
            PropertyChanged("HatFehler", False)
            PropertyChanged("FehlerToolTip", False)
        End Set
    End Property

    Public Overrides Sub UpdateAuftragPosition()
    End Sub

    ''' <summary>
    ''' Builds a 200-character line. It starts with POT, then PosNrHW and PosNrGH as ten-digit
    ''' numbers, for example "12" becomes 0000000012. Next come Text_1 to Text_3, left-aligned in 40
    ''' columns with CR and LF removed, then 57 blanks. Text_4 is not written.
    ''' </summary>
    Public Overrides Sub Write(m_fs As System.IO.StreamWriter)
        m_fs.WriteLine(KZ & Format(Val(Row.PosNrHW), StrDup(10, "0")) & Format(Val(Row.PosNrGH), StrDup(10, "0")) & String.Format("{0,-40:G}", Row.Text_1.Replace(ControlChars.Lf, "").Replace(ControlChars.Cr, "")) & String.Format("{0,-40:G}", Row.Text_2.Replace(ControlChars.Lf, "").Replace(ControlChars.Cr, "")) & String.Format("{0,-40:G}", Row.Text_3.Replace(ControlChars.Lf, "").Replace(ControlChars.Cr, "")) & String.Format("{0,-18:G}", "") & StrDup(39, " "))
    End Sub

    ''' <summary>
    ''' Each CutLeft call takes the next field from the front of S, in Write's column order. A line
    ''' without POT returns False and leaves the row unchanged.
    ''' </summary>
    Public Overrides Function TryParse(S As String) As Boolean
        If UtilString.CutLeft(S, 3) = KZ Then
            Row.Kennung = KZ
            Row.PosNrHW = RTrim(UtilString.CutLeft(S, 10))
            Row.PosNrGH = RTrim(UtilString.CutLeft(S, 10))
            Row.Text_1 = RTrim(UtilString.CutLeft(S, 40))
            Row.Text_2 = RTrim(UtilString.CutLeft(S, 40))
            Row.Text_3 = RTrim(UtilString.CutLeft(S, 40))
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The position number is one past the collection's count, and the row takes the collection's
    ''' KopfNummer.
    ''' </summary>
    Public Sub New(ParentCol As clsUGLPositionCollection, R As tblLaum_Texte.Laum_TexteRow)
        MyBase.New(ParentCol, ParentCol.Count + 1, "")
        Row = R
        Row.KopfNummer = ParentCol.KopfNummer

    End Sub

    ''' <summary>
    ''' Copies the state to every other POT in the collection with identical PosNrGH and PosNrHW.
    ''' Each record stores the value before looping and only differing siblings are set, so the
    ''' mutual calls stop once the block agrees.
    ''' </summary>
    Public Overrides Property Selected1Direkt As Boolean
        Get
            Return MyBase.Selected1Direkt
        End Get
        Set(value As Boolean)
            MyBase.Selected1Direkt = value
            For Each UGL As clsBaseImportExportSatz In ParentPositionCollection.Items
                Dim sUGLSatz_POT As clsUGLSatz_POT = TryCast(UGL, clsUGLSatz_POT)
                If sUGLSatz_POT IsNot Nothing Then
                    If Not sUGLSatz_POT.Equals(Me) AndAlso sUGLSatz_POT.Row.PosNrGH = Me.Row.PosNrGH AndAlso sUGLSatz_POT.Row.PosNrHW = Me.Row.PosNrHW AndAlso sUGLSatz_POT.Selected1Direkt <> value Then
                        sUGLSatz_POT.Selected1Direkt = value
                    End If
                End If
            Next
            ' The parent must be a clsUGLPositionCollection, which is told that the selected count
            ' changed.
            Dim Col As clsUGLPositionCollection = TryCast(ParentPositionCollection, clsUGLPositionCollection)
            Col.MyPropertyChanged("AnzahlSelected1")
            Col.RaiseEvent_AnzahlSelected1Changed()
        End Set
    End Property

    ''' <summary>
    ''' Same propagation as Selected1Direkt, started from the normal selection setter.
    ''' </summary>
    Public Overrides Property Selected1() As Boolean
        Get
            Return MyBase.Selected1()
        End Get
        Set(ByVal Value As Boolean)
            MyBase.Selected1() = Value
            'alle Zeilen  oder Überschriften updaten
            For Each UGL As clsBaseImportExportSatz In ParentPositionCollection.Items
                Dim sUGLSatz_POT As clsUGLSatz_POT = TryCast(UGL, clsUGLSatz_POT)
                If sUGLSatz_POT IsNot Nothing Then
                    If Not sUGLSatz_POT.Equals(Me) AndAlso sUGLSatz_POT.Row.PosNrGH = Me.Row.PosNrGH AndAlso sUGLSatz_POT.Row.PosNrHW = Me.Row.PosNrHW AndAlso sUGLSatz_POT.Selected1Direkt <> Value Then
                        sUGLSatz_POT.Selected1Direkt = Value
                    End If
                End If
            Next
            Dim Col As clsUGLPositionCollection = TryCast(ParentPositionCollection, clsUGLPositionCollection)
            Col.MyPropertyChanged("AnzahlSelected1")
            Col.RaiseEvent_AnzahlSelected1Changed()
        End Set
    End Property

    Private Event INotifyPropertyChanged_PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Overrides Sub PropertyChanged(Name As String)
        RaiseEvent INotifyPropertyChanged_PropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
End Class
