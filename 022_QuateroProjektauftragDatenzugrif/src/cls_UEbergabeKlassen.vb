' Option Compare Text makes every string comparison in this code case-insensitive, which the range
' checks in StringEingrenzungOK depend on. clsHierarchieHandler builds an ordered, doubly linked
' list of hierarchy elements: each element's level number comes from the order in which level keys
' were registered, and its parent comes from the previously added element.
' clsPositionenEingrenzung holds filter bounds for order positions, such as position numbers,
' surcharge groups, measurement sheets, delivery notes and supplement codes, and
' PositionInEingrenzung tests positions against them. It also creates a clsProjektauftrag on first
' access and keeps its own SonstKey in step with that object's SonstKeyChanged event.
' clsProgParameterÜbergabe loads name/value rows for a program ID into a keyed lookup that its
' read-only properties read from.
Option Compare Text

Imports Quatero.Basis
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen.clsContainerBasis


''' <summary>
''' Call RegisterHStufen before AddNode, because AddNode reads the level map through
''' GetHStufenNummer, and that map is Nothing until registration.
''' </summary>
Public Class clsHierarchieHandler
    Public Property Root As HierarchieElement

    ''' <summary>
    ''' Holds, for each level key, only the most recently added node. It is created together with
    ''' the root on the first AddNode call.
    ''' </summary>
    Friend objColLastAddedNode As Collection
    ''' <summary>
    ''' Maps "K" plus the level key to its index in the registered array. Every lookup must add the
    ''' same "K" prefix. Keys of a VB Collection are matched case-insensitively.
    ''' </summary>
    Friend objColHStufenKeys As Collection
    ''' <summary>
    ''' Holds all nodes in insertion order. The Collection is 1-based, so the item at index Count is
    ''' the last node added.
    ''' </summary>
    Friend objColNodes As Collection

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The array position becomes the level number, so the first key is level 0 (a leaf for
    ''' IsBlatt) and later keys rank higher. For example, {"Pos","Titel","Los"} gives Pos=0,
    ''' Titel=1, Los=2. A duplicate key makes Collection.Add throw. Calling this again replaces the
    ''' map but leaves nodes that were already added unchanged.
    ''' </summary>
    Public Sub RegisterHStufen(ByVal HStufenKeys() As String)
        Dim i As Integer = 0
        objColHStufenKeys = New Collection
        For Each strKey As String In HStufenKeys
            objColHStufenKeys.Add(i, "K" & strKey)
            i = i + 1
        Next
    End Sub

    ''' <summary>
    ''' An unregistered key makes the Collection lookup throw instead of returning a default. The
    ''' boxed Integer stored in the Collection is converted implicitly on return.
    ''' </summary>
    Friend Function GetHStufenNummer(ByVal HStufenKey As String) As Integer
        Return objColHStufenKeys("K" & HStufenKey)
    End Function

    ''' <summary>
    ''' Any registered level above 0 counts as a node.
    ''' </summary>
    Friend Function IsNode(ByVal HStufenKey As String) As Boolean
        Return (objColHStufenKeys("K" & HStufenKey) > 0)
    End Function

    ''' <summary>
    ''' Only the first registered key, level 0, counts as a leaf.
    ''' </summary>
    Friend Function IsBlatt(ByVal HStufenKey As String) As Boolean
        Return (objColHStufenKeys("K" & HStufenKey) = 0)
    End Function

    ''' <summary>
    ''' The parent is derived only from the previous node: if that node has a higher level number,
    ''' it becomes the parent; otherwise the new node gets the previous node's parent. Trace with
    ''' Los=2, Titel=1, Pos=0: Los becomes the root; Titel (2&gt;1) gets parent Los; Pos (1&gt;0)
    ''' gets parent Titel; a second Pos (0&gt;0 is false) also gets Titel.
    ''' </summary>
    Public Sub AddNode(ByVal HStufenKey As String, ByVal Daten As Type)
        Dim Node As New HierarchieElement(HStufenKey, GetHStufenNummer(HStufenKey), Daten)
        Dim LastElement As HierarchieElement

        ' The first node becomes the root with no parent, and both collections are created here.
        If Root Is Nothing Then
            Root = Node
            objColLastAddedNode = New Collection
            objColNodes = New Collection
        Else
            LastElement = objColNodes(objColNodes.Count)
            LastElement.NextElement = Node
            Node.PrevElement = LastElement

            If LastElement.HStufenNr > Node.HStufenNr Then
                Node.ParentElement = LastElement
            Else
                Node.ParentElement = LastElement.ParentElement
            End If
        End If

        ' Collection.Add throws on an existing key, so the old entry for this level is removed
        ' first, leaving only the newest node per level.
        If objColLastAddedNode.Contains("K" & HStufenKey) Then
            objColLastAddedNode.Remove("K" & HStufenKey)
        End If
        objColLastAddedNode.Add(Node, "K" & HStufenKey)

        objColNodes.Add(Node)
    End Sub

    ''' <summary>
    ''' Each element is linked both ways to its neighbours in insertion order and keeps a separate
    ''' parent reference. Levels come only from the handler's registration numbers.
    ''' </summary>
    Public Class HierarchieElement
        Public Property HStufenNr As Integer
        Public Property HierarchieStufe As String
        Public Property ParentElement As HierarchieElement
        Public Property PrevElement As HierarchieElement
        Public Property NextElement As HierarchieElement

        Public Property ElementDaten As Object

        Public Sub New(ByVal HStufenKey As String, ByVal HStufenNr As Integer, Daten As Object)
            ParentElement = Nothing
            PrevElement = Nothing
            NextElement = Nothing
            HierarchieStufe = HStufenKey
            Me.HStufenNr = HStufenNr
            Me.ElementDaten = Daten
        End Sub

        ''' <summary>
        ''' Walks forward from the next element and collects elements while their level number is
        ''' lower than this one. It stops at the first element at the same or a higher level, so all
        ''' descendants in the run are returned, not only direct children. For example, Titel(1)
        ''' followed by Pos, Pos, Titel returns the two Pos elements. A level-0 element returns an
        ''' empty collection when no next element has a negative level.
        ''' </summary>
        Public Function GetChildren() As Collection
            Dim colChildren As New Collection
            Dim objCurr As HierarchieElement = NextElement

            Do Until objCurr Is Nothing OrElse (objCurr.HStufenNr >= HStufenNr)
                colChildren.Add(objCurr)
                objCurr = objCurr.NextElement
            Loop
            Return colChildren
        End Function

        ''' <summary>
        ''' This constructor leaves the level number at 0 and the key and data as Nothing.
        ''' </summary>
        Public Sub New()
            ParentElement = Nothing
            PrevElement = Nothing
            NextElement = Nothing
        End Sub
    End Class
End Class

''' <summary>
''' Every setter calls PropertyChanged, which does nothing here and is Overridable, so a subclass
''' decides how changes are reported. Several getters read the database on demand.
''' </summary>
Public Class clsPositionenEingrenzung
    ''' <summary>
    ''' This connection is handed to the lazily created clsProjektauftrag.
    ''' </summary>
    Public Overridable Property Connection As SqlConnection
    Public Overridable Property ProgID As String = ""
    Public Property MehrereAngeboteMöglich As Boolean
    Private strAuftragNr As String = ""
    Public Overridable Property AuftragNr() As String
        Get
            Return strAuftragNr
        End Get
        Set(ByVal Value As String)
            strAuftragNr = Value
            PropertyChanged("AuftragNr")
        End Set
    End Property
    Private intAuftragStatus As evrovanProjektauftrag.TypAuftragStatus
    Public Overridable Property AuftragStatus() As evrovanProjektauftrag.TypAuftragStatus
        Get
            Return intAuftragStatus
        End Get
        Set(ByVal Value As evrovanProjektauftrag.TypAuftragStatus)
            intAuftragStatus = Value
            PropertyChanged("AuftragStatus")
        End Set
    End Property
    Protected objProjektauftrag As clsProjektauftrag
    Public Overridable Property Projektauftrag() As clsProjektauftrag
        Get
            If objProjektauftrag Is Nothing Then
                Dim strSql As String
                objProjektauftrag = New clsProjektauftrag
                objProjektauftrag.Connection = Connection

                strSql = "SELECT Auftrag_Angebote.NACHTRKZ " &
                         "FROM Auftrag_Angebote INNER JOIN Auftrag_Positionen_Angebot " &
                         "ON Auftrag_Angebote.AuftragNr=Auftrag_Positionen_Angebot.AuftragNr " &
                         "AND Auftrag_Angebote.NACHTRKZ=Auftrag_Positionen_Angebot.NACHTRKZ " &
                         "WHERE Auftrag_Angebote.AuftragNr='" & Replace(AuftragNr, "'", "''") & "' GROUP BY Auftrag_Angebote.NACHTRKZ"
                objProjektauftrag.MehrereAngeboteMöglich = (MehrereAngeboteMöglich OrElse (Basis.Datenbank.SqlConnect.OpenDataset(strSql).Tables(0).Rows.Count > 1))
                objProjektauftrag.SetAuftragDaten(AuftragNr, AuftragStatus, SonstKey)
                AddHandler objProjektauftrag.SonstKeyChanged, AddressOf HandleSonstKeyChanged
            End If
            Return objProjektauftrag
        End Get
        Set(ByVal Value As clsProjektauftrag)
            ' Detaches from the old object before replacing it, so that object's key changes no
            ' longer rewrite this filter's SonstKey. Assigning Nothing makes the next read build a
            ' fresh object.
            If Not objProjektauftrag Is Nothing Then
                RemoveHandler objProjektauftrag.SonstKeyChanged, AddressOf HandleSonstKeyChanged

            End If

            objProjektauftrag = Value

            If Not objProjektauftrag Is Nothing Then
                AddHandler objProjektauftrag.SonstKeyChanged, AddressOf HandleSonstKeyChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the rename only when the event's status matches this filter and the current key
    ''' equals the old one. The MengeAus1Bezeichnung notice is raised in every case.
    ''' </summary>
    Private Sub HandleSonstKeyChanged(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, AlterSonstKey As String, NeuerSonstKey As String)
        If Me.AuftragStatus = AuftragStatus AndAlso SonstKey = AlterSonstKey Then
            SonstKey = NeuerSonstKey
        End If
        PropertyChanged("MengeAus1Bezeichnung")
    End Sub

    Private strSonstKey As String
    Public Overridable Property SonstKey() As String
        Get
            Return strSonstKey
        End Get
        Set(ByVal Value As String)
            strSonstKey = Value
            PropertyChanged("SonstKey")
        End Set
    End Property

    Private strVonLfdNummer As String = ""
    Public Overridable Property VonLfdNummer() As String
        Get
            Return strVonLfdNummer
        End Get
        Set(ByVal Value As String)
            strVonLfdNummer = Value
            PropertyChanged("VonLfdNummer")
        End Set
    End Property

    ''' <summary>
    ''' This backing field is Public, so assigning it directly bypasses the PropertyChanged call
    ''' that BisLfdNummer makes.
    ''' </summary>
    Public strBisLfdNummer As String = ""
    Public Overridable Property BisLfdNummer() As String
        Get
            Return strBisLfdNummer
        End Get
        Set(ByVal Value As String)
            strBisLfdNummer = Value
            PropertyChanged("BisLfdNummer")
        End Set
    End Property


    Private objVonPosition As clsAuftragPosition
    ''' <summary>
    ''' Setting a position also copies its LfdNummer into VonLfdNummer, which raises that property's
    ''' change too. Setting Nothing leaves the previous VonLfdNummer in place.
    ''' </summary>
    Public Property VonPosition As clsAuftragPosition
        Get
            Return objVonPosition
        End Get
        Set(value As clsAuftragPosition)
            objVonPosition = value
            If Not objVonPosition Is Nothing Then
                VonLfdNummer = objVonPosition.LfdNummer
            End If
            PropertyChanged("VonPosition")
        End Set
    End Property


    Private objBisPosition As clsAuftragPosition
    ''' <summary>
    ''' Works like VonPosition, but fills BisLfdNummer.
    ''' </summary>
    Public Property BisPosition As clsAuftragPosition
        Get
            Return objBisPosition
        End Get
        Set(value As clsAuftragPosition)
            objBisPosition = value
            If Not objBisPosition Is Nothing Then
                BisLfdNummer = objBisPosition.LfdNummer
            End If
            PropertyChanged("BisPosition")
        End Set
    End Property




    Private blnIgnorierte As Boolean = False
    Public Overridable Property Ignorierte() As Boolean
        Get
            Return blnIgnorierte
        End Get
        Set(ByVal Value As Boolean)
            blnIgnorierte = Value
            PropertyChanged("Ignorierte")
        End Set
    End Property
    Private blnMitEingrenzungZuschlagGruppe As Boolean
    Public Property MitEingrenzungZuschlagGruppe() As Boolean
        Get
            Return blnMitEingrenzungZuschlagGruppe
        End Get
        Set(ByVal Value As Boolean)
            blnMitEingrenzungZuschlagGruppe = Value
            PropertyChanged("MitEingrenzungZuschlagGruppe")
        End Set
    End Property

    Private blnMitZuschlagGruppe As Boolean = False
    Public Property MitZuschlagGruppe() As Boolean
        Get
            Return blnMitZuschlagGruppe
        End Get
        Set(ByVal Value As Boolean)
            blnMitZuschlagGruppe = Value
            PropertyChanged("MitZuschlagGruppe")
        End Set
    End Property
    Private strVonZuschlagGruppe As String = ""
    Public Overridable Property VonZuschlagGruppe() As String
        Get
            Return strVonZuschlagGruppe
        End Get
        Set(ByVal Value As String)
            strVonZuschlagGruppe = Value
            PropertyChanged("VonZuschlagGruppe")
        End Set
    End Property

    Private strBisZuschlagGruppe As String = ""
    Public Overridable Property BisZuschlagGruppe() As String
        Get
            Return strBisZuschlagGruppe
        End Get
        Set(ByVal Value As String)
            strBisZuschlagGruppe = Value
            PropertyChanged("BisZuschlagGruppe")
        End Set
    End Property
    Private blnZuschlagGruppenEingrenzung As Boolean
    Public Property ZuschlagGruppenEingrenzung() As Boolean
        Get
            Return blnZuschlagGruppenEingrenzung
        End Get
        Set(ByVal Value As Boolean)
            blnZuschlagGruppenEingrenzung = Value
            PropertyChanged("ZuschlagGruppenEingrenzung")
        End Set
    End Property

    Private blnPosOhneZuschlagGruppe As Boolean
    Public Overridable Property PosOhneZuschlagGruppe() As Boolean
        Get
            Return blnPosOhneZuschlagGruppe
        End Get
        Set(ByVal Value As Boolean)
            blnPosOhneZuschlagGruppe = Value
            PropertyChanged("PosOhneZuschlagGruppe")
        End Set
    End Property
    Public Overridable Property GewählteNACHTRKZ As clsTMPAuftrag_NACHTRKZ_Wahl

    Private blnMitEingrenzungAufmass As Boolean
    ''' <summary>
    ''' For credit notes this always reads False, whatever value was stored.
    ''' </summary>
    Public Property MitEingrenzungAufmass() As Boolean
        Get
            If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Then
                Return False
            Else
                Return blnMitEingrenzungAufmass
            End If
        End Get
        Set(ByVal Value As Boolean)
            blnMitEingrenzungAufmass = Value
            PropertyChanged("MitEingrenzungAufmass")
        End Set
    End Property
    Private strVonAufmaßblatt As String = ""
    ''' <summary>
    ''' Returns "" unless MengeLautAufmass is set (MengeAus = 3), even when a value is stored. When
    ''' the field is empty, it loads the order's measurement sheets, takes the first row as the
    ''' lower bound and fills an empty upper bound from the last row, in the order the adapter
    ''' returns them. These cached values raise no PropertyChanged. With no rows the field stays "",
    ''' so the query repeats on every read.
    ''' </summary>
    Public Overridable Property VonAufmaßblatt() As String
        Get
            If MengeLautAufmass Then
                If strVonAufmaßblatt = "" Then
                    Dim daAufmaß As New tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter
                    Dim dtblAufmaß As tblAuftrag_Aufmass.Auftrag_AufmaßDataTable

                    dtblAufmaß = daAufmaß.GetDataByAuftragNr(AuftragNr)
                    If dtblAufmaß.Rows.Count > 0 Then
                        strVonAufmaßblatt = dtblAufmaß.Rows(0)("BlattNr")
                        If strBisAufmaßblatt = "" Then
                            strBisAufmaßblatt = dtblAufmaß.Rows(dtblAufmaß.Rows.Count - 1)("BlattNr")
                        End If
                    End If
                End If
                Return strVonAufmaßblatt
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            strVonAufmaßblatt = Value
            PropertyChanged("VonAufmaßblatt")
        End Set
    End Property

    Private strBisAufmaßblatt As String = ""
    ''' <summary>
    ''' Mirrors VonAufmaßblatt: it loads the last sheet as the upper bound and fills an empty lower
    ''' bound from the first row.
    ''' </summary>
    Public Overridable Property BisAufmaßblatt() As String
        Get
            If MengeLautAufmass Then
                If strBisAufmaßblatt = "" Then
                    Dim daAufmaß As New tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter
                    Dim dtblAufmaß As tblAuftrag_Aufmass.Auftrag_AufmaßDataTable

                    dtblAufmaß = daAufmaß.GetDataByAuftragNr(AuftragNr)
                    If dtblAufmaß.Rows.Count > 0 Then
                        strBisAufmaßblatt = dtblAufmaß.Rows(dtblAufmaß.Rows.Count - 1)("BlattNr")
                        If strVonAufmaßblatt = "" Then
                            strVonAufmaßblatt = dtblAufmaß.Rows(0)("BlattNr")
                        End If
                    End If
                End If
                Return strBisAufmaßblatt
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            strBisAufmaßblatt = Value
            PropertyChanged("BisAufmaßblatt")
        End Set
    End Property

    Private blnAuchOhneAufmaßblatt As Boolean = True
    Public Overridable Property AuchOhneAufmaßblatt() As Boolean
        Get
            Return blnAuchOhneAufmaßblatt
        End Get
        Set(ByVal Value As Boolean)
            blnAuchOhneAufmaßblatt = Value
            PropertyChanged("AuchOhneAufmaßblatt")
        End Set
    End Property
    Public Overridable Property AufmaßPosBemerkungen As clsTMPAufmassPosBemerkungWahl

    Private strVonLieferschein As String = ""
    Public Overridable Property VonLieferschein() As String
        Get
            Return strVonLieferschein
        End Get
        Set(ByVal Value As String)
            ' NZ is applied before storing, and the lower bound stores its value the same way.
            strVonLieferschein = UtilString.NZ(Value)
            PropertyChanged("VonLieferschein")
        End Set
    End Property

    Private strBisLieferschein As String = ""
    Public Overridable Property BisLieferschein() As String
        Get
            Return strBisLieferschein
        End Get
        Set(ByVal Value As String)
            strBisLieferschein = UtilString.NZ(Value)
            PropertyChanged("BisLieferschein")
        End Set
    End Property

    Private blnNachtragKZ As Boolean
    Public Property NachtragKZ() As Boolean
        Get
            Return blnNachtragKZ
        End Get
        Set(ByVal Value As Boolean)
            blnNachtragKZ = Value
            PropertyChanged("NachtragKZ")
        End Set
    End Property
    Private strVonNachtragKZ As String = ""
    Public Overridable Property VonNachtragKZ() As String
        Get
            Return strVonNachtragKZ
        End Get
        Set(ByVal Value As String)
            strVonNachtragKZ = Value
            PropertyChanged("VonNachtragKZ")
        End Set
    End Property

    Private strBisNachtragKZ As String = ""
    Public Overridable Property BisNachtragKZ() As String
        Get
            Return strBisNachtragKZ
        End Get
        Set(ByVal Value As String)
            strBisNachtragKZ = Value
            PropertyChanged("BisNachtragKZ")
        End Set
    End Property

    ''' <summary>
    ''' Each instance overload passes the current AuftragStatus to the Shared overload of the same
    ''' name, so callers without an instance can ask about any status.
    ''' </summary>
    Public Overridable Function MengeLautAufmaßblattMöglich() As Boolean
        Return MengeLautAufmaßblattMöglich(AuftragStatus)
    End Function

    ''' <summary>
    ''' Quantities from measurement sheets are offered only for order confirmations and final
    ''' invoices.
    ''' </summary>
    Public Shared Function MengeLautAufmaßblattMöglich(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus) As Boolean
        If (AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung OrElse AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function MengeLautLieferscheinMöglich() As Boolean
        Return MengeLautLieferscheinMöglich(AuftragStatus)
    End Function

    ''' <summary>
    ''' Quantities from delivery notes are offered only for order confirmations.
    ''' </summary>
    Public Shared Function MengeLautLieferscheinMöglich(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus) As Boolean
        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function MengeAusAufmaßspalteMöglich() As Boolean
        Return MengeAusAufmaßspalteMöglich(AuftragStatus)
    End Function

    ''' <summary>
    ''' Four statuses allow the quantity from the measurement column: offer, material requirement,
    ''' partial invoice and credit note.
    ''' </summary>
    Public Shared Function MengeAusAufmaßspalteMöglich(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus) As Boolean
        If (AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot OrElse AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf OrElse AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung OrElse AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Overridable Function MengeAusLieferspalteMöglich() As Boolean
        Return MengeAusLieferspalteMöglich(AuftragStatus)
    End Function

    ''' <summary>
    ''' Returns False for every status.
    ''' </summary>
    Public Shared Function MengeAusLieferspalteMöglich(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus) As Boolean
        Return False
    End Function

    Private intMengeAus As Integer
    ''' <summary>
    ''' The value 3 means quantity according to measurement, which MengeLautAufmass and the sheet
    ''' getters test. Each set overwrites MitEingrenzungAufmass (True only for 3), so that flag set
    ''' beforehand by hand is lost.
    ''' </summary>
    Public Overridable Property MengeAus() As Integer
        Get
            Return intMengeAus
        End Get
        Set(ByVal Value As Integer)
            intMengeAus = Value
            PropertyChanged("MengeAus")
            PropertyChanged("MengeLautAufmass")
            If intMengeAus = 3 Then
                MitEingrenzungAufmass = True
            Else
                MitEingrenzungAufmass = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting True sets MengeAus to 3. Setting False leaves MengeAus untouched, so the property
    ''' keeps reading True if MengeAus is already 3.
    ''' </summary>
    Public Property MengeLautAufmass() As Boolean
        Get
            Return MengeAus = 3
        End Get
        Set(ByVal value As Boolean)
            If value Then MengeAus = 3
            PropertyChanged("MengeLautAufmass")
        End Set
    End Property


    ''' <summary>
    ''' An empty bound is treated as open, and with both bounds empty every value passes. The
    ''' comparison is textual and case-insensitive under Option Compare Text: Von "a", Bis ""
    ''' accepts "B", and Von "2", Bis "9" rejects "10" because "1" sorts before "2".
    ''' </summary>
    Private Function StringEingrenzungOK(ByVal Von As String, ByVal Bis As String, ByVal Wert As String) As Boolean
        If Von <> "" AndAlso Bis <> "" Then
            Return (Von <= Wert AndAlso Wert <= Bis)
        ElseIf Von <> "" Then
            Return (Von <= Wert)
        ElseIf Bis <> "" Then
            Return (Wert <= Bis)
        End If
        Return True
    End Function

    Private blnNurBelegteHierarchiestufen As Boolean = False
    Public Property NurBelegteHierarchiestufen() As Boolean
        Get
            Return blnNurBelegteHierarchiestufen
        End Get
        Set(ByVal Value As Boolean)
            blnNurBelegteHierarchiestufen = Value
            PropertyChanged("NurBelegteHierarchiestufen")
        End Set
    End Property

    ''' <summary>
    ''' The local flag holds True when the position lies inside the filter. Hierarchy rows always
    ''' pass. The checks run in order: the number range, then the surcharge group when either
    ''' surcharge flag is set, then the supplement codes when GetStatusFürUnterpos maps the status
    ''' to 40. Each later check runs only if the earlier ones passed. Measurement-sheet and
    ''' delivery-note bounds are not checked here.
    ''' </summary>
    Public Overridable Function PositionInEingrenzung(ByVal Pos As clsBaseAuftragPosition) As Boolean
        Dim Eingrenzungsfehler As Boolean
        If Pos.IsHierarchiestufe Then Return True

        Eingrenzungsfehler = StringEingrenzungOK(VonLfdNummer, BisLfdNummer, Pos.LfdNummer)
        If Eingrenzungsfehler Then
            If MitZuschlagGruppe OrElse ZuschlagGruppenEingrenzung Then
                ' A position with a blank surcharge group passes only when PosOhneZuschlagGruppe
                ' is set, whatever the group bounds are.
                If Trim(Pos.ZuschlagGruppe.ToString) = "" Then
                    Eingrenzungsfehler = PosOhneZuschlagGruppe
                Else
                    Eingrenzungsfehler = StringEingrenzungOK(VonZuschlagGruppe, BisZuschlagGruppe, Pos.ZuschlagGruppe)
                End If
            End If
            If Eingrenzungsfehler AndAlso evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = 40 Then
                ' Nachträge/Unterpositionen
                If Not GewählteNACHTRKZ Is Nothing AndAlso GewählteNACHTRKZ.StringSelektierte <> "" Then
                    Eingrenzungsfehler = False
                    For Each row In GewählteNACHTRKZ.Liste
                        If CBool(row("gewaehlt")) AndAlso row("NACHTRKZ") = Pos.NACHTRKZ Then
                            Return True
                        End If
                    Next
                Else
                    Eingrenzungsfehler = StringEingrenzungOK(VonNachtragKZ, BisNachtragKZ, Pos.NACHTRKZ)
                End If
            End If
        End If
        Return Eingrenzungsfehler
    End Function

    ''' <summary>
    ''' An empty hook that every setter calls. Subclasses override it to report changes.
    ''' </summary>
    Public Overridable Sub PropertyChanged(ByVal Name As String)
    End Sub

    ''' <summary>
    ''' Builds a text key from the bound pairs, MengeAus and AuchOhneAufmaßblatt. Reading the sheet
    ''' bounds here can trigger their database load. Flags such as Ignorierte, the delivery-note
    ''' bounds and the NACHTRKZ selection are not part of the key. For example, numbers 1 to 5 with
    ''' everything else empty, MengeAus 0 and AuchOhneAufmaßblatt True give "1-5;-;-;-;0;True;".
    ''' </summary>
    Public Function EingrenzungKey() As String
        Return VonLfdNummer & "-" & BisLfdNummer & ";" & VonNachtragKZ & "-" & BisNachtragKZ & ";" & VonAufmaßblatt & "-" & BisAufmaßblatt & ";" & VonZuschlagGruppe & "-" & BisZuschlagGruppe & ";" & MengeAus & ";" & AuchOhneAufmaßblatt & ";"
    End Function


End Class

''' <summary>
''' The read-only properties work only after ProgID has been set, because objCol is Nothing until
''' then. A parameter name missing from the loaded rows makes the Collection lookup throw.
''' </summary>
Public Class clsProgParameterÜbergabe
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseSQLAssembly

    Private objCol As Collection
    Public ReadOnly Property TausenderTrennzeichen() As String
        Get
            Return objCol("TausenderTZ")
        End Get
    End Property
    Public ReadOnly Property DezimalTrennzeichen() As String
        Get
            Return objCol("DezimalTZ")
        End Get
    End Property
    Public ReadOnly Property RegistryFirma() As String
        Get
            Return objCol("RegistryFirma")
        End Get
    End Property
    Public ReadOnly Property SelectedRessBezeichnung() As String
        Get
            Return objCol("SelectedRessBezeichnung")
        End Get
    End Property
    Private strProgID As String
    ''' <summary>
    ''' Every assignment reloads all parameter rows for the ID through SqlConnect.GetSqlCon, not
    ''' through the connection passed to the constructor, and replaces the previous lookup. A
    ''' duplicate ParaName makes Collection.Add throw. Names are matched case-insensitively.
    ''' </summary>
    Public Property ProgID() As String
        Get
            Return strProgID
        End Get
        Set(ByVal Value As String)
            Dim Select_Statement As String
            Dim cmdSelect As New SqlCommand
            Dim rowPara As DataRow
            Dim dtstProgPara As DataSet

            strProgID = Value

            ' Apostrophes in the ID are doubled so the value stays inside the quoted SQL literal.
            Select_Statement = "SELECT * FROM TmpProgParameter" & " WHERE ProgID='" & Replace(Value, "'", "''") & "'"

            dtstProgPara = evrovanProjektauftrag.OpenDataset(SqlConnect.GetSqlCon, Select_Statement)
            objCol = New Collection
            For Each rowPara In dtstProgPara.Tables(0).Rows
                objCol.Add(rowPara("ParaWert").ToString, rowPara("ParaName").ToString)
            Next
            dtstProgPara = Nothing
        End Set
    End Property

    ''' <summary>
    ''' The connection is handed only to the base class.
    ''' </summary>
    Public Sub New(ByVal MyConn As SqlConnection)
        MyBase.New(MyConn)
    End Sub
End Class
