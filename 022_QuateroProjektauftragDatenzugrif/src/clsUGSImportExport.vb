' Reads and writes fixed-width UGS text files that consist of one header line starting with V
' followed by data lines starting with A. The header line becomes a clsUGSSatz_V in Kopfzeilen,
' and each A line becomes a clsUGSSatz_A in Datenzeilen. WriteFile lets every record format
' itself, in the order header, data, footer. clsUGSPositionCollection adapts the base position
' collection to purely in-memory use: its database hooks do nothing, and copy or move first prunes
' the incoming records. Option Compare Text makes string comparisons with = and <>
' case-insensitive, so a header starting with a lowercase v is also accepted.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Vorgaben

Imports System.Data.SqlClient
Imports Quatero.Basis.DataSets.DataSet_Auftragsverwaltung

Public Class clsUGSImportExport
    Inherits clsBaseFileImportExport

    ''' <summary>
    ''' Extended-layout flag. ReadFile sets it only when the header line is longer than the standard
    ''' 103 characters; otherwise it keeps its previous value.
    ''' </summary>
    Private blnErweiterteUGS As Boolean = False


    ''' <summary>
    ''' Accepts a file only when the base class classifies it as the UGS file type.
    ''' </summary>
    Public Overrides Function CanComputeFile(ByVal FileName As String) As Boolean
        Dim Dateityp As TypSchnittstellendateiArt = clsBaseFileImportExport.GetDateityp(FileName)
        If Dateityp = TypSchnittstellendateiArt.UGS Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Overrides Function CreateNewInstance() As clsBaseFileImportExport
        Return New clsUGSImportExport
    End Function
    ''' <summary>
    ''' A VB array declared with (1) has two slots. Only index 1 receives the new A record bound to
    ''' P, and index 0 stays Nothing.
    ''' </summary>
    Public Overrides Function CreateNewElements(ByVal P As ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition) As ProjektRegieauftrag.Basis.clsBaseImportExportSatz()
        Dim AfterSatz(1) As clsBaseImportExportSatz
        AfterSatz(1) = CreateSatz_A()
        AfterSatz(1).AuftragPosition = P
        Return AfterSatz
    End Function


    ''' <summary>
    ''' The header record is numbered one past the current header count. It is not added here;
    ''' ReadFile adds it itself.
    ''' </summary>
    Public Overridable Function CreateSatz_V() As clsUGSSatz_V
        CreateSatz_V = New clsUGSSatz_V(Kopfzeilen, Kopfzeilen.Count + 1, "")
    End Function

    ''' <summary>
    ''' Count + +1 is a unary plus and evaluates to Count + 1.
    ''' </summary>
    Public Overridable Function CreateSatz_A() As clsUGSSatz_A
        CreateSatz_A = New clsUGSSatz_A(Datenzeilen, Datenzeilen.Count + +1, "")
    End Function

    Public Overrides Property Dateiname() As String
        Get
            Return MyBase.Dateiname
        End Get
        Set(ByVal Value As String)
            ' After the base stores the name, the notification for ShowVorlaufFelder makes
            ' bindings re-read that property.
            MyBase.Dateiname = Value
            PropertyChanged("ShowVorlaufFelder")
        End Set
    End Property

    Public Property ErweiterteUGS() As Boolean
        Get
            Return blnErweiterteUGS
        End Get
        Set(ByVal value As Boolean)
            blnErweiterteUGS = value

            ' The flag is mirrored onto the data-record collection, where records can read it
            ' through their parent collection. The cast fails if Datenzeilen has been replaced by
            ' another collection type.
            CType(Me.Datenzeilen, clsUGSPositionCollection).ErweiterteUGS = value
            PropertyChanged("ErweiterteUGS")

        End Set
    End Property

    ''' <summary>
    ''' Heuristic check that opens the file with the legacy file-number API and requires the first
    ''' line to start with V. The line after the header is skipped uncounted. Among the following
    ''' lines, more than 80 percent must start with A.
    ''' </summary>
    Public Shared Function IsUGSDatei(ByVal Filename As String) As Boolean
        Dim file_no As Integer = FreeFile()
        Dim avz, acz As Integer
        avz = 0
        acz = 0
        IsUGSDatei = False


        FileOpen(file_no, Filename, OpenMode.Input)
        ' Datensatz durchlaufen und Kopfdaten lesen
        If Not EOF(file_no) Then
            Dim zeile As String = LineInput(file_no)
            If Left(zeile, 1) = "V" Then
                ' This line is read and discarded, so it never enters either count.
                zeile = LineInput(file_no)
                While Not EOF(file_no)
                    avz += 1
                    zeile = LineInput(file_no)
                    Select Case zeile.First
                        Case "A"
                            acz += 1
                    End Select
                End While
                ' Uses floating division. For example, 9 A lines out of 10 gives 0.9 and returns
                ' True, while 8 of 10 gives exactly 0.8 and returns False. With no counted lines,
                ' 0/0 is NaN, the comparison is false, and the result is False.
                If (acz / avz) > 0.8 Then
                    IsUGSDatei = True
                Else
                    IsUGSDatei = False
                End If
            End If
        Else
            IsUGSDatei = False
        End If
        FileClose(file_no)
    End Function

    ''' <summary>
    ''' Replaces the loaded content with the file's records. Only the first line is tested for V.
    ''' Lines that follow and start with anything other than A are ignored. An exception inside the
    ''' read loop is shown in a message box and the file is still closed. If FileOpen itself throws,
    ''' the outer handler sets False without a dialog.
    ''' </summary>
    Public Overrides Function ReadFile(ByVal FileName As String) As Boolean
        Try
            Dim file_no As Integer = FreeFile()
            Dim vsatz As clsUGSSatz_V
            Dim asatz As clsUGSSatz_A
            FileOpen(file_no, FileName, OpenMode.Input)
            Try
                ' Datensatz durchlaufen und Kopfdaten lesen
                If Not EOF(file_no) Then
                    Dim zeile As String = LineInput(file_no)
                    ' Old content is cleared only when the file has at least one line, so an empty
                    ' file leaves previously loaded records in place.
                    Kopfzeilen.Clear()
                    Datenzeilen.Clear()
                    Select Case Left(zeile, 1)
                        Case "V"
                            ' A standard header is exactly 103 characters. Text beyond it,
                            ' starting at 1-based position 88 as counted by Mid, switches the
                            ' extended layout on before any record is created.
                            If zeile.Length > 103 Then
                                If (Trim(Mid(zeile, 88, 80))) <> "" Then
                                    Me.ErweiterteUGS = True
                                Else
                                    Me.ErweiterteUGS = False
                                End If
                            End If
                            vsatz = CreateSatz_V()
                            vsatz.TryParse(zeile)
                            Kopfzeilen.Add(vsatz)
                            ' A records are added through the backing field of Datenzeilen, in
                            ' file order.
                            While Not EOF(file_no)
                                zeile = LineInput(file_no)
                                Select Case zeile.First
                                    Case "A"
                                        asatz = CreateSatz_A()
                                        asatz.TryParse(zeile)
                                        objDatenzeilen.Add(asatz)
                                End Select
                            End While
                            ReadFile = True
                        Case Else
                            ReadFile = False
                    End Select
                End If
            Catch ex As Exception
                ReadFile = False
                MsgBox(ex.ToString)
            Finally
                FileClose(file_no)
            End Try

            ReadFile = True
        Catch ex As Exception
            ReadFile = False
        End Try
        ' The collection notifications are raised whatever the outcome, so bindings refresh even
        ' after a failed read.
        PropertyChanged("Kopfzeilen")
        PropertyChanged("Datenzeilen")

        PropertyChanged("Fusszeilen")
    End Function

    ''' <summary>
    ''' FileMode.Create truncates or creates the target. An exception while writing propagates to
    ''' the caller.
    ''' </summary>
    Public Overrides Function WriteFile(ByVal FileName As String) As Boolean
        Dim file_no As Integer = FreeFile()
        Dim fs As New System.IO.FileStream(FileName, IO.FileMode.Create)
        ' Code page 850 is the DOS Western European encoding used for the output.
        Dim w As New System.IO.StreamWriter(fs, System.Text.Encoding.GetEncoding(850))


        If objKopfzeilen IsNot Nothing Then
            ' For each record, the record writes its own line and DatensatzExportiert is then
            ' raised for it, collection by collection.
            For Each zeile As clsBaseImportExportSatz In objKopfzeilen.Items
                zeile.Write(w)
                DatensatzExportiert(zeile)
            Next
        End If

        If objDatenzeilen IsNot Nothing Then
            For Each zeile As clsBaseImportExportSatz In objDatenzeilen.Items
                zeile.Write(w)
                DatensatzExportiert(zeile)
            Next
        End If

        If objFusszeilen IsNot Nothing Then
            For Each zeile As clsBaseImportExportSatz In objFusszeilen.Items
                zeile.Write(w)
                DatensatzExportiert(zeile)
            Next
        End If
        w.Close()
        w.Dispose()
        Return True
    End Function


    ''' <summary>
    ''' All three collections are UGS collections with this instance as parent. The ErweiterteUGS
    ''' setter relies on this for Datenzeilen.
    ''' </summary>
    Public Sub New()
        Datenzeilen = New clsUGSPositionCollection(Me)
        Kopfzeilen = New clsUGSPositionCollection(Me)
        Fusszeilen = New clsUGSPositionCollection(Me)
    End Sub

End Class

''' <summary>
''' Position collection for UGS records. It keeps its items in a 1-based VB Collection and has no
''' database backing.
''' </summary>
Public Class clsUGSPositionCollection
    Inherits clsBasePositionCollection

    Public Property AuftragPositionenUebernahmeOptionen As New clsUGSExportOptionen
    Public Property ParentUGSImportExport As clsUGSImportExport


    ''' <summary>
    ''' Items comes from CreateItemsCollection, a 1-based Collection, so the first element is at 1
    ''' and the last at Count.
    ''' </summary>
    Public Overrides Function First() As clsBasePosition
        Return Items(1)
    End Function

    Public Overrides Function Last() As clsBasePosition
        Return Items(Count())
    End Function
    ''' <summary>
    ''' Prunes a collection of positions before they are copied or moved in. First it removes order
    ''' positions that have an empty HKZ or BestellNummer, and A records whose InfoFlag is 1. Then
    ''' it removes every remaining entry whose LfdZaehler already occurs among this collection's
    ''' items. The second pass casts each entry to clsBaseProjektRegiePosition.
    ''' </summary>
    Private Sub LeereAuftragPosLöschen(ByVal C As Collection)
        ' Leere Auftragpositionen löschen
        Dim i As Integer
        ' Iterating from the end keeps the indices of entries not yet visited stable while entries
        ' are removed.
        For i = C.Count To 1 Step -1
            Dim baseauftragpos As clsBaseAuftragPosition
            baseauftragpos = TryCast(C.Item(i), clsBaseAuftragPosition)
            If baseauftragpos IsNot Nothing Then
                If baseauftragpos.HKZ = "" OrElse baseauftragpos.BestellNummer = "" Then
                    ' Leere AuftrgSätze löschen
                    C.Remove(i)
                End If
            Else
                Dim awhsatz As clsUGSSatz_A = TryCast(C.Item(i), clsUGSSatz_A)
                If awhsatz IsNot Nothing Then
                    If awhsatz.InfoFlag = 1 Then
                        ' Nicht reell existierende Positionen löschen
                        C.Remove(i)
                    End If
                End If
            End If
        Next

        ' Nicht projektierte UGS Pos werden gelöscht
        Dim blnExist As Boolean = False

        Dim nichtprojektCol As New Collection

        ' Only indices are recorded here, and removal follows afterwards, so the loop bound
        ' C.Count stays valid throughout.
        For i = 1 To C.Count
            Dim p As clsBaseProjektRegiePosition = C(i)
            blnExist = False
            For Each x As clsBaseProjektRegiePosition In Items()
                If (p.LfdZaehler = x.LfdZaehler) Then
                    nichtprojektCol.Add(i)
                    Exit For
                End If
            Next
        Next

        ' The recorded indices are ascending, and each removal shifts later entries down by one.
        ' For example, indices 2 and 5 remove entry 2 and then entry 5 - 1 = 4, which is the
        ' original fifth entry.
        Dim k As Integer = 0
        For Each nr As Object In nichtprojektCol
            C.Remove(nr - k)
            k += 1
        Next
    End Sub

    ''' <summary>
    ''' An A record is selectable only when its InfoFlag is 0 or 4. Other flags fall through and
    ''' return the default False. Positions of other types are decided by the base.
    ''' </summary>
    Protected Overrides Function ValidForSelected1(ByVal P As clsBaseProjektRegiePosition) As Boolean
        Dim aSatz As clsUGSSatz_A = TryCast(P, clsUGSSatz_A)
        If aSatz IsNot Nothing Then
            If aSatz.InfoFlag = 0 OrElse aSatz.InfoFlag = 4 Then
                Return True
            End If
        Else
            Return MyBase.ValidForSelected1(P)
        End If
    End Function
    ''' <summary>
    ''' Pruning runs on the incoming collection before the base inserts anything.
    ''' BeforeMovePositionen does the same for moves.
    ''' </summary>
    Protected Overrides Sub BeforeCopyPositionen(ByVal C As Collection, ByVal EinfügenVor As clsBasePosition)
        LeereAuftragPosLöschen(C)
    End Sub
    Protected Overrides Sub BeforeMovePositionen(ByVal C As Collection)
        LeereAuftragPosLöschen(C)
    End Sub

    ''' <summary>
    ''' The new collection shares the same parent import/export object.
    ''' </summary>
    Public Overrides Function CreateCollection() As ProjektRegieauftrag.Basis.clsBasePositionCollection
        Return New clsUGSPositionCollection(ParentUGSImportExport)
    End Function


    ''' <summary>
    ''' The copy keeps the original's LfdZaehler, and this is the value LeereAuftragPosLöschen
    ''' compares to detect positions already present.
    ''' </summary>
    Protected Overrides Sub AfterCopyPosition(ByVal OrigPosition As clsBasePosition, ByVal CopyPos As clsBasePosition)
        CType(CopyPos, clsBaseProjektRegiePosition).LfdZaehler = CType(OrigPosition, clsBaseProjektRegiePosition).LfdZaehler
    End Sub

    ''' <summary>
    ''' Kopieroptionen and OZNeuBerechnen are not passed on; the base two-argument overload performs
    ''' the copy.
    ''' </summary>
    Public Overrides Sub CopyPositionen(ByVal PosToCopyCol As Microsoft.VisualBasic.Collection, ByVal EinfügenVor As clsBaseProjektRegiePosition, ByVal Kopieroptionen As ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypPositionKopieroptionen, ByVal OZNeuBerechnen As Boolean)
        MyBase.CopyPositionen(PosToCopyCol, EinfügenVor)
    End Sub


    Public Overrides Function CreateItemsCollection() As Object
        Return New Collection
    End Function

    Public Sub New(ByVal ParentUGSImportExport As clsUGSImportExport)
        Me.ParentUGSImportExport = ParentUGSImportExport
    End Sub

    Public Property ErweiterteUGS As Boolean

    ''' <summary>
    ''' Linear scan that compares each record's linked AuftragPosition using Equals. Nothing returns
    ''' False, and records without a linked position are skipped.
    ''' </summary>
    Public Function ContainsBaseAuftragPosition(ByVal P As clsBaseAuftragPosition) As Boolean

        If Not P Is Nothing Then
            For Each p1 As clsBaseImportExportSatz In Items
                If Not p1.AuftragPosition Is Nothing AndAlso p1.AuftragPosition.Equals(P) Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' New A records are numbered one past the current count. The overloads below ignore their
    ''' arguments and delegate here.
    ''' </summary>
    Public Overrides Function CreatePosition() As clsBasePosition
        Return New clsUGSSatz_A(Me, Count() + 1, "")
    End Function
    Public Overrides Function CreatePosition(CreateNewDataRow As Boolean) As clsBasePosition
        Return CreatePosition()
    End Function

    Public Overrides Function CreatePosition(objRow As DataRow) As clsBasePosition
        Return CreatePosition()
    End Function

    ''' <summary>
    ''' There is no database behind this collection. Inserting returns Nothing, and the save,
    ''' structure-update and delete overrides below do nothing.
    ''' </summary>
    Public Overrides Function InsertPositionInDB(ByVal LfdNummer() As String, ByVal Zeilentyp As Integer) As System.Collections.ObjectModel.Collection(Of clsBasePosition)
        Return Nothing
    End Function

    ''' <summary>
    ''' Renumbers by walking the NextPosition chain from Item(0) and assigning 1, 2, 3 and so on
    ''' through FormatLfdNummer. A number is assigned only when it differs from the current one. The
    ''' walk ends when NextPosition is Nothing.
    ''' </summary>
    Public Overrides Sub NeuNummerieren()
        If Items.Count > 0 Then
            Dim MyPos As clsBaseProjektRegiePosition = CType(Item(0), clsBaseProjektRegiePosition)
            Dim s As String
            Dim i As Integer = 1

            While Not MyPos Is Nothing

                s = FormatLfdNummer(i)
                If Not MyPos.LfdNummer = s Then
                    MyPos.LfdNummer = s
                End If
                i += 1
                MyPos = CType(MyPos.NextPosition, clsBaseProjektRegiePosition)
            End While
        End If

    End Sub

    Public Overrides Sub SaveDataTableToDB()

    End Sub

    Public Overrides Sub StrukturdatenAktualisieren(ByVal StartPos As String)

    End Sub

    Public Overrides Sub DeleteFromDataTable(ByVal Pos As clsBasePosition)

    End Sub

    ''' <summary>
    ''' Every position counts as matching any row, since there are no rows to compare.
    ''' </summary>
    Public Overrides Function PosEqualsDataRow(ByVal Pos As clsBasePosition, ByVal Row As DataRow) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property AnzahlDummyZeilen As Integer
        Get
            Return 0
        End Get
    End Property
