' Shared helpers that navigate and change the KD_Baum tree and the records its nodes point to.
' Single-column lookups read by BaumID. Upward walks rebuild nodes with KDBaum.Nachlesen and
' follow ParentID for a bounded number of steps. Downward work uses GetBaumElemente or the
' KDConnect child lookups. Copying and deleting dispatch on KDObjectTyp: most types own a record
' addressed by ObjektID, while Messwerte, Fälligkeiten and Hyperlinks hang their data on the
' BaumID itself, so both directions must pass the matching key. Deleting removes an element's data
' first and its tree row last, after moving its children.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class KDBaumProviderBasis
    '##### IMAGES #####
    Public Const ADRESSE_IMAGE_KEY As String = "Haus"
    Public Const PARKHAUS_IMAGE_KEY As String = "Parkhaus"

    '##### NODE TAGS #####
    Public Const KDBAUM_NAME_TAG As String = "KDBaum"

    ''' <summary>
    ''' Upper bound on node reads in the upward walks; reaching it is reported as a loop in the tree
    ''' and yields Nothing.
    ''' </summary>
    Public Const MAX_BAUM_LEVELS As Integer = 30

#Region "Diverse Kundendienst-Baum-Utilities (Member-Kopieren, Nachbarn aufspühren, etc)"

    ''' <summary>
    ''' Returns the stored ParentID of one node via UtilInt.NZ; callers treat 0 or less as a root or
    ''' a missing node.
    ''' </summary>
    Public Shared Function GetParentIDFromBaumID(ByVal nBaumID As Integer) As Integer

        Dim SqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand

        SqlCmd.CommandText = "SELECT ParentID FROM KD_Baum WHERE BaumID=@BaumID"
        SqlCmd.Parameters.AddWithValue("@BaumID", nBaumID)

        Return UtilInt.NZ(KDConnect.SqlConnector.GetOneValue(SqlCmd))
    End Function

    ''' <summary>
    ''' Reverse lookup from an object to the node that links it, by Typ and ObjektID;
    ''' GetParentAdresseFromAdresse uses it with the address number.
    ''' </summary>
    Public Shared Function GetBaumIDFromObjectID(ByVal nTyp As KDObjectTyp, _
                                                 ByVal nObjektID As Integer) As Integer

        Dim SqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand

        SqlCmd.CommandText = "SELECT BaumID FROM KD_Baum WHERE Typ=@Typ AND ObjektID=@ObjektID"
        SqlCmd.Parameters.AddWithValue("@Typ", nTyp)
        SqlCmd.Parameters.AddWithValue("@ObjektID", nObjektID)

        Return UtilInt.NZ(KDConnect.SqlConnector.GetOneValue(SqlCmd))
    End Function

    Public Shared Function GetObjectIDFromBaumID(ByVal nBaumID As Integer) As Integer

        Dim SqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand

        SqlCmd.CommandText = "SELECT ObjektID FROM KD_Baum WHERE BaumID=@BaumID"
        SqlCmd.Parameters.AddWithValue("@BaumID", nBaumID)

        Return UtilInt.NZ(KDConnect.SqlConnector.GetOneValue(SqlCmd))
    End Function

    Public Shared Function GetChildBaumID(ByVal nBaumID As Integer, _
                                          ByVal nTyp As KDObjectTyp) As Integer

        Return KDConnect.GetChildID(nBaumID, nTyp)
    End Function

    ''' <summary>
    ''' Two-step lookup: first the child node of the given type under nBaumID, then that node's
    ''' ObjektID; BaumElementBilderLöschenCheck uses it to find a picture folder id.
    ''' </summary>
    Public Shared Function GetChildObjectID(ByVal nBaumID As Integer, _
                                            ByVal nTyp As KDObjectTyp) As Integer

        Dim nChildBaumID As Integer = KDConnect.GetChildID(nBaumID, nTyp)
        Return GetObjectIDFromBaumID(nChildBaumID)

    End Function

    ''' <summary>
    ''' Collects the ObjektID of each child node of the given type, with one query per child. A
    ''' Nothing result from KDConnect gives an empty list.
    ''' </summary>
    Public Shared Function GetChildrenObjectIDs(ByVal nBaumID As Integer, _
                                                      ByVal nTyp As KDObjectTyp) As List(Of Integer)
        Dim ObjIDs As New List(Of Integer)

        Dim BaumIDs As KDBaumCollection = KDConnect.GetChildIDsFromBaumID(nBaumID, nTyp)
        If Not BaumIDs Is Nothing Then
            For Each oBaum As KDBaum In BaumIDs
                ObjIDs.Add(GetObjectIDFromBaumID(oBaum.BaumID))
            Next
        End If

        Return ObjIDs
    End Function

    Public Shared Function GetAnzahlChilds(ByVal nParentID As Integer, ByVal nTyp As KDObjectTyp) As Integer
        Dim SqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand

        SqlCmd.CommandText = "SELECT Count(*) As Anzahl FROM KD_Baum WHERE BaumID=@BaumID AND Typ=@Typ"
        SqlCmd.Parameters.AddWithValue("@BaumID", nParentID)
        SqlCmd.Parameters.AddWithValue("@Typ", nTyp)

        Return UtilInt.NZ(KDConnect.SqlConnector.GetOneValue(SqlCmd))
    End Function


    ''' <summary>
    ''' Adds a node without an object, which Anlegen stores with ObjektID NULL; used for types whose
    ''' data is keyed by the new BaumID.
    ''' </summary>
    Public Shared Function AddChild(ByVal nParentID As Integer, ByVal nTyp As KDObjectTyp) As Integer
        Return AddChild(nParentID, nTyp, 0)
    End Function

    ''' <summary>
    ''' Returns the new BaumID from KDBaum.Anlegen; a nParentID of 0 creates a root node.
    ''' </summary>
    Public Shared Function AddChild(ByVal nParentID As Integer, _
                                    ByVal nTyp As KDObjectTyp, _
                                    ByVal nObjektID As Integer) As Integer


        ' Neuen Eintrag in Baummatrix schreiben
        Dim kb As New KDBaum
        kb.ParentID = nParentID
        kb.Typ = nTyp
        kb.ObjektID = nObjektID
        Return kb.Anlegen()
    End Function

    ''' <summary>
    ''' Copies a subtree. With nSelectParentID True, the children of nQuellBaumID are copied under
    ''' nZielBaumID; with False, the node nQuellBaumID itself is copied. Each node gets a duplicate
    ''' of its data and a new node under the target, then the recursive call copies that node's own
    ''' children with nSelectParentID True. The result is always True.
    ''' </summary>
    Public Shared Function BaumKopieren(ByVal nQuellBaumID As Integer, ByVal nZielBaumID As Integer, ByVal nSelectParentID As Boolean) As Boolean
        ' Holen der Elemente

        Dim dColl As KDBaumCollection = GetBaumElemente(nQuellBaumID, nSelectParentID)
        Dim nNewBaumID As Integer

        For Each o As KDBaum In dColl
            ' Abhängig von Typ
            If Not o Is Nothing Then
                Select Case o.Typ
                    Case KDObjectTyp.Adresse

                    '--- kopieren von Anlagen
                    Case KDObjectTyp.Beschreibung
                        ' Reads the source Anlage and clears AnlageID so that Anlegen inserts a
                        ' copy. The returned id is linked in a new node, and the Ausstattungen are
                        ' read for the old ObjektID and written for the new AnlageID.
                        Dim oAnl As New KDAnlage(o.ObjektID)
                        oAnl.Nachlesen()
                        oAnl.AnlageID = 0
                        Dim nNewAnlageID As Integer = oAnl.Anlegen()

                        nNewBaumID = AddChild(nZielBaumID, o.Typ, nNewAnlageID)
                        ' Ausstattungen kopieren
                        Dim clsAusstattungen As KDAusstattungCollection = KDAusstattungProvider.GetAusstattungen(oAnl.MakroID, o.ObjektID)
                        KDAusstattungProvider.AusstattungenAnlegenFürAnlageID(oAnl.MakroID, nNewAnlageID, clsAusstattungen)

                    Case KDObjectTyp.Messwerte
                        ' Messwerte belong to the node, not to an object, so the new node is
                        ' created first and the values are copied from the source BaumID to the
                        ' new BaumID; Fälligkeiten and Hyperlinks below work the same way.
                        nNewBaumID = AddChild(nZielBaumID, o.Typ)
                        Dim clsMesswerte As KDMesswerteCollection = KDMesswerteProvider.GetMesswerte(o.BaumID)
                        KDMesswerteProvider.MesswerteAnlegenFürBaumID(nNewBaumID, clsMesswerte)

                    Case KDObjectTyp.Fälligkeiten
                        nNewBaumID = AddChild(nZielBaumID, o.Typ)
                        Dim clsFälligkeiten As KDFälligkeitCollection = KDFälligkeitProvider.GetFälligkeiten(o.BaumID)
                        KDFälligkeitProvider.FälligkeitenAnlegenFürBaumID(nNewBaumID, clsFälligkeiten)

                    Case KDObjectTyp.Vertrag
                        ' Same duplicate-and-link pattern as for Anlagen; no dependent lists are
                        ' copied for a contract here.
                        Dim oVertrag As New KDVertrag(o.ObjektID)
                        oVertrag.Nachlesen()
                        oVertrag.VertragsID = 0
                        Dim nNewVertragsID As Integer = oVertrag.Anlegen()

                        nNewBaumID = AddChild(nZielBaumID, o.Typ, nNewVertragsID)

                    Case KDObjectTyp.Positionen
                        ' The position header is duplicated first so that its new id can receive
                        ' the copied positions.
                        Dim oPosKopf As New KDPositionsKopf(o.ObjektID)
                        oPosKopf.Nachlesen()
                        oPosKopf.PositionsKopfID = 0
                        Dim nNewKopfID As Integer = oPosKopf.Anlegen()

                        nNewBaumID = AddChild(nZielBaumID, o.Typ, nNewKopfID)
                        ' Positionen kopieren
                        Dim clsPositionen As KDPositionCollection = KDPositionProvider.GetPositionen(o.ObjektID)
                        KDPositionProvider.PositionenAnlegenFürKopfID(nNewKopfID, clsPositionen)

                    Case KDObjectTyp.Hyperlinks
                        nNewBaumID = AddChild(nZielBaumID, o.Typ)
                        Dim clsHyperlinks As KDHyperlinkCollection = KDHyperlinkProvider.GetHyperlinks(o.BaumID)
                        KDHyperlinkProvider.HyperlinksAnlegenFürBaumID(nNewBaumID, clsHyperlinks)

                    '--- kopieren von Checklisten + IndiChecklisten
                    Case KDObjectTyp.Checkliste
                        Dim ndkd As New KDChecklisteKopf(o.ObjektID)
                        ndkd.Nachlesen()
                        ndkd.CheckListenID = 0
                        Dim nNewKDID As Integer = ndkd.Anlegen()

                        nNewBaumID = AddChild(nZielBaumID, o.Typ, nNewKDID)
                        ' Positionen kopieren
                        Dim cls As KDChecklisteObjektCollection = KDChecklisteObjektProvider.GetChecklisteObjekte(o.ObjektID)
                        KDChecklisteObjektProvider.ChecklistenObjekteKopieren(nNewKDID, cls)

                    Case KDObjectTyp.IndividuelleCheckliste
                        ' Individual checklists copy two dependent lists, positions and locations,
                        ' both from the old header id to the new one.
                        Dim ndkd As New KDIndiChecklisteKopf(o.ObjektID)
                        ndkd.Nachlesen()
                        ndkd.CheckListenID = 0
                        Dim nNewKDID As Integer = ndkd.Anlegen()

                        nNewBaumID = AddChild(nZielBaumID, o.Typ, nNewKDID)
                        ' Positionen kopieren
                        Dim cls As KDIndiChecklistePositionCollection = KDIndiChecklistePositionProvider.GetChecklistePositionen(o.ObjektID)
                        KDIndiChecklistePositionProvider.ChecklistePositionenAnlegenFürKopfID(nNewKDID, cls)

                        ' Standorte kopieren
                        Dim clsStandorte As KDIndiChecklisteStandortCollection = KDIndiChecklisteStandortProvider.GetChecklisteStandorte(o.ObjektID)
                        KDIndiChecklisteStandortProvider.ChecklisteStandorteAnlegenFürKopfID(nNewKDID, clsStandorte)

                    ' Bildpfad kopieren
                    Case KDObjectTyp.Bilder
                        ' Picture nodes get a new folder id, which is stored as the node's
                        ' ObjektID; the source folder's contents are then copied into that folder.
                        Dim nNewID As Integer = KDBilderProvider.GetNeueBilderID()
                        nNewBaumID = AddChild(nZielBaumID, o.Typ, nNewID)
                        KDBilderProvider.KopiereBilderPfad(o.ObjektID, nNewID)

                End Select
                ' Recurses into the source node's children and places them under nNewBaumID.
                BaumKopieren(o.BaumID, nNewBaumID, True)
            End If
        Next

        ' durch alle Elemente rekursiv durchmarschieren und kopieren, wenn
        ' ins Ziel kopiert werden soll.
        ' Dabei:
        ' Kopieren mit Basis-Tabelle und Ti-Beziehungstabelle
        ' Abhängikeit Typ
        ' - Anlage
        ' - Checkliste
        ' - Positionen

        Return True

    End Function

    ''' <summary>
    ''' Loads the children of nBaumID when nSelectParentID is True, otherwise the single node
    ''' nBaumID. Only the column name is spliced into the SQL; the id stays a parameter. A Nothing
    ''' table gives an empty collection.
    ''' </summary>
    Public Shared Function GetBaumElemente(ByVal nBaumID As Integer, ByVal nSelectParentID As Boolean) As KDBaumCollection
        Dim dColls As New KDBaumCollection

        Dim SqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand

        SqlCmd.CommandText = "SELECT BaumID, ParentID, Typ, ObjektID FROM KD_Baum WHERE "
        If nSelectParentID Then
            SqlCmd.CommandText &= "ParentID=@BaumID"
        Else
            SqlCmd.CommandText &= "BaumID=@BaumID"
        End If

        SqlCmd.Parameters.AddWithValue("@BaumID", nBaumID)

        Dim dt As DataTable = KDConnect.SqlConnector.GetData(SqlCmd)

        If Not dt Is Nothing Then
            For Each dr As DataRow In dt.Rows
                Dim dObj As New KDBaum

                dObj.BaumID = UtilInt.NZ(dr("BaumID"))
                dObj.ParentID = UtilInt.NZ(dr("ParentID"))
                dObj.Typ = DirectCast(UtilInt.NZ(dr("Typ")), KDObjectTyp)
                dObj.ObjektID = UtilInt.NZ(dr("ObjektID"))

                ' KeyedCollection rejects a second item with the same key, so each BaumID can
                ' appear only once.
                dColls.Add(dObj)

            Next
        End If

        Return dColls
    End Function

    ''' <summary>
    ''' Walks up from nBaumID until a node has no parent. Example: node 12 has parent 5, and node 5
    ''' has ParentID 0. The first pass reads 12 and moves to 5; the second reads 5 and stops with
    ''' nCounter 2, returning node 5. A cycle such as 7 to 8 to 7 runs until nCounter reaches
    ''' MAX_BAUM_LEVELS, shows a message and returns Nothing.
    ''' </summary>
    Public Shared Function GetRootBaumElement(ByVal nBaumID As Integer) As KDBaum
        Dim nRes As KDBaum = Nothing
        Dim nCounter As Integer

        ' Schleife nach oben, solange Parent > 0 und nCounter < MAX_LEVELS
        Dim nSearchID As Integer = nBaumID
        Do
            nRes = New KDBaum(nSearchID)
            nRes.Nachlesen()
            nSearchID = nRes.ParentID
            nCounter += 1
        Loop Until nSearchID <= 0 OrElse nCounter >= MAX_BAUM_LEVELS

        If nCounter >= MAX_BAUM_LEVELS Then
            MsgBox("Baum enthält Endlosschleife. Bitte Baum auf Konsistenz prüfen.", _
                   MsgBoxStyle.Critical, _
                   "Logik-Fehler in der Baum-Struktur")
            Return Nothing
        Else
            Return nRes
        End If
    End Function

    ''' <summary>
    ''' Returns an address only when the topmost node is itself an Adresse with an ObjektID above 0;
    ''' otherwise, including after a detected loop, it returns Nothing. The address is loaded in the
    ''' Kunde group.
    ''' </summary>
    Public Shared Function GetRootAdresseFromBaumID(ByVal nBaumID As Integer) As Adressen.Allgemein.Adresse
        Dim rootBaum As KDBaum = GetRootBaumElement(nBaumID)

        If Not rootBaum Is Nothing AndAlso rootBaum.Typ = KDObjectTyp.Adresse AndAlso rootBaum.ObjektID > 0 Then
            Dim oAdr As New Adressen.Allgemein.Adresse(rootBaum.ObjektID, Adressen.Allgemein.AdrGruppe.Kunde)
            oAdr.Nachlesen()
            Return oAdr
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Nearest Adresse node at or above nBaumID.
    ''' </summary>
    Public Shared Function GetAdresseBaumObjectFromBaumID(ByVal nBaumID As Integer) As KDBaum
        Return GetRootObjectFromBaumID(nBaumID, KDObjectTyp.Adresse)
    End Function

    Public Shared Function GetAdresseFromBaumID(ByVal nBaumID As Integer) As Adressen.Allgemein.Adresse

        Dim rootBaum As KDBaum = GetAdresseBaumObjectFromBaumID(nBaumID)

        If Not rootBaum Is Nothing AndAlso rootBaum.ObjektID > 0 Then
            Dim oAdr As New Adressen.Allgemein.Adresse(rootBaum.ObjektID, Adressen.Allgemein.AdrGruppe.Kunde)
            oAdr.Nachlesen()
            Return oAdr
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Steps from an address to the address above it: from the address number to its node, from the
    ''' node to its ParentID, then to the nearest Adresse at or above that parent. Any missing step
    ''' returns Nothing.
    ''' </summary>
    Public Shared Function GetParentAdresseFromAdresse(ByVal nAdr As Adressen.Allgemein.Adresse) As Adressen.Allgemein.Adresse

        ' Für leere Adressen
        If nAdr Is Nothing OrElse nAdr.Nummer <= 0 Then
            Return Nothing
        End If

        ' Parent Baum-ID eruieren mit Adressen-ID als Objekttyp
        Dim nAdrBaumID As Integer = GetBaumIDFromObjectID(KDObjectTyp.Adresse, nAdr.Nummer)

        ' Parent-Baum - ID filtern
        ' -> keine ParentBaumID [0 oder die eigene BaumID vorhanden +> return empty Adresse
        If nAdrBaumID <= 0 Then
            Return Nothing
        End If

        Dim nParentBaumID As Integer = GetParentIDFromBaumID(nAdrBaumID)
        If nParentBaumID <= 0 Then
            Return Nothing
        End If
        Return GetAdresseFromBaumID(nParentBaumID)
    End Function

    ''' <summary>
    ''' The search starts at nParentID itself, so a parent that is an Adresse node is returned
    ''' directly.
    ''' </summary>
    Public Shared Function GetParentAdresseFromParentID(ByVal nParentID As Integer) As Adressen.Allgemein.Adresse
        ' -> keine ParentBaumID [0 oder die eigene BaumID] vorhanden +> return empty Adresse
        If nParentID <= 0 Then
            Return Nothing
        End If

        Return GetAdresseFromBaumID(nParentID)
    End Function

    Public Shared Function GetAnlageObjectFromBaumID(ByVal nBaumID As Integer) As KDBaum
        Return GetRootObjectFromBaumID(nBaumID, KDObjectTyp.Beschreibung)
    End Function
    Public Shared Function GetAnlageFromBaumID(ByVal nBaumID As Integer) As KDAnlage
        Dim rootBaum As KDBaum = GetAnlageObjectFromBaumID(nBaumID)
        If Not rootBaum Is Nothing AndAlso rootBaum.ObjektID > 0 Then
            Dim oAnl As New KDAnlage(rootBaum.ObjektID)
            oAnl.Nachlesen()
            Return oAnl
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Walks up like GetRootBaumElement, but returns the first node of type nTyp met on the way,
    ''' starting with nBaumID itself. The type test comes right after Nachlesen, so a matching start
    ''' node is returned without reading any parent.
    ''' </summary>
    Private Shared Function GetRootObjectFromBaumID(ByVal nBaumID As Integer, ByVal nTyp As KDObjectTyp) As KDBaum
        Dim nRes As KDBaum = Nothing
        Dim nCounter As Integer

        ' Schleife nach oben, solange Parent > 0 und nCounter < MAX_LEVELS
        Dim nSearchID As Integer = nBaumID
        Do
            nRes = New KDBaum(nSearchID)
            nRes.Nachlesen()
            nSearchID = nRes.ParentID
            If nRes.Typ = nTyp Then
                Return nRes
            End If
            nCounter += 1
        Loop Until nSearchID <= 0 OrElse nCounter >= MAX_BAUM_LEVELS

        If nCounter >= MAX_BAUM_LEVELS Then
            MsgBox("Baum enthält Endlosschleife. Bitte Baum auf Konsistenz prüfen.", _
                   MsgBoxStyle.Critical, _
                   "Logik-Fehler in der Baum-Struktur")
            Return Nothing
        Else
            Return nRes
        End If
    End Function

    ''' <summary>
    ''' Counts children of the given type with DCount; the filter string is built from two integers,
    ''' with the enum converted by CInt.
    ''' </summary>
    Public Shared Function ExistsChildTyp(ByVal nParentID As Integer, ByVal nTyp As KDObjectTyp) As Boolean
        Dim nCount As Integer = KDConnect.SqlConnector.DCount("BaumID", "KD_Baum", "ParentID=" & nParentID & " AND Typ=" & CInt(nTyp))
        Return (nCount > 0)
    End Function

    ''' <summary>
    ''' Finds the topmost node above BaseBaumID, then returns True if SearchAdrBaumID is that root
    ''' or one of the Adresse children that KDConnect reports for it. When no root can be
    ''' determined, it returns True.
    ''' </summary>
    Public Shared Function ExistsAdresseOberhalbOderUnterhalb(ByVal BaseBaumID As Integer, ByVal SearchAdrBaumID As Integer) As Boolean

        ' Baum-Slide gehen und Parent-Element ermitteln
        Dim rootBaum As KDBaum = GetRootBaumElement(BaseBaumID)

        If Not rootBaum Is Nothing Then
            ' 1.: PROBIEREN: => Seiten-Test: Root-Baum selbst testen
            ' --------------------------------------------------------
            If rootBaum.BaumID = SearchAdrBaumID Then
                Return True
            Else
                ' 2.: SUCHEN NACH UNTEN: Alle Child-Adressen von der Adresse holen,
                ' ---------------------
                ' danach begutachten ob gesuchte Adresse Element vorhanden
                Dim baumIdsFromAdressParent As KDBaumCollection = KDConnect.GetChildIDsFromBaumID( _
                                                                rootBaum.BaumID, KDObjectTyp.Adresse)

                If Not baumIdsFromAdressParent Is Nothing Then
                    For Each oBaum As KDBaum In baumIdsFromAdressParent
                        ' Element Child Adressen gefunden ?
                        If oBaum.BaumID = SearchAdrBaumID Then
                            Return True
                        End If
                    Next

                    'kein Ergebnis nach unten und oben
                    Return False
                Else
                    ' keine Children vorhanden, kann keine Suche nach unten vorgenommen werden
                    Return False
                End If
            End If
        Else
            ' Keine Daten übergeben - keine Kontrolle möglich
            Return True
        End If

    End Function

    ''' <summary>
    ''' Recursive upward test: True when nChildID equals nParentID or any ancestor of nChildID does.
    ''' Example: with parent 5 and child 12 whose ParentID is 5, the lookup gives 5 and the
    ''' recursive call hits the equality. Reaching a ParentID of 0 or less returns False.
    ''' </summary>
    Public Shared Function IsChildID(ByVal nParentID As Integer, ByVal nChildID As Integer) As Boolean
        If nChildID = nParentID Then
            Return True
        End If

        Dim nParent As Integer = UtilInt.NZ(KDConnect.SqlConnector.DLookUp("ParentID", "KD_Baum", "BaumID=" & nChildID))
        If nParent <= 0 Then
            ' Parent nicht vorhanden, also wird bisher keine Gemeinschaftsrelation gefunden
            Return False
        Else
            Return IsChildID(nParentID, nParent)
        End If
    End Function
