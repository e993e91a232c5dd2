' STAND-IN: the automation object of the ELO archive client (ELO can't be had here), with only
' the members that the parts call, found by CreateObject("ELO.Professional") / ("ELO.Office")
' through its ProgId. An archive is a folder, %LOCALAPPDATA%\ELO\<archive name>\, with
'   Postbox\   the documents waiting to be filed; the keywords of X.ext stand in X.ESW,
'   Archiv\    the filed tree: a folder per level (its id in a file "#<id>"), and per document
'              "<id>.ESW" (its keywords) beside "<id>.<ext>" (the file),
'   Masken\    the keyword masks, "<number>.txt",
'   Scanner\   what the scanner (here a folder) hands over: StartScan moves it into the postbox.
' Keyword files hold "Name=Value" lines. A search compares the filled fields of the prepared object
' with those of every filed document ("*" stands for any text). There are no users and no rights;
' barcodes are not recognised. Results follow the numbers that the callers test for.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Global.EloClient

    ''' <summary>
    ''' In this stub the ELO.Office object is the ELO.Professional object under a second ProgId,
    ''' with the same members and the same archive folders. The real ELOoffice and ELOprofessional
    ''' clients are separate programs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("ELO.Office")>
    Public Class Office
        Inherits Professional
    End Class

    <System.Runtime.InteropServices.ProgId("ELO.Professional")>
    Public Class Professional

        Private Const Felder As Integer = 50
        Private Const Unsichtbar As Integer = &H10000000
        Private Const Recherche As Integer = 4

        Private m_Wurzel As String
        Private m_Ansicht As Integer = 1
        Private m_Treffer As New List(Of Integer)
        Private m_Unsichtbar As New List(Of Integer)
        Private ReadOnly m_Auswahl As New HashSet(Of Integer)
        Private m_AktivePost As String
        Private m_Gewaehlt As String
        Private m_Obj As Dictionary(Of String, String)
        Private m_Maske As Dictionary(Of String, String)

        Public ReadOnly Property LookupDelimiter As String = "¶"

#Region "Anmelden, Fenster"

        ''' <summary>1 after login; "LOGOUT" and "LOGOUTNOQUIT" as user log out.</summary>
        Public Function Login(ByVal User As String, ByVal Password As String, ByVal Archive As String) As Integer
            If User = "LOGOUT" OrElse User = "LOGOUTNOQUIT" Then
                m_Wurzel = Nothing
                Return 1
            End If
            m_Wurzel = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ELO", If(String.IsNullOrEmpty(Archive), "Archiv", Archive))
            For Each ordner In {"Postbox", "Archiv", "Masken", "Scanner"}
                Directory.CreateDirectory(Path.Combine(m_Wurzel, ordner))
            Next
            Return 1
        End Function

        ''' <summary>The number of the client's open tasks: none.</summary>
        Public Function EloWindow(ByVal Mode As String) As Integer
            Return 0
        End Function

        ''' <summary>
        ''' This stub does nothing here because it shows no client window. The real client brings
        ''' its window to the front.
        ''' </summary>
        Public Sub BringToFront()
        End Sub

        Public Function SelectView(Optional ByVal View As Integer = 0) As Integer
            If m_Wurzel Is Nothing Then Return -1
            If View = 0 Then Return m_Ansicht
            If View < 1 OrElse View > 8 Then Return -2
            m_Ansicht = View
            Return 1
        End Function

        ''' <summary>The scan buttons scan; the others have nothing to do here.</summary>
        Public Function ClickOn(ByVal Name As String) As Integer
            If m_Wurzel Is Nothing Then Return -1
            If {"PostScan", "PostSelScan", "mmMultiScan", "mmScanPage"}.Contains(Name) Then Return StartScan(1, 0)
            Return 1
        End Function

        ''' <summary>
        ''' This stub ignores ScanOption and Profil. It moves every file already in the Scanner
        ''' folder into the postbox, under a free name if one is taken, instead of scanning pages
        ''' with a chosen profile as the real client does.
        ''' </summary>
        Public Function StartScan(ByVal ScanOption As Integer, ByVal Profil As Integer) As Integer
            If m_Wurzel Is Nothing Then Return -1
            For Each datei In Directory.GetFiles(Bereich("Scanner"))
                File.Move(datei, FreierName(Bereich("Postbox"), Path.GetFileName(datei)))
            Next
            Return 1
        End Function

        Public Function ReadBarcodes(ByVal Seite As String, ByVal Bereich As String, ByVal Maske As Integer, ByVal Anzahl As Integer) As Integer
            Return 0
        End Function

        Public Function GetBarcode(ByVal Nummer As Integer) As String
            Return ""
        End Function

