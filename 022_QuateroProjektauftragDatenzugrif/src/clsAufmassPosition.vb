' Wraps one measured-quantity row of a measurement sheet for one order position. Each key and
' value property reads and writes the attached Auftrag_Aufmaß_MengenRow when there is one, and the
' private temp fields otherwise. Quantities on other sheets of the same order are found by walking
' Projektauftrag.AufmassBlaetter and matching LfdZaehler. A change of Menge pushes the new total
' back to the parent order position and refreshes the matching entries on other sheets.
' SaveChanges inserts a row only once a calculation text or sort key exists, deletes it when the
' calculation is cleared, and then recalculates the parent's aggregated quantity.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports System.Collections.Specialized
Imports System.Math
Imports System.Xml

Public Class clsAufmassPosition
    Inherits clsBasePosition

    ''' <summary>
    ''' Assigned directly by the constructor, which bypasses the ParentPosition setter, so the order
    ''' number and counter are not overwritten at construction.
    ''' </summary>
    Friend objParentPosition As clsAuftragPosition = Nothing

#Region "Member Variables"
    ''' <summary>
    ''' Stays Nothing until MengenDetails is first read.
    ''' </summary>
    Private objMengenDetails As clsAuftragAufmassMengenDetailsCollection
    ''' <summary>
    ''' Stays Nothing until Dateilinks is first read. SaveChanges checks for Nothing to skip saving
    ''' the links table when no links were ever loaded.
    ''' </summary>
    Private objDateilinks As ObservableCollection(Of clsAuftrag_Aufmaß_DateilinksEntity) = Nothing

#End Region

#Region "Temp Varibles"
    ''' <summary>
    ''' These fields back the key and value properties while objRow is Nothing. CopyToTemp and
    ''' CopyFromTemp also use them as a transfer buffer between two instances.
    ''' </summary>
    Private strAuftragNr As String
    Private strBlattNr As String
    Private intLfdZaehler As Integer
    Private dblMenge As Double = 0
    Private strBerechnungsFeld As String = ""
    Private strSortKey As String = ""

    ''' <summary>
    ''' Fills this instance's temp fields straight from the source's public properties, with no
    ''' setters and no notifications. It then appends copies of the source's file links. Each Add
    ''' runs AuftragAufmassDateilinks_CollectionChanged, which re-stamps the link keys with this
    ''' instance's values and may create a table row for the link.
    ''' </summary>
    Public Sub CopyToTemp(Quell As clsAufmassPosition)

        strAuftragNr = Quell.AuftragNr
        strBlattNr = Quell.BlattNr
        intLfdZaehler = Quell.LfdZaehler

        strSortKey = Quell.SortKey
        strBerechnungsFeld = Quell.BerechnungsFeld
        dblMenge = Quell.Menge

        If Quell.Dateilinks.Count > 0 Then
            Dim DL As clsAuftrag_Aufmaß_DateilinksEntity = Nothing
            For Each DLQ As clsAuftrag_Aufmaß_DateilinksEntity In Quell.Dateilinks
                DL = New clsAuftrag_Aufmaß_DateilinksEntity
                DL.CopyFrom(DLQ)
                DL.AuftragNr = Quell.AuftragNr
                DL.BlattNr = Quell.BlattNr
                DL.PosLfdZaehler = Quell.LfdZaehler
                Me.Dateilinks.Add(DL)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reads the source's temp fields rather than its properties and assigns them through this
    ''' instance's setters. This updates the attached row and raises notifications; the Menge setter
    ''' also propagates the quantity to the parent position.
    ''' </summary>
    Public Sub CopyFromTemp(Quell As clsAufmassPosition)

        AuftragNr = Quell.strAuftragNr
        BlattNr = Quell.strBlattNr
        LfdZaehler = Quell.intLfdZaehler

        SortKey = Quell.strSortKey
        BerechnungsFeld = Quell.strBerechnungsFeld
        Menge = Quell.dblMenge

        If Quell.Dateilinks.Count > 0 Then
            Dim DL As clsAuftrag_Aufmaß_DateilinksEntity = Nothing
            For Each DLQ As clsAuftrag_Aufmaß_DateilinksEntity In Quell.Dateilinks
                DL = New clsAuftrag_Aufmaß_DateilinksEntity
                DL.CopyFromTemp(DLQ)
                DL.AuftragNr = Quell.AuftragNr
                DL.BlattNr = Quell.BlattNr
                DL.PosLfdZaehler = Quell.LfdZaehler
                Me.Dateilinks.Add(DL)
            Next
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Values flow from Ziel into this instance, not the other way. LfdZaehler is not copied, and a
    ''' target that is not a clsAufmassPosition leaves everything unchanged.
    ''' </summary>
    Overrides Sub CopyTo(Ziel As clsBasePosition)

        Dim TZiel As clsAufmassPosition = TryCast(Ziel, clsAufmassPosition)

        If TZiel IsNot Nothing Then
            Me.AuftragNr = TZiel.AuftragNr
            Me.BlattNr = TZiel.BlattNr

            Me.SortKey = TZiel.SortKey
            Me.BerechnungsFeld = TZiel.BerechnungsFeld
            Me.Menge = TZiel.Menge
        End If

    End Sub