#End Region

#Region "Löschen von Baumzweig mit Handling der Rearrangement Nodes (entweder .ParentID oder die äußere Stelle)"

    ''' <summary>
    ''' Writes a log entry naming the owning address if one is found, removes the record for the
    ''' type, then removes the tree row through BaumElementLöschen. The key depends on the type:
    ''' ObjektID for records such as Anlagen or Verträge, BaumID for Messwerte, Fälligkeiten and
    ''' Hyperlinks, matching how BaumKopieren creates them.
    ''' </summary>
    Public Shared Sub BaumElementMitDatenLöschen(ByVal nBaumID As Integer, _
                                                 ByVal nTyp As KDObjectTyp, _
                                                 ByVal nObjektID As Integer)
        ' The address is looked up before anything is deleted, while the path up the tree still
        ' exists.
        Dim oAdr As Adressen.Allgemein.Adresse = GetAdresseFromBaumID(nBaumID)
        Dim sAdr As String = ""
        If Not oAdr Is Nothing Then
            sAdr = "Adresse " & oAdr.Nummer & "-" & UtilString.NZ(oAdr.SuchName) & ": "
        End If

        ProgLog.Anlegen(ProgLog.EvrovanModul.Kundendienst, sAdr _
                        & "BaumElement vom Typ '" & nTyp.ToString() _
                        & "' mit BaumID '" & nBaumID _
                        & "' und ObjektID '" & nObjektID _
                        & "' gelöscht.")
        ' die "richtigen" Objects aus dem BaumElement löschen:
        Select Case nTyp
            Case KDObjectTyp.Adresse
                ' keine weiteren Löschungen
            Case KDObjectTyp.Beschreibung
                KDAnlageProvider.AnlageLöschen(nObjektID)
            Case KDObjectTyp.Messwerte
                KDMesswerteProvider.MesswerteLöschen(nBaumID)
            Case KDObjectTyp.Fälligkeiten
                KDFälligkeitProvider.FälligkeitenLöschen(nBaumID)
            Case KDObjectTyp.Positionen
                KDPositionProvider.PositionenLöschen(nObjektID)
            Case KDObjectTyp.Vertrag
                KDVertragProvider.VertragLöschen(nObjektID)
            Case KDObjectTyp.Hyperlinks
                KDHyperlinkProvider.HyperlinksLöschen(nBaumID)
            Case KDObjectTyp.Checkliste
                KDChecklisteProvider.ChecklisteLöschen(nObjektID)
            Case KDObjectTyp.IndividuelleCheckliste
                KDIndiChecklisteProvider.IndiChecklisteLöschen(nObjektID)
            Case KDObjectTyp.Bilder
                KDBilderProvider.BilderPfadLöschen(nObjektID)
            ' An unknown type stops here, so the tree row stays in place.
            Case Else
                MsgBox("KDBaumProviderBasis.BaumElementMitDatenLöschen: Untbekannter Typ!", _
                       MsgBoxStyle.Exclamation)
                Exit Sub
        End Select

        ' Baum gehen und elemente entweder Rearrangen oder löschen, je nach Root-Ebene oder Element-Ebene
        BaumElementLöschen(nBaumID)
    End Sub

    ''' <summary>
    ''' Removes one tree row. For a root, the user may first cancel over a picture folder; after
    ''' that, every non-Adresse descendant is deleted with its data. The remaining children move to
    ''' the deleted node's parent, or become roots when it had none. They are moved before the row
    ''' is deleted, so no row keeps pointing at a missing BaumID.
    ''' </summary>
    Private Shared Sub BaumElementLöschen(ByVal nBaumID As Integer)
        Dim oParentID As Object

        Dim nParentID As Integer = GetParentIDFromBaumID(nBaumID)
        If nParentID = 0 Then
            ' Element ist Root
            ' Prüfen ob Bilder verknüpft ist
            oParentID = DBNull.Value
            ' Declining the picture question leaves the root and its subtree untouched.
            If Not BaumElementBilderLöschenCheck(nBaumID) Then
                Exit Sub
            End If

            BaumRootElementLöschen(nBaumID)
        Else
            oParentID = nParentID
        End If

        ' Childs verpflanzen
        Dim SqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        SqlCmd.CommandText = "UPDATE KD_Baum SET ParentID=@ID WHERE ParentID=@BaumID"
        SqlCmd.Parameters.AddWithValue("@ID", oParentID)
        SqlCmd.Parameters.AddWithValue("@BaumID", nBaumID)
        SqlCmd.ExecuteNonQuery()

        ' KD-Matrix-Record löschen
        Dim ToDelete As New KDBaum(nBaumID)
        ToDelete.Löschen()
    End Sub

    ''' <summary>
    ''' Depth first: each non-Adresse child first has its own non-Adresse children removed, then is
    ''' deleted with its data. Example: root 1 has child Anlage 2, which has Adresse 3. When 2 is
    ''' deleted, 3 moves to parent 1; when root 1 is then handled by BaumElementLöschen, 3 gets
    ''' ParentID NULL and becomes a root.
    ''' </summary>
    Private Shared Sub BaumRootElementLöschen(ByVal nBaumID As Integer)

        Dim SqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        SqlCmd.CommandText = "SELECT BaumID, ParentID, Typ, ObjektID FROM KD_Baum WHERE ParentID=@BaumID AND Typ<>@IgnoreTyp"
        SqlCmd.Parameters.AddWithValue("@BaumID", nBaumID)
        SqlCmd.Parameters.AddWithValue("@IgnoreTyp", KDObjectTyp.Adresse)

        Dim dt As DataTable = KDConnect.SqlConnector.GetData(SqlCmd)

        Dim bID As Integer, oTyp As KDObjectTyp, oID As Integer

        If Not dt Is Nothing Then
            ' The rows were loaded before the loop, so deletions made inside it do not change what
            ' is iterated.
            For Each dr As DataRow In dt.Rows
                bID = UtilInt.NZ(dr("BaumID"))
                oTyp = DirectCast(UtilInt.NZ(dr("Typ")), KDObjectTyp)
                oID = UtilInt.NZ(dr("ObjektID"))
                ' rekursiv aufrufen
                BaumRootElementLöschen(bID)
                BaumElementMitDatenLöschen(bID, oTyp, oID)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when the node has a picture child with a nonzero ObjektID and the user
    ''' does not confirm; the If treats any nonzero id as True.
    ''' </summary>
    Private Shared Function BaumElementBilderLöschenCheck(ByVal nBaumID As Integer) As Boolean
        ' Prüfen ob Bilder vorhanden + Meldung etc..
        Dim nBilderID As Integer = GetChildObjectID(nBaumID, KDObjectTyp.Bilder)
        If nBilderID Then
            Dim sBilderPfad As String = KDBilderProvider.GetBilderPfad(nBilderID)
            If EvrovanMsgBox.Show("Es wurde ein zugehöriger Bilderpfad '" _
                               & sBilderPfad _
                               & "' gefunden!" & ControlChars.CrLf _
                               & "Fortfahren und Bilderpfad löschen?", _
                               EvrovanMsgBoxStyle.ButtonYesNo, _
                               "Bilder löschen", "Abbrechen", _
                               "KDBaumLöschen", "BilderLöschenFrage", "Kundendienst" _
                               ) <> EvrovanMsgBoxResult.EvrovanYes Then
                ' nicht weitermachen und nicht löschen
                Return False
            End If
        End If

        Return True
    End Function