#End Region

#Region "Postbox"

        Private Function PostLines() As List(Of String)
            Return Directory.GetFiles(Bereich("Postbox")).Where(Function(f) Not f.EndsWith(".ESW", StringComparison.OrdinalIgnoreCase)).OrderBy(Function(f) f, StringComparer.Ordinal).ToList()
        End Function

        Public Function UpdatePostbox() As Integer
            If m_Wurzel Is Nothing Then Return -1
            Return PostLines().Count
        End Function

        Public Function SelectAllPostBoxLines() As Integer
            If m_Wurzel Is Nothing Then Return -1
            m_Auswahl.UnionWith(Enumerable.Range(0, PostLines().Count))
            Return 1
        End Function

        Public Function UnselectAllPostBoxLines() As Integer
            If m_Wurzel Is Nothing Then Return -1
            m_Auswahl.Clear()
            Return 1
        End Function

        Public Function SelectPostBoxLine(ByVal Line As Integer) As Integer
            If m_Wurzel Is Nothing Then Return -1
            If Line < 0 OrElse Line >= PostLines().Count Then Return -2
            m_Auswahl.Add(Line)
            Return 1
        End Function

        Public Function UnselectPostboxLine(ByVal Line As Integer) As Integer
            If m_Wurzel Is Nothing Then Return -1
            m_Auswahl.Remove(Line)
            Return 1
        End Function

        Public Function PostBoxLineSelected(ByVal Line As Integer) As Integer
            If m_Wurzel Is Nothing Then Return -1
            If Line < 0 OrElse Line >= PostLines().Count Then Return -2
            Return If(m_Auswahl.Contains(Line), 1, 0)
        End Function

        ''' <summary>The postbox entry last added or prepared.</summary>
        Public Property ActivePostFile As String
            Get
                Return If(m_AktivePost, "")
            End Get
            Set(ByVal value As String)
                m_AktivePost = value
            End Set
        End Property

        ''' <summary>
        ''' With a file: puts a copy into the postbox as the active entry. Either way the prepared
        ''' object's keywords are stored with the active entry.
        ''' </summary>
        Public Function AddPostboxFile(ByVal Datei As String) As Integer
            If m_Wurzel Is Nothing Then Return -1
            If Not String.IsNullOrEmpty(Datei) Then
                If Not File.Exists(Datei) Then Return -1
                m_AktivePost = FreierName(Bereich("Postbox"), Path.GetFileName(Datei))
                File.Copy(Datei, m_AktivePost)
            ElseIf m_AktivePost Is Nothing OrElse Not File.Exists(m_AktivePost) Then
                Return -2
            End If
            If m_Obj IsNot Nothing Then Schreiben(Path.ChangeExtension(m_AktivePost, ".ESW"), m_Obj)
            Return 1
        End Function

        ''' <summary>
        ''' Files the active postbox entry with the prepared object's keywords into the folder
        ''' that the path names (levels joined by the delimiter).
        ''' </summary>
        Public Function MoveToArchive(ByVal Pfad As String) As Integer
            If m_Wurzel Is Nothing Then Return -1
            Dim ziel = OrdnerZuPfad(Pfad)
            If ziel Is Nothing OrElse Not Directory.Exists(ziel) Then Return -2
            If m_AktivePost Is Nothing OrElse Not File.Exists(m_AktivePost) Then Return -3
            Dim esw = Path.ChangeExtension(m_AktivePost, ".ESW")
            If m_Obj Is Nothing Then
                If Not File.Exists(esw) Then Return -3
                m_Obj = Lesen(esw)
            End If
            Dim id = NeueId()
            m_Obj("Datei") = Path.GetFileName(m_AktivePost)
            File.Move(m_AktivePost, Path.Combine(ziel, id & Path.GetExtension(m_AktivePost)))
            m_Obj.Remove("Id")
            Schreiben(Path.Combine(ziel, id & ".ESW"), m_Obj)
            File.Delete(esw)
            m_Obj("Id") = CStr(id)
            m_AktivePost = Nothing
            m_Auswahl.Clear()
            Return 1
        End Function

#End Region

#Region "Objekt, Verschlagwortung"

        Public Function PrepareObject(ByVal ObjectId As Integer, ByVal ObjectType As Integer, ByVal MaskNo As Integer) As Integer
            Return PrepareObjectEx(ObjectId, ObjectType, MaskNo)
        End Function

        ''' <summary>
        ''' Id -1: the postbox entry in line ObjectType; an id above 0: the filed document; else a
        ''' new, empty object (also the template of a search).
        ''' </summary>
        Public Function PrepareObjectEx(ByVal ObjectId As Integer, ByVal ObjectType As Integer, ByVal MaskNo As Integer) As Integer
            If m_Wurzel Is Nothing Then Return -3
            If MaskNo > 0 Then
                If Not File.Exists(MaskenDatei(MaskNo)) Then Return -1
                m_Maske = Lesen(MaskenDatei(MaskNo))
            End If
            If ObjectId = -1 Then
                Dim lines = PostLines()
                If ObjectType < 0 OrElse ObjectType >= lines.Count Then Return -6
                m_AktivePost = lines(ObjectType)
                Dim esw = Path.ChangeExtension(m_AktivePost, ".ESW")
                Dim gewaehlt = m_Auswahl.Contains(ObjectType)
                m_Obj = If(File.Exists(esw), Lesen(esw), New Dictionary(Of String, String))
                If MaskNo > 0 Then m_Obj("Maske") = CStr(MaskNo)
                If File.Exists(esw) Then Return If(gewaehlt, 3, 4)
                Return If(gewaehlt, -7, -5)
            ElseIf ObjectId > 0 Then
                Dim esw = Dokument(ObjectId)
                If esw Is Nothing Then Return -2
                m_Obj = Lesen(esw)
                m_Obj("Id") = CStr(ObjectId)
                Return 2
            End If
            m_Obj = New Dictionary(Of String, String) From {{"Maske", CStr(MaskNo)}}
            Return 1
        End Function

        Private Function Obj() As Dictionary(Of String, String)
            If m_Obj Is Nothing Then m_Obj = New Dictionary(Of String, String)
            Return m_Obj
        End Function

        Private Function Wert(ByVal werte As Dictionary(Of String, String), ByVal name As String) As String
            Dim w As String = Nothing
            Return If(werte IsNot Nothing AndAlso werte.TryGetValue(name, w), w, "")
        End Function

        Public Function SetObjAttrib(ByVal Index As Integer, ByVal Value As String) As Integer
            If Index < 0 OrElse Index >= Felder Then Return -1
            Obj()("Feld" & Index) = If(Value, "")
            Return 1
        End Function

        Public Function GetObjAttrib(ByVal Index As Integer) As String
            Return Wert(m_Obj, "Feld" & Index)
        End Function

        Public Property ObjShort As String
            Get
                Return Wert(m_Obj, "Kurz")
            End Get
            Set(ByVal value As String)
                Obj()("Kurz") = If(value, "")
            End Set
        End Property

        Public Property ObjMemo As String
            Get
                Return Wert(m_Obj, "Memo")
            End Get
            Set(ByVal value As String)
                Obj()("Memo") = If(value, "")
            End Set
        End Property

        Public Property ObjXDate As String
            Get
                Return Wert(m_Obj, "Datum")
            End Get
            Set(ByVal value As String)
                Obj()("Datum") = If(value, "")
            End Set
        End Property

        Public Property ObjMaskNo As Integer
            Get
                Return CInt(Val(Wert(m_Obj, "Maske")))
            End Get
            Set(ByVal value As Integer)
                Obj()("Maske") = CStr(value)
            End Set
        End Property

        ''' <summary>Stores the prepared object's keywords where it came from.</summary>
        Public Function UpdateObject() As Integer
            If m_Wurzel Is Nothing Then Return -1
            If m_Obj Is Nothing Then Return -3
            Dim id = CInt(Val(Wert(m_Obj, "Id")))
            Dim esw = If(id > 0, Dokument(id), If(m_AktivePost IsNot Nothing AndAlso File.Exists(m_AktivePost), Path.ChangeExtension(m_AktivePost, ".ESW"), Nothing))
            If esw Is Nothing Then Return -3
            Schreiben(esw, m_Obj.Where(Function(p) p.Key <> "Id").ToDictionary(Function(p) p.Key, Function(p) p.Value))
            Return 3
        End Function

        ''' <summary>The file becomes the document's new version; the former one stays as "id_Vn".</summary>
        Public Function UpdateDocument(ByVal DocId As Integer, ByVal Status As Integer, ByVal Datei As String) As Integer
            If m_Wurzel Is Nothing Then Return -1
            Dim esw = Dokument(DocId)
            If esw Is Nothing Then Return -3
            If Not File.Exists(Datei) Then Return -5
            Dim ordner = Path.GetDirectoryName(esw)
            For Each alt In Directory.GetFiles(ordner, DocId & ".*").Where(Function(f) f <> esw)
                File.Move(alt, FreierName(ordner, DocId & "_V1" & Path.GetExtension(alt)))
            Next
            File.Copy(Datei, Path.Combine(ordner, DocId & Path.GetExtension(Datei)))
            Return 1
        End Function

#End Region

#Region "Masken"

        Private Function MaskenDatei(ByVal nummer As Integer) As String
            Return Path.Combine(Bereich("Masken"), nummer & ".txt")
        End Function

        Public Function LookupMaskName(ByVal Name As String) As Integer
            If m_Wurzel Is Nothing Then Return -3
            If String.IsNullOrEmpty(Name) Then Return -2
            For Each datei In Directory.GetFiles(Bereich("Masken"), "*.txt")
                If String.Equals(Wert(Lesen(datei), "Name"), Name, StringComparison.OrdinalIgnoreCase) Then Return CInt(Path.GetFileNameWithoutExtension(datei))
            Next
            Return -1
        End Function

        ''' <summary>9999 begins a new mask.</summary>
        Public Function ReadObjMask(ByVal MaskNo As Integer) As Integer
            If m_Wurzel Is Nothing Then Return -3
            If MaskNo = 9999 Then
                m_Maske = New Dictionary(Of String, String)
            ElseIf File.Exists(MaskenDatei(MaskNo)) Then
                m_Maske = Lesen(MaskenDatei(MaskNo))
                m_Maske("Nummer") = CStr(MaskNo)
            Else
                Return -2
            End If
            Return 1
        End Function

        Public Function WriteObjMask() As Integer
            If m_Wurzel Is Nothing Then Return -3
            If m_Maske Is Nothing Then Return -2
            Dim nummer = CInt(Val(Wert(m_Maske, "Nummer")))
            If nummer = 0 Then nummer = Directory.GetFiles(Bereich("Masken"), "*.txt").Length + 1
            m_Maske.Remove("Nummer")
            Schreiben(MaskenDatei(nummer), m_Maske)
            m_Maske("Nummer") = CStr(nummer)
            Return 1
        End Function

        Public Property ObjMName As String
            Get
                Return Wert(m_Maske, "Name")
            End Get
            Set(ByVal value As String)
                MaskenFeld("Name", value)
            End Set
        End Property

        Public Property MaskFlags As Integer
            Get
                Return CInt(Val(Wert(m_Maske, "Flags")))
            End Get
            Set(ByVal value As Integer)
                MaskenFeld("Flags", CStr(value))
            End Set
        End Property

        Private Function MaskenFeld(ByVal name As String, ByVal value As Object, Optional ByVal index As Integer = 0) As Integer
            If m_Maske Is Nothing Then Return -2
            If index < 0 OrElse index >= Felder Then Return -1
            m_Maske(name) = CStr(value)
            Return 1
        End Function

        Public Function SetObjAttribName(ByVal Index As Integer, ByVal Value As String) As Integer
            Return MaskenFeld("Name" & Index, Value, Index)
        End Function

        Public Function SetObjAttribKey(ByVal Index As Integer, ByVal Value As String) As Integer
            Return MaskenFeld("Key" & Index, Value, Index)
        End Function

        Public Function SetObjAttribType(ByVal Index As Integer, ByVal Value As Integer) As Integer
            Return MaskenFeld("Typ" & Index, Value, Index)
        End Function

        Public Function SetObjAttribMin(ByVal Index As Integer, ByVal Value As Integer) As Integer
            Return MaskenFeld("Min" & Index, Value, Index)
        End Function

        Public Function SetObjAttribMax(ByVal Index As Integer, ByVal Value As Integer) As Integer
            Return MaskenFeld("Max" & Index, Value, Index)
        End Function

        Public Function GetObjAttribKey(ByVal Index As Integer) As String
            Return Wert(m_Maske, "Key" & Index)
        End Function