End Class

''' <summary>
''' Header record of a UGS file. It holds the date, two comments, labour minutes and flat price,
''' plus a second date and a time for the extended layout.
''' </summary>
Public Class clsUGSSatz_V
    Inherits clsBaseImportExportSatz

    Public Overrides Sub UpdateAuftragPosition()

    End Sub

    Public Overrides ReadOnly Property KZ() As String
        Get
            Return "V"
        End Get
    End Property

    ''' <summary>
    ''' The date fields default to the creation time. Kommentar2 starts as Nothing; String.Format
    ''' pads a Nothing argument to 40 blanks just as it would an empty string.
    ''' </summary>
    Private datDatum As Date = Now
    Private strKommentar1 As String = ""
    Private strKommentar2 As String
    Private dblPauschalpreis As Double = 0
    Private datDatum_8 As Date = Now
    Private strUhrzeit As Date = Now

    Public Property Datum() As Date
        Get
            Return datDatum
        End Get
        Set(ByVal Value As Date)
            datDatum = Value
            PropertyChanged("Datum")
        End Set
    End Property

    Public Property Kommentar1() As String
        Get
            Return strKommentar1
        End Get
        Set(ByVal Value As String)
            strKommentar1 = Value
            PropertyChanged("Kommentar1")
        End Set
    End Property

    Public Property Kommentar2() As String
        Get
            Return strKommentar2
        End Get
        Set(ByVal Value As String)
            strKommentar2 = Value
            PropertyChanged("Kommentar2")
        End Set
    End Property

    Public Property Pauschalpreis() As Double
        Get
            Return dblPauschalpreis
        End Get
        Set(ByVal Value As Double)
            dblPauschalpreis = Value
            PropertyChanged("Pauschalpreis")
        End Set
    End Property


    Public Property Datum_8() As Date
        Get
            Return datDatum_8
        End Get
        Set(ByVal Value As Date)
            datDatum_8 = Value
            PropertyChanged("Datum_8")
        End Set
    End Property

    Public Property Uhrzeit() As Date
        Get
            Return strUhrzeit
        End Get
        Set(ByVal Value As Date)
            strUhrzeit = Value
            PropertyChanged("Uhrzeit")
        End Set
    End Property

    'Kopfdaten schreiben!!
    'V190910Zwischenstand 1                                       00000000000000000000000000000000000000000000000000V030000

    Public Overrides Sub Write(ByVal m_fs As System.IO.StreamWriter)
        ' Writes the header line. Which layout is used depends on the ErweiterteUGS flag of this
        ' record's parent collection.
        Dim s As String
        Dim P As clsUGSPositionCollection = CType(ParentPositionCollection, clsUGSPositionCollection)
        If P.ErweiterteUGS Then
            ' Extended layout: labour minutes and price are written unscaled as plain text,
            ' left-aligned in 6 and 9 columns, followed by a blank, the date as ddMMyyyy and the
            ' time as HHmmss. Alignment only pads, so longer text shifts all later columns.
            m_fs.WriteLine(Me.KZ & " " &
               Format((Me.Datum), "yyMMdd") & String.Format("{0,-40:G}", Kommentar1) &
              String.Format("{0,-40:G}", Kommentar2) &
               String.Format("{0,-6:G}", (Me.Lohnminuten.ToString)) & String.Format("{0,-9:G}", (Me.Pauschalpreis.ToString)) &
             " " & Format((Me.Datum_8), "ddMMyyyy") & Format(Me.Uhrzeit, "HHmmss"))
        Else
            ' Standard layout, 103 characters in total. Column 0 holds the KZ, column 1 a blank,
            ' 2–7 the date as yyMMdd, 8–47 and 48–87 the comments, 88–93 the minutes times 10, and
            ' 94–102 the price times 100. For example, 12.5 minutes becomes 000125 and a price of
            ' 49.9 becomes 000004990.
            s = Me.KZ & " " &
               Format((Me.Datum), "yyMMdd") & String.Format("{0,-40:G}", Kommentar1) &
              String.Format("{0,-40:G}", Kommentar2) &
              Format(Me.Lohnminuten * 10, "000000") &
              Format(Me.Pauschalpreis * 100, "000000000")
            m_fs.WriteLine(s)
        End If
    End Sub
    ''' <summary>
    ''' Parses the standard layout by 0-based column. The line is first padded with 90 blanks, so
    ''' any line of at least 13 characters reaches column 102; shorter lines make Substring throw,
    ''' and the method returns False. A line whose first character is not V also returns False.
    ''' Fields parsed before an exception keep their new values.
    ''' </summary>
    Public Overrides Function TryParse(ByVal Zeile As String) As Boolean
        Try
            'V190910Zwischenstand 1                                       00000000000000000000000000000000000000000000000000V030000
            'V161214Kabelsalat                                            00934400000000000000000000000000000000000000000000000

            Zeile = Zeile & Space(90)
            Dim zdatum As String
            If Me.KZ = Zeile.Substring(0, 1) Then
                ' Rebuilds the yyMMdd columns as dd.MM.yy, for example 240315 becomes 15.03.24,
                ' and parses it with the current culture.
                zdatum = Zeile.Substring(6, 2) & "." & Zeile.Substring(4, 2) & "." & Zeile.Substring(2, 2)
                ' A property passed ByRef is copied back through its setter. An unparseable date
                ' therefore sets Datum to Date.MinValue.
                Date.TryParse(zdatum, Datum)

                Me.Kommentar1 = Trim(Zeile.Substring(8, 40))

                Me.Kommentar2 = Trim(Zeile.Substring(48, 40))

                Dim W1 As String
                W1 = Zeile.Substring(88, 6)
                Double.TryParse(W1, Lohnminuten)
                ' Reverses the times-10 scaling of the writer, so 000125 becomes 12.5. Unparseable
                ' text becomes 0.
                Me.Lohnminuten = (Me.Lohnminuten / 10) 'keine Minuten Kommata

                Dim W2 As String
                W2 = Zeile.Substring(94, 9)
                Double.TryParse(W2, Me.Pauschalpreis)

                ' Reverses the times-100 scaling, so 000004990 becomes 49.9.
                Me.Pauschalpreis = Me.Pauschalpreis / 100
                TryParse = True
            End If
        Catch ex As Exception

        End Try


    End Function
    ''' <summary>
    ''' Parses the standard fields through TryParse, then copies Datum into Datum_8 and reads a time
    ''' from the extended columns. Padding with 120 blanks keeps those Substring calls in range for
    ''' short lines.
    ''' </summary>
    Private Function TryParseErweitert(ByVal Zeile As String) As Boolean
        Try
            'V190910Zwischenstand 1                                       00000000000000000000000000000000000000000000000000V030000
            'V141214Kabelsalat                                            12345678901234567890000000000000000000000000000000V030000

            Zeile = Zeile & Space(120)
            Dim zuhrzeit As String
            If Me.KZ = Zeile.Substring(0, 1) Then
                TryParse(Zeile)
                Me.Datum_8 = Me.Datum
                ' Builds HH:mm:ss from three two-digit groups. Through ByRef copy-back, an
                ' unparseable time sets Uhrzeit to Date.MinValue.
                zuhrzeit = Zeile.Substring(111, 2) & ":" & Zeile.Substring(113, 2) & ":" & Zeile.Substring(115, 2)
                Date.TryParse(zuhrzeit, Me.Uhrzeit)
                TryParseErweitert = True
            End If
        Catch ex As Exception

        End Try


    End Function


    Public Sub New(ByVal ParentCol As clsBasePositionCollection, ByVal LfdNummer As Integer, ByVal S As String)
        MyBase.New(ParentCol, LfdNummer, S)

    End Sub

    ''' <summary>
    ''' Creates a header with its standard fields preset. The Datum and Datum_8 defaults otherwise
    ''' come from the field initialisers.
    ''' </summary>
    Public Sub New(ByVal ParentCol As clsBasePositionCollection, ByVal LfdNummer As Integer, ByVal AKommentar1 As String, ByVal AKommentar2 As String, ByVal ADatum As Date,
                   ByVal ALohnminuten As Double, ByVal APauschalpreis As Double)
        MyBase.New(ParentCol, LfdNummer, "")
        Me.Kommentar1 = AKommentar1
        Me.Kommentar2 = AKommentar2
        Me.Datum = ADatum
        Me.Lohnminuten = ALohnminuten
        Me.Pauschalpreis = APauschalpreis
    End Sub
    ''' <summary>
    ''' Chains to the seven-argument constructor and additionally sets the extended-layout date and
    ''' time.
    ''' </summary>
    Public Sub New(ByVal ParentCol As clsBasePositionCollection, ByVal LfdNummer As Integer, ByVal AKommentar1 As String, ByVal AKommentar2 As String, ByVal ADatum As Date,
                   ByVal ALohnminuten As Double, ByVal APauschalpreis As Double, ByVal Datum8 As Date, ByVal AUhrzeit As Date)
        Me.New(ParentCol, LfdNummer, AKommentar1, AKommentar2, ADatum, ALohnminuten, APauschalpreis)
        Me.Lohnminuten = ALohnminuten
        Me.Pauschalpreis = Pauschalpreis
        Me.Datum_8 = Datum8
        Me.Uhrzeit = AUhrzeit
    End Sub

End Class