#End Region


#Region "Verschieben per cut/copy und paste 'into' - Inhalte ohne Tree-Snipps"

    ''' <summary>
    ''' Moves a node with its whole subtree by changing only its ParentID; a target of 0 makes it a
    ''' root. No data is copied or deleted.
    ''' </summary>
    Public Shared Sub BaumElementVerschieben(ByVal nQuellBaumID As Integer, _
                                             ByVal nZielBaumID As Integer)

        Dim oParentID As Object

        Dim SqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        SqlCmd.CommandText = "UPDATE KD_Baum SET ParentID=@ParentID WHERE BaumID=@QuellID"
        If nZielBaumID = 0 Then
            oParentID = DBNull.Value
        Else
            oParentID = nZielBaumID
        End If
        SqlCmd.Parameters.AddWithValue("@ParentID", oParentID)
        SqlCmd.Parameters.AddWithValue("@QuellID", nQuellBaumID)
        SqlCmd.ExecuteNonQuery()

    End Sub

#End Region

#Region "Schriftart"

    ''' <summary>
    ''' Resets the stored tree font size to the address tree's default size when the saved value is
    ''' above 50; a missing setting reads as 0 and is left alone.
    ''' </summary>
    Public Shared Sub CheckKundendienstFontSizes()
        ' Falls größer als 50, neu festlegen!
        Dim nFS As Single = CSng(Basis.Registry.RegistryDouble.GetSetting(Basis.Registry.RegistrySection.Serviceverwaltung, _
                                                                        "KDBaumSchriftSize", 0))

        If nFS > 50 Then
            ' neu festlegen
            Basis.Registry.RegistryDouble.SaveSetting(Basis.Registry.RegistrySection.Serviceverwaltung, _
                                                      "KDBaumSchriftSize", Adressen.Allgemein.AdrGlobaleVorgaben.GetVorgabeAdressBaumFontDefaultValue().Size)

        End If

    End Sub

#End Region


End Class