#End Region

#Region "Ablage, Suche"

        ''' <summary>Creates the levels that are missing; returns the id of the last one.</summary>
        Public Function CreateStructure(ByVal Struktur As String, ByVal StartId As Integer) As Integer
            If m_Wurzel Is Nothing Then Return -2
            Dim ordner = Bereich("Archiv")
            If StartId > 0 Then
                ordner = Directory.GetFiles(ordner, "#" & StartId, SearchOption.AllDirectories).Select(Function(f) Path.GetDirectoryName(f)).FirstOrDefault()
                If ordner Is Nothing Then Return -3
            End If
            Dim stufen = Struktur.Split({LookupDelimiter}, StringSplitOptions.RemoveEmptyEntries)
            If stufen.Length = 0 Then Return -4
            For Each stufe In stufen
                ordner = Path.Combine(ordner, stufe)
                If Not Directory.Exists(ordner) Then
                    Directory.CreateDirectory(ordner)
                    File.WriteAllText(Path.Combine(ordner, "#" & NeueId()), "")
                End If
            Next
            Return OrdnerId(ordner)
        End Function

        Public Function DoSearch() As Integer
            Return DoSearchEx("", 1)
        End Function

        Public Function DoSearchSel(ByVal Kurzbezeichnung As String) As Integer
            Return DoSearchEx(Kurzbezeichnung, 1)
        End Function

        ''' <summary>A new list, or (NeueListe 0) the hits added to the list.</summary>
        Public Function DoSearchEx(ByVal Kurzbezeichnung As String, ByVal NeueListe As Integer) As Integer
            If m_Wurzel Is Nothing Then Return -1
            Dim treffer = Suchen(Kurzbezeichnung)
            m_Treffer = If(NeueListe = 0, m_Treffer.Union(treffer).ToList(), treffer)
            m_Ansicht = Recherche
            Return treffer.Count
        End Function

        ''' <summary>Hits are read with GetEntryId(&amp;H10000000 + n).</summary>
        Public Function DoInvisibleSearch() As Integer
            If m_Wurzel Is Nothing Then Return -1
            m_Unsichtbar = Suchen("")
            Return m_Unsichtbar.Count
        End Function

        Private Function Suchen(ByVal kurz As String) As List(Of Integer)
            Dim vorlage = Obj()
            Dim kriterien = vorlage.Where(Function(p) p.Key <> "Id" AndAlso p.Value <> "" AndAlso Not (p.Key = "Maske" AndAlso Val(p.Value) <= 0)).ToList()
            If Not String.IsNullOrEmpty(kurz) Then kriterien.Add(New KeyValuePair(Of String, String)("Kurz", kurz))
            Dim treffer As New List(Of Integer)
            For Each esw In Directory.GetFiles(Bereich("Archiv"), "*.ESW", SearchOption.AllDirectories)
                Dim werte = Lesen(esw)
                If kriterien.All(Function(k) Passt(Wert(werte, k.Key), k.Value)) Then treffer.Add(CInt(Path.GetFileNameWithoutExtension(esw)))
            Next
            treffer.Sort()
            Return treffer
        End Function

        Private Shared Function Passt(ByVal wert As String, ByVal muster As String) As Boolean
            Return Regex.IsMatch(wert, "^" & String.Join(".*", muster.Split("*"c).Select(Function(t) Regex.Escape(t))) & "$", RegexOptions.IgnoreCase)
        End Function

        Public Function GetEntryId(ByVal Line As Integer) As Integer
            If m_Wurzel Is Nothing Then Return -1
            Dim liste = If(Line >= Unsichtbar, m_Unsichtbar, m_Treffer)
            If Line >= Unsichtbar Then Line -= Unsichtbar
            Return If(Line >= 0 AndAlso Line < liste.Count, liste(Line), 0)
        End Function

        ''' <summary>Chooses the folder or document with this id (for GetTreePath).</summary>
        Public Function GotoId(ByVal ObjektId As Integer) As Integer
            If m_Wurzel Is Nothing Then Return -1
            m_Gewaehlt = If(Dokument(ObjektId), Directory.GetFiles(Bereich("Archiv"), "#" & ObjektId, SearchOption.AllDirectories).FirstOrDefault())
            Return If(m_Gewaehlt Is Nothing, -2, 1)
        End Function

        ''' <summary>
        ''' The path from the archive down to the chosen entry: its short names (Mode 0) or ids
        ''' (Mode 1), each behind the delimiter.
        ''' </summary>
        Public Function GetTreePath(ByVal Mode As Integer, ByVal Delimiter As String, ByVal MaxLength As Integer) As String
            If m_Wurzel Is Nothing Then Return "-1"
            If m_Gewaehlt Is Nothing Then Return "-2"
            Dim teile As New List(Of String)
            Dim ordner = Path.GetDirectoryName(m_Gewaehlt)
            Do While ordner.Length > Bereich("Archiv").Length
                teile.Insert(0, If(Mode = 1, CStr(OrdnerId(ordner)), Path.GetFileName(ordner)))
                ordner = Path.GetDirectoryName(ordner)
            Loop
            If m_Gewaehlt.EndsWith(".ESW") Then teile.Add(If(Mode = 1, Path.GetFileNameWithoutExtension(m_Gewaehlt), Wert(Lesen(m_Gewaehlt), "Kurz")))
            Dim pfad = String.Concat(teile.Select(Function(t) Delimiter & t))
            Return If(pfad.Length > MaxLength, pfad.Substring(0, MaxLength), pfad)
        End Function