#Region "Properties"

    ''' <summary>
    ''' Defaults to True when there is no collection or no sheet to ask.
    ''' </summary>
    Public ReadOnly Property AllowEdit As Boolean
        Get
            If Me.ParentCollection IsNot Nothing AndAlso Me.ParentCollection.ParentAufmassBlatt IsNot Nothing Then
                Return Me.ParentCollection.ParentAufmassBlatt.AllowEdit
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Setting a non-Nothing parent copies its order number and counter into this entry, keying it
    ''' to that position. Setting Nothing leaves the keys as they are.
    ''' </summary>
    Public Shadows Property ParentPosition As clsAuftragPosition
        Get
            Return objParentPosition
        End Get
        Set(value As clsAuftragPosition)
            objParentPosition = value
            If value IsNot Nothing Then
                Me.AuftragNr = value.AuftragNr
                Me.LfdZaehler = value.LfdZaehler
            End If
            Me.PropertyChanged("ParentPosition")
        End Set
    End Property


    ''' <summary>
    ''' This entry has no running number of its own, so the getter always returns an empty string
    ''' and the setter discards the value.
    ''' </summary>
    Public Overrides Property LfdNummer As String
        Set(value As String)
            'Gibt's hier nicht
        End Set
        Get
            Return ""
        End Get
    End Property


    ''' <summary>
    ''' Exposes the base class's objRow as the typed quantity row. Assigning it switches every
    ''' getter from the temp fields to the row.
    ''' </summary>
    Public Shadows Property Row As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow
        Set(value As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow)
            Me.objRow = value
            Me.PropertyChanged("Row")
        End Set
        Get
            Return objRow
        End Get
    End Property

    ''' <summary>
    ''' Created on first access with this position as owner, so the collection can reach its parent.
    ''' </summary>
    Public Overridable ReadOnly Property MengenDetails As clsAuftragAufmassMengenDetailsCollection
        Get
            If objMengenDetails Is Nothing Then
                objMengenDetails = New clsAuftragAufmassMengenDetailsCollection(Me)
            End If
            Return Me.objMengenDetails
        End Get
    End Property

    ''' <summary>
    ''' On first access, copies the rows of the sheet's Dateilinks table whose PosLfdZaehler equals
    ''' this LfdZaehler; order number and sheet are not compared. The change handler is attached
    ''' only after loading, so these initial rows do not create new table rows. This needs
    ''' ParentCollection and its sheet to be set.
    ''' </summary>
    Public ReadOnly Property Dateilinks As ObservableCollection(Of clsAuftrag_Aufmaß_DateilinksEntity)
        Get

            If Me.objDateilinks Is Nothing Then
                Me.objDateilinks = New ObservableCollection(Of clsAuftrag_Aufmaß_DateilinksEntity)
                For Each DLR As tblAuftrag_Aufmaß_Dateilinks.Auftrag_Aufmaß_DateilinksRow In Me.ParentCollection.ParentAufmassBlatt.Dateilinks.Rows
                    If DLR.PosLfdZaehler = Me.LfdZaehler Then
                        Me.objDateilinks.Add(New clsAuftrag_Aufmaß_DateilinksEntity(DLR))
                    End If
                Next
                AddHandler Me.objDateilinks.CollectionChanged, AddressOf AuftragAufmassDateilinks_CollectionChanged
            End If
            Return Me.objDateilinks
        End Get
    End Property


    ''' <summary>
    ''' Handles three cases: a single added item, a single removed item, and Reset. Any other
    ''' notification, such as Move or Replace, only sets Dirty.
    ''' </summary>
    Private Sub AuftragAufmassDateilinks_CollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)

        'Die Collection wurde verändert
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            'Neuen Satz anlegen
            Dim DL1 As clsAuftrag_Aufmaß_DateilinksEntity = TryCast(e.NewItems(0), clsAuftrag_Aufmaß_DateilinksEntity)
            ' Every added link takes this position's order number, sheet number and counter,
            ' whatever it carried before.
            If DL1 IsNot Nothing Then
                DL1.AuftragNr = Me.AuftragNr
                DL1.BlattNr = Me.BlattNr
                DL1.PosLfdZaehler = Me.LfdZaehler
                ' Only entities without a row get a new running number and a new table row;
                ' entities loaded from existing rows are left as they are.
                If DL1.Row Is Nothing Then
                    'Nächste LfdNr ermitteln
                    If Me.Dateilinks.Count > 1 Then
                        ' The new item is already the last element, so index Count-2 is the link
                        ' before it. Example: existing LfdNr 1 and 2, add one, Count becomes 3,
                        ' index 1 holds 2, so the new LfdNr is 3.
                        DL1.LfdNr = Me.Dateilinks(Me.Dateilinks.Count - 2).LfdNr + 1
                    Else
                        DL1.LfdNr = 1
                    End If

                    ' Creates a row from the sheet's links table, fills it from the entity, and
                    ' adds it to the table. The insert reaches the database when that table is
                    ' saved in SaveChanges.
                    DL1.Row = Me.ParentCollection.ParentAufmassBlatt.Dateilinks.NewAuftrag_Aufmaß_DateilinksRow
                    DL1.CopyFromTemp(DL1)
                    Me.ParentCollection.ParentAufmassBlatt.Dateilinks.AddAuftrag_Aufmaß_DateilinksRow(DL1.Row)
                End If
            End If
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            Dim DL2 As clsAuftrag_Aufmaß_DateilinksEntity = TryCast(e.OldItems(0), clsAuftrag_Aufmaß_DateilinksEntity)
            'Satz löschen...
            If DL2.Row IsNot Nothing Then
                ' DataRow.Delete removes an Added row at once; for other rows it marks them
                ' Deleted, and the deletion is sent on the next adapter Update.
                DL2.Row.Delete()
            End If
        ElseIf e.Action = NotifyCollectionChangedAction.Reset Then
            For Each DL2 As clsAufmassPositionDetails In sender
                DL2.Row.Delete()
            Next
        End If
        ' Set for every collection notification, whichever branch ran.
        Me.Dirty = True

    End Sub

    ''' <summary>
    ''' This is separate from ParentPositionCollection: sheet and table access go through this
    ''' property, while neighbour navigation uses the other one.
    ''' </summary>
    Public Property ParentCollection As clsAufmassMengenCollection

    Public Overridable Property AuftragNr() As String
        Get
            If objRow Is Nothing Then
                Return strAuftragNr
            Else
                Return CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).Aufmaß_Mengen_AuftragNr
            End If
        End Get
        Set(value As String)

            If objRow IsNot Nothing Then
                ' Both order-number columns are written together whenever either one differs, so
                ' they stay equal.
                If CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).Aufmaß_Mengen_AuftragNr <> value OrElse CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).Auftrag_Position_AuftragNr <> value Then
                    CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).Aufmaß_Mengen_AuftragNr = value
                    CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).Auftrag_Position_AuftragNr = value
                End If
            End If
            ' The temp field is updated even when a row is attached, so it always holds the last
            ' value set.
            strAuftragNr = value
            Me.PropertyChanged("AuftragNr")
        End Set
    End Property

    Public Overridable Property BlattNr() As String
        Get
            If objRow Is Nothing Then
                Return strBlattNr
            Else
                Return CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).BlattNr
            End If
        End Get
        Set(value As String)

            If objRow IsNot Nothing Then
                CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).BlattNr = value

            End If
            strBlattNr = value

            Me.PropertyChanged("BlattNr")

        End Set
    End Property


    ''' <summary>
    ''' This counter links entries for the same order position across all sheets, and links this
    ''' entry to its file links.
    ''' </summary>
    Public Overridable Property LfdZaehler() As Integer
        Get
            If objRow Is Nothing Then
                Return intLfdZaehler
            Else
                Return CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).Position_LfdZaehler
            End If
        End Get
        Set(value As Integer)

            If objRow IsNot Nothing Then
                CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).Position_LfdZaehler = value
            End If
            intLfdZaehler = value

            Me.PropertyChanged("LfdZaehler")

        End Set
    End Property

    ''' <summary>
    ''' Only for a control sheet, meaning one with a non-empty KontrolleZuBlattNr: returns the entry
    ''' with the same LfdZaehler on the sheet it controls. Returns Nothing otherwise, or when no
    ''' match exists. This reaches through ParentPosition.Projektauftrag, so the parent must be set
    ''' on control sheets.
    ''' </summary>
    Public ReadOnly Property KontrollierteAufmassPosition As clsAufmassPosition
        Get
            'Wenn AufmassBLatt ist ein Kontrolle eines anderen Blattes
            If Me.ParentCollection.ParentAufmassBlatt.KontrolleZuBlattNr <> "" Then
                'Prüfung ob KontrollBlattNr in Position vorhanden ist
                Dim MaxLfdZaehler As Double = 0
                For Each AB As clsAufmassBlatt In CType(Me.ParentPosition.Projektauftrag.AufmassBlaetter.Items, ICollection)
                    If AB.BlattNr = Me.ParentCollection.ParentAufmassBlatt.KontrolleZuBlattNr Then
                        For Each AM As clsAufmassPosition In AB.AufmassMengen.Items
                            If AM.LfdZaehler = Me.LfdZaehler Then
                                Return AM
                            End If
                        Next
                    End If
                Next
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Example: this control entry has 12 and the controlled entry has 10, so the result is 2. It
    ''' is 0 outside control sheets or when there is no match.
    ''' </summary>
    Public ReadOnly Property DiffMengeKontrolliertemenge As Double
        Get
            'Wenn AufmassBLatt ist ein Kontrolle eines anderen Blattes
            If Me.ParentCollection.ParentAufmassBlatt.KontrolleZuBlattNr <> "" Then
                'Prüfung ob KontrollBlattNr in Position vorhanden ist
                Dim KAM As clsAufmassPosition = Me.KontrollierteAufmassPosition
                If KAM IsNot Nothing Then
                    Return Me.Menge - KAM.Menge
                End If
            End If
            Return 0
        End Get
    End Property

    Public Overridable Property Menge() As Double
        Get
            If objRow Is Nothing Then
                Return dblMenge
            Else
                Return CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).Menge
            End If
        End Get
        Set(value As Double)
            ' An unchanged value skips the row write and all propagation, but the notifications at
            ' the end are still raised.
            If value <> Me.Menge Then
                If objRow IsNot Nothing Then
                    CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).Menge = value
                End If
                dblMenge = value

                'Parent(Aufmass)Position über neue Menge informieren
                If Me.ParentPosition IsNot Nothing Then

                    'Prüfen ob Kalkulierte Position von allen Aufmassblättern "erfasst" ist
                    If Me.ParentCollection.ParentAufmassBlatt.KontrolleZuBlattNr = "" Then
                        Me.ParentPosition.MengeAufmass = Me.MengeAndereBlaetter + value
                        Me.ParentPosition.VonAufmassBlätter = Me.AufmassMengenErfasst 'Flag setzen, wenn für alle Kalkulationsblätter Mengen jetzt erfasst sind
                        Me.ParentPosition.InitAufmassMengen()
                    End If

                    'PropertyChanged über Menge an alle Aufmassmengen mit gleicher LfdZaehler weitergeben...
                    For Each AB As clsAufmassBlatt In CType(Me.ParentPosition.Projektauftrag.AufmassBlaetter.Items, ICollection)
                        'Nur wenn es nicht das aktuelle Aufmassblatt ist !!
                        If AB.BlattNr <> Me.BlattNr Then
                            ' Each other sheet, control sheets included, gets notifications only
                            ' on its first entry with the same counter, so its derived columns
                            ' refresh.
                            For Each AM As clsAufmassPosition In AB.AufmassMengen.Items
                                If AM.LfdZaehler = Me.LfdZaehler Then
                                    AM.PropertyChanged("MengeAndereBlaetter", "ProzentVerbraucht", "ProzentVerfuegbar", "DiffMengeKontrolliertemenge")
                                    Exit For
                                End If
                            Next
                        End If
                    Next
                End If
            End If
            ' Raised even when the value did not change.
            PropertyChanged("Menge", "ProzentVerbraucht", "ProzentVerfuegbar", "DiffMengeKontrolliertemenge")

        End Set
    End Property

    'Die Berechnung als Text
    Public Overridable Property BerechnungsFeld() As String
        Get

            ' A parent that is a hierarchy level always reads as an empty calculation, whatever
            ' the row or temp field holds.
            If Me.ParentPosition IsNot Nothing AndAlso Me.ParentPosition.IsHierarchiestufe Then
                Return ""
            Else
                If objRow Is Nothing Then
                    Return strBerechnungsFeld
                Else
                    Return CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).BerechnungsFeld.ToString
                End If
            End If
        End Get
        Set(value As String)
            ' AllowEdit only selects the hierarchy-level handling. With no parent, or when editing
            ' is not allowed, the value falls through to the last branch and is stored as given.
            If Me.ParentPosition IsNot Nothing AndAlso Me.AllowEdit Then
                If Not Me.ParentPosition.IsHierarchiestufe Then

                    If objRow IsNot Nothing Then
                        CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).BerechnungsFeld = value
                    End If
                    strBerechnungsFeld = value
                Else
                    'Eine Position die auf die Hierarchiestufe zeigt kann keine EinzelBerechnung enthalten
                    If Me.BerechnungsFeld <> "" Then
                        If objRow IsNot Nothing Then
                            CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).BerechnungsFeld = ""
                        End If
                        strBerechnungsFeld = ""
                    End If
                End If
            Else
                If objRow IsNot Nothing Then
                    CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).BerechnungsFeld = value
                End If
                strBerechnungsFeld = value
            End If
            Me.PropertyChanged("BerechnungsFeld", True)

        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the row's SortKey when a row is attached, otherwise the temp field.
    ''' </summary>
    Public Overridable Property SortKey() As String
        Get
            If objRow Is Nothing Then
                Return strSortKey
            Else
                Return CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).SortKey.ToString
            End If
        End Get
        Set(value As String)
            ' When editing is not allowed, nothing is stored and no notification is raised.
            If Me.AllowEdit Then
                If objRow IsNot Nothing Then
                    ' Stored values are cut to 20 characters with Left. For example, a
                    ' 25-character text keeps only its first 20 characters.
                    CType(Me.Row, tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow).SortKey = Left(value, 20)
                End If

                strSortKey = Left(value, 20)

                ' When the parent position starts a package, the same text is written to each
                ' following entry up to and including the one whose parent ends the package. Each
                ' of those setters truncates the text again itself.
                If Me.ParentPosition IsNot Nothing AndAlso CType(Me.ParentPosition, clsBaseAuftragPosition).IsPaketAnfang Then
                    Dim Ix As Integer = Me.ParentPositionCollection.IndexOf(Me)
                    Dim NP As clsAufmassPosition = Me.NextPosition
                    ' The loop also ends when NextPosition returns Nothing at the end of the
                    ' collection.
                    Do Until NP Is Nothing
                        NP.SortKey = value
                        If CType(NP.ParentPosition, clsBaseAuftragPosition).IsPaketEnde Then
                            Exit Do
                        End If
                        NP = NP.NextPosition
                    Loop
                End If

                Me.PropertyChanged("SortKey", True)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Adds the Menge of the first entry with this counter on every other sheet, skipping control
    ''' sheets. Example: other sheets hold 5 and 3, so the result is 8. Without a parent the result
    ''' is 0.
    ''' </summary>
    Public ReadOnly Property MengeAndereBlaetter As Double
        Get
            Dim gesMenge As Double = 0
            If Me.ParentPosition IsNot Nothing Then
                For Each AB As clsAufmassBlatt In CType(Me.ParentPosition.Projektauftrag.AufmassBlaetter.Items, ICollection)
                    'Nur wenn es nicht das aktuelle Aufmassblatt ist !!
                    If AB.BlattNr <> Me.BlattNr AndAlso AB.KontrolleZuBlattNr = "" Then
                        For Each AM As clsAufmassPosition In AB.AufmassMengen.Items

                            If AM.LfdZaehler = Me.LfdZaehler Then
                                gesMenge += AM.Menge
                                Exit For
                            End If
                        Next
                    End If
                Next
            Else
                Debug.Print("MengeAndereBlaetter - ParentPosition NOTHING!!!!")
            End If
            Return gesMenge
        End Get
    End Property

    Public ReadOnly Property MengeVorherigeBlaetter As Double
        Get
            Dim gesMenge As Double = 0
            If Me.ParentPosition IsNot Nothing Then
                For Each AB As clsAufmassBlatt In CType(Me.ParentPosition.Projektauftrag.AufmassBlaetter.Items, ICollection)
                    'Nur wenn es nicht das aktuelle Aufmassblatt ist !!
                    If AB.BlattNr < Me.BlattNr AndAlso AB.KontrolleZuBlattNr = "" Then
                        For Each AM As clsAufmassPosition In AB.AufmassMengen.Items

                            If AM.LfdZaehler = Me.LfdZaehler Then
                                gesMenge += AM.Menge
                                Exit For
                            End If
                        Next
                    End If
                Next
            Else
                Debug.Print("MengeAndereBlaetter - ParentPosition NOTHING!!!!")
            End If
            Return gesMenge
        End Get
    End Property

    ''' <summary>
    ''' Unlike MengeAndereBlaetter, this includes the current sheet and skips sheets flagged
    ''' IsKontrollBlatt. Only matching entries with a non-empty calculation are counted. The sum is
    ''' returned through SummeMengeErfasst, and the result is True if at least one such entry was
    ''' found.
    ''' </summary>
    Public Function CheckAufmassMengeErfasst(ByRef SummeMengeErfasst As Double) As Boolean
        Dim gesMenge As Double = 0
        Dim AufmassMengeErfasstFlag As Boolean = False
        If Me.ParentPosition IsNot Nothing Then
            For Each AB As clsAufmassBlatt In CType(Me.ParentPosition.Projektauftrag.AufmassBlaetter.Items, ICollection)
                If Not AB.IsKontrollBlatt Then
                    For Each AM As clsAufmassPosition In AB.AufmassMengen.Items
                        If AM.LfdZaehler = Me.LfdZaehler Then
                            If AM.BerechnungsFeld <> "" Then
                                gesMenge += AM.Menge
                                AufmassMengeErfasstFlag = True
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next
        Else
            Debug.Print("MengeAndereBlaetter - ParentPosition NOTHING!!!!")
        End If
        SummeMengeErfasst = gesMenge
        Return AufmassMengeErfasstFlag
    End Function

    ''' <summary>
    ''' If this entry has no calculation, the answer comes from the first other non-control sheet
    ''' that holds an entry with this counter; later sheets are not examined. This reaches through
    ''' ParentPosition, so the parent must be set.
    ''' </summary>
    Public Function AufmassMengenErfasst() As Boolean 'Return True, wenn in allen Aufmassblätter diese Position "erfasst" ist
        'Aktuelle Position hat schon einen Berechnungsfeld Eintrag
        If Me.BerechnungsFeld <> "" Then
            Return True
        End If
        'Prüfen ob in anderen Blättersie schon erfasst ist...
        Dim SummeGefunden As Double = 0

        For Each AB As clsAufmassBlatt In CType(Me.ParentPosition.Projektauftrag.AufmassBlaetter.Items, ICollection)
            'Nur wenn es nicht das aktuelle Aufmassblatt ist !!
            If AB.BlattNr <> Me.BlattNr AndAlso AB.KontrolleZuBlattNr = "" Then
                Dim MengenPos As clsAufmassPosition = AB.AufmassMengen.ItemLfdZaehler(Me.LfdZaehler)
                If MengenPos IsNot Nothing Then
                    Return MengenPos.BerechnungsFeld <> ""
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The result is a fraction, not a percentage. Example: this entry 4, other sheets 8, parent
    ''' Menge 16, so (4+8)/16 = 0.75. A parent Menge of 0 gives 0 instead of a division error.
    ''' </summary>
    Public ReadOnly Property ProzentVerbraucht As Double 'Percent
        Get
            If Me.ParentPosition.Menge <> 0 Then
                Return (Me.Menge + Me.MengeAndereBlaetter) / Me.ParentPosition.Menge
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' The remainder of the consumed fraction, 0.25 in the example above. It becomes negative once
    ''' more than the parent quantity has been measured.
    ''' </summary>
    Public ReadOnly Property ProzentVerfuegbar As Double
        Get
            If Me.ParentPosition.Menge <> 0 Then
                Return 1 - Me.ProzentVerbraucht
            Else
                Return 0
            End If
        End Get
    End Property

#End Region
#Region "Methods"

    ''' <summary>
    ''' Acts only when a row is attached. Detail quantities and file links are deleted first, and
    ''' the parent's measured total is reduced by this Menge before the row itself is marked
    ''' deleted. Reading Dateilinks here may load the links collection first.
    ''' </summary>
    Public Overrides Sub Delete()

        'Abhängigkeiten löschen
        If Me.objRow IsNot Nothing Then

            'Das Detailmaterial und Details löschen
            If Me.MengenDetails IsNot Nothing Then
                For Each posDelete As clsAufmassPositionDetails In Me.MengenDetails
                    posDelete.Delete()
                Next
            End If
            If Me.Dateilinks.Count > 0 Then
                For Each DL As clsAuftrag_Aufmaß_DateilinksEntity In Me.Dateilinks
                    DL.Delete()
                Next
            End If
            'Parent Kalkulationsposition über den Delete informieren
            If Me.ParentPosition IsNot Nothing Then
                Me.ParentPosition.MengeAufmass -= Me.Menge
            End If
            objRow.Delete()

        End If
    End Sub

    ''' <summary>
    ''' Uses a new adapter for the quantity row. It then updates the sheet's whole Dateilinks table,
    ''' which writes pending link changes of every position on that sheet, but only if this entry's
    ''' links were ever loaded.
    ''' </summary>
    Overrides Sub SaveChanges()
        Dim objDA As New tblAuftrag_Aufmass_MengenTableAdapters.Auftrag_Aufmaß_MengenTableAdapter
        Me.SaveChanges(objDA)

        'Dateilinks sichern
        If objDateilinks IsNot Nothing Then
            Dim objDADL As New tblAuftrag_Aufmaß_DateilinksTableAdapters.Auftrag_Aufmaß_DateilinksTableAdapter
            objDADL.Update(Me.ParentCollection.ParentAufmassBlatt.Dateilinks)
            objDADL = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Nothing is saved unless all three keys are set: a non-zero counter and non-empty order and
    ''' sheet numbers.
    ''' </summary>
    Public Overloads Sub SaveChanges(objDA As tblAuftrag_Aufmass_MengenTableAdapters.Auftrag_Aufmaß_MengenTableAdapter)
        'Key setzen 
        If Me.LfdZaehler <> 0 AndAlso Me.AuftragNr <> "" AndAlso Me.BlattNr <> "" Then

            'Details speichern
            If Me.MengenDetails.Count > 0 Then
                Dim fmActual As String = ""

                ' One adapter instance is shared by all detail rows.
                Dim DA As New tblAuftrag_Aufmass_Mengen_DetailsTableAdapters.Auftrag_Aufmass_Mengen_DetailsTableAdapter
                For Each KAMD As clsAufmassPositionDetails In Me.MengenDetails
                    KAMD.SaveChanges(DA)
                Next
            End If

            'UPdate auf die Tabelle ausführen
            If objRow Is Nothing Then

                'Nur wenn eine Berechnung oder ein SortKey vorhanden sind, speichern
                If Me.BerechnungsFeld <> "" OrElse Me.SortKey <> "" Then
                    'Insert
                    Dim Anz As Integer = objDA.Insert(Me.AuftragNr, Me.BlattNr, Me.AuftragNr, Me.LfdZaehler, Me.Menge, Me.BerechnungsFeld, Me.SortKey)

                    'Bestehende Row austauschen
                    objDA.ClearBeforeFill = False
                    ' After the insert, the new row is loaded by primary key into the collection's
                    ' table. Because ClearBeforeFill is False, the fill appends instead of
                    ' clearing, and the last row is then adopted as objRow. The flag is restored
                    ' so later fills on this adapter clear as usual.
                    objDA.FillByPK(Me.ParentCollection.TableAufmassMengen, Me.AuftragNr, Me.BlattNr, Me.LfdZaehler)
                    objDA.ClearBeforeFill = True

                    'Neue Row zuweisen
                    objRow = Me.ParentCollection.TableAufmassMengen.Rows(Me.ParentCollection.TableAufmassMengen.Rows.Count - 1)
                End If
            Else
                ' An attached row whose calculation is now empty is removed from the database. The
                ' keys are copied into the temp fields first so the getters still return them
                ' after objRow becomes Nothing, and the temp Menge is reset to 0.
                If Me.BerechnungsFeld = "" Then

                    'Delete des auf das Aufmassblatt verschobenen Datensatzes
                    Me.strAuftragNr = Me.AuftragNr
                    Me.strBlattNr = Me.BlattNr
                    Me.intLfdZaehler = Me.LfdZaehler
                    Me.dblMenge = 0
                    Me.strBerechnungsFeld = ""
                    ' Delete followed by Update sends the deletion right away. Clearing objRow
                    ' returns the entry to temp mode, so a later save with a calculation inserts a
                    ' new row.
                    objRow.Delete()
                    objDA.Update(objRow)
                    objRow = Nothing

                ElseIf objRow.RowState <> DataRowState.Unchanged Then
                    ' Unchanged rows skip the database round trip.
                    objDA.Update(objRow)
                End If
            End If

            'In die AuftragPosition die aufgelaufene Menge Kalkulieren
            If Me.ParentPosition IsNot Nothing Then
                ' On a control sheet this entry's own Menge counts as 0. Example: this entry 4,
                ' other sheets 8, so mengeCheck is 12. If the parent stores 11, or its flag
                ' differs, the parent is updated and saved. For hierarchy levels, only the flag is
                ' compared.
                Dim vonCheck As Boolean = Me.AufmassMengenErfasst
                Dim mengeCheck As Double = UtilDouble.SetNachkomma(IIf(Me.ParentCollection.ParentAufmassBlatt.IsKontrollBlatt, 0, Me.Menge) + Me.MengeAndereBlaetter, 2)

                'Muss gespeichert werden?
                If Me.ParentPosition.VonAufmassBlätter <> vonCheck OrElse (UtilDouble.SetNachkomma(Me.ParentPosition.MengeAufmass, 2) <> mengeCheck AndAlso Not Me.ParentPosition.IsHierarchiestufe) Then
                    Me.ParentPosition.VonAufmassBlätter = vonCheck
                    Me.ParentPosition.MengeAufmass = mengeCheck
                    Me.ParentPosition.SaveChanges()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only attaches the row; values are read later through the getters, and no notifications are
    ''' raised.
    ''' </summary>
    Public Overrides Sub ReadFromDataRow(Row As DataRow)
        objRow = Row
    End Sub
#End Region
#Region "Construction"
    ''' <summary>
    ''' The fields are assigned directly, so the ParentPosition setter's key copy and notifications
    ''' do not run; the keys come from R, or stay empty when R is Nothing.
    ''' </summary>
    Public Sub New(ParentCol As clsAufmassMengenCollection, ParentPos As clsAuftragPosition, R As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow)
        MyBase.New()
        objRow = R
        Me.ParentCollection = ParentCol
        objParentPosition = ParentPos
    End Sub
#End Region

#Region "XML Import/Export"

    ''' <summary>
    ''' Each field has its own Try, so a missing element or a non-numeric Menge skips only that
    ''' field, and the result is always True. CDbl parses with the current culture. Setting Menge
    ''' first triggers parent propagation. SortKey goes through its setter, so it is subject to
    ''' AllowEdit and the 20-character limit.
    ''' </summary>
    Public Function ImportFromAufmassApp(XMLNode As Xml.XmlNode) As Boolean
        Try
            Me.Menge = CDbl(XMLNode("Menge").InnerText)
        Catch ex As Exception

        End Try
        Try
            Me.BerechnungsFeld = XMLNode("Berechnung").InnerText
        Catch ex As Exception

        End Try
        Try
            Me.SortKey = clsXMLObjectPropertyConnector.GetInnerText(CType(XMLNode("Bemerkung"), Xml.XmlNode), "")
            Return True
        Catch ex As Exception

        End Try
        Return True
    End Function

    ''' <summary>
    ''' The XML names Berechnung and Bemerkung match the ones ImportFromAufmassApp reads. Art is not
    ''' used.
    ''' </summary>
    Overrides Function XMLExportDefinition(Optional Art As Integer = 0) As Collection(Of clsXMLObjectPropertyConnector)
        Dim list As New Collection(Of clsXMLObjectPropertyConnector)
        list.Add(New clsXMLObjectPropertyConnector(Me, "LfdZaehler", 0I))
        list.Add(New clsXMLObjectPropertyConnector(Me, "Menge", 0I))
        list.Add(New clsXMLObjectPropertyConnector(Me, "BerechnungsFeld", "Berechnung", ""))
        list.Add(New clsXMLObjectPropertyConnector(Me, "SortKey", "Bemerkung", ""))
        list.Add(New clsXMLObjectPropertyConnector(Me, "MengenDetails", "Detailberechnungen", Nothing))
        list.Add(New clsXMLObjectPropertyConnector(Me, "Dateilinks", Nothing))
        Return list
    End Function

    Public Overloads Overrides Sub CopyTo(Ziel As XmlNode)
        ' Entries without a sort key, calculation or file links produce no element. The Count
        ' check loads the links collection if it was not loaded yet.
        If Me.SortKey <> "" OrElse Me.BerechnungsFeld <> "" OrElse Me.Dateilinks.Count > 0 Then 'Nur bei definierter SortKey (LV-Position)

            Dim NeueXMLMenge As XmlNode = Ziel.OwnerDocument.CreateElement("Aufmaßmenge")
            Ziel.AppendChild(NeueXMLMenge)
            clsXMLObjectPropertyConnector.DoExport(Me.XMLExportDefinition, NeueXMLMenge)
        End If
    End Sub

#End Region

#Region "Overrides Sub"

    ''' <summary>
    ''' Any exception, such as running past the last element or a missing collection, is caught and
    ''' turned into Nothing; the SortKey package loop relies on this to stop.
    ''' </summary>
    Public Overrides Property NextPosition As clsBasePosition
        Get
            Try
                Return ParentPositionCollection.Items.ElementAt(ParentPositionCollection.Items.IndexOf(Me) + 1)
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
        Set(value As clsBasePosition)
            MyBase.NextPosition = value
        End Set
    End Property

    ''' <summary>
    ''' DirectCast throws if the base property holds a collection of another type.
    ''' </summary>
    Public Overloads Property ParentPositionCollection As clsAufmassMengenCollection
        Set(value As clsAufmassMengenCollection)
            MyBase.ParentPositionCollection = value
        End Set
        Get
            Return DirectCast(MyBase.ParentPositionCollection, clsAufmassMengenCollection)
        End Get
    End Property

#End Region

End Class