#End Region

#Region "Ordner und Dateien"

        Private Function Bereich(ByVal name As String) As String
            Return Path.Combine(m_Wurzel, name)
        End Function

        Private Function OrdnerZuPfad(ByVal pfad As String) As String
            Dim stufen = If(pfad, "").Split({LookupDelimiter}, StringSplitOptions.RemoveEmptyEntries)
            If stufen.Length = 0 Then Return Nothing
            Return Path.Combine({Bereich("Archiv")}.Concat(stufen).ToArray())
        End Function

        Private Shared Function OrdnerId(ByVal ordner As String) As Integer
            Dim marke = Directory.GetFiles(ordner, "#*").FirstOrDefault()
            Return If(marke Is Nothing, 0, CInt(Path.GetFileName(marke).Substring(1)))
        End Function

        ''' <summary>The keyword file of the filed document with this id, or Nothing.</summary>
        Private Function Dokument(ByVal id As Integer) As String
            If id <= 0 Then Return Nothing
            Return Directory.GetFiles(Bereich("Archiv"), id & ".ESW", SearchOption.AllDirectories).FirstOrDefault()
        End Function

        Private Function NeueId() As Integer
            Dim datei = Path.Combine(m_Wurzel, "NextId")
            Dim id = If(File.Exists(datei), CInt(File.ReadAllText(datei)), 1)
            File.WriteAllText(datei, CStr(id + 1))
            Return id
        End Function

        Private Shared Function FreierName(ByVal ordner As String, ByVal name As String) As String
            Dim ziel = Path.Combine(ordner, name)
            Dim n = 1
            Do While File.Exists(ziel)
                ziel = Path.Combine(ordner, Path.GetFileNameWithoutExtension(name) & "_" & n & Path.GetExtension(name))
                n += 1
            Loop
            Return ziel
        End Function

        Private Shared Function Lesen(ByVal datei As String) As Dictionary(Of String, String)
            Dim werte As New Dictionary(Of String, String)
            For Each zeile In File.ReadAllLines(datei)
                Dim i = zeile.IndexOf("="c)
                If i > 0 Then werte(zeile.Substring(0, i)) = Regex.Replace(zeile.Substring(i + 1), "\\(.)", Function(m) If(m.Groups(1).Value = "n", vbLf, m.Groups(1).Value))
            Next
            Return werte
        End Function

        Private Shared Sub Schreiben(ByVal datei As String, ByVal werte As Dictionary(Of String, String))
            File.WriteAllLines(datei, werte.Select(Function(p) p.Key & "=" & p.Value.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "\n")))
        End Sub

#End Region

    End Class

End Namespace
