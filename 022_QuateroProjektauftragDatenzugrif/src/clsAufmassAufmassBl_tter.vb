' Wraps one row of the Auftrag_Aufmass_Mengen_Details table as an editable detail line of a
' measurement position, and provides an observable collection that holds the lines of one
' position. The collection loads them from the DataTable shared through the position's parent. As
' lines are added or removed, it stamps their keys and numbering, creates or deletes their rows
' and marks the position dirty. Setting a line's BerechnungsFeld either evaluates it or rebuilds
' the position's own BerechnungsFeld from all sibling lines. SaveChanges writes single lines
' through the table adapter and pulls newly inserted rows back into the shared table. Option
' Compare Text makes every string comparison here, such as the "=" and "" checks,
' case-insensitive.
Option Compare Text

Imports Quatero.Regieauftrag.Datenzugriff
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
Imports Quatero.Artikel.Suchen

Partial Public Class clsAufmassPositionDetails
    Inherits clsREBDatenzeile
    Implements INotifyPropertyChanged


    ''' <summary>
    ''' Set by the collection's CollectionChanged handler when the line is added;
    ''' UpdateParentBerechnungsfeld and SaveChanges reach the position and the shared DataTable
    ''' through it, so both need the line to be in a collection.
    ''' </summary>
    Public Property ParentCollection As clsAuftragAufmassMengenDetailsCollection

    Private objParentPos As clsAufmassPosition
    ''' <summary>
    ''' die Auftragsposition
    ''' </summary>
    Public Property ParentPos As clsAufmassPosition
        Set(ByVal value As clsAufmassPosition)
            objParentPos = value

            PropertyChanged("ParentPos")
        End Set
        Get
            Return objParentPos
        End Get
    End Property
    ''' <summary>
    ''' Replacing the wrapped row changes the source of every value, so all property bindings are
    ''' notified at once instead of one by one.
    ''' </summary>
    Public Property Row As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsRow
        Get
            Return objRow
        End Get
        Set(ByVal value As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsRow)

            objRow = value
            NotifyAllPropertiesChanged()
        End Set
    End Property
    ''' <summary>
    ''' Werte zu einer Datenzeile übertragen
    ''' </summary>
    Sub WerteZuRowÜbertragen(ByVal ZielRow As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsRow)
        With ZielRow
            .AuftragNr = AuftragNr
            .Bemerkung = Bemerkung
            .BlattNr = BlattNr
            .Faktor = Faktor
            .BerechnungsFeld = Formeltext
            .Index = Index
            .Kennzeichen = Kennzeichen
            .LfdZaehler = CInt(LfdZaehler)
            .REB_FormelNr = REB_FormelNr
            .ZeileNr = ZeileNr
        End With
    End Sub
    ''' <summary>
    ''' die Bezeichnung, für die eingegeben werden muss
    ''' fügt REB_FormelNr ein
    ''' </summary>
    Public Property EingabeREB_FormelNr As String

        Get
            Return CStr(MyBase.REB_FormelNr)
        End Get
        Set(ByVal value As String)
            ' CByte accepts only numeric text from 0 to 255: "200" becomes 200, while "300"
            ' overflows and text like "x" fails the conversion, so the setter throws.
            MyBase.REB_FormelNr = CByte(value)
        End Set
    End Property

    ''' <summary>
    ''' die Bezeichnung, für die eingegeben werden muss
    ''' fügt Formeltext ein
    ''' </summary>
    Public Property BerechnungsFeld As String
        Get
            Return MyBase.Formeltext
        End Get
        Set(ByVal value As String)
            MyBase.Formeltext = value
            ' Formula 91 lines are only fragments of the position's formula, so the parent text is
            ' rebuilt and the line's own result stays 0. Formula 200 lines are evaluated by
            ' clsFormelParser. On success the result is stored and the parent is rebuilt. If the
            ' parser throws, the result becomes 0 and the parent is left as it was.
            If REB_FormelNr = 91 Then
                Call UpdateParentBerechnungsfeld()
                Ergebnis = 0
            ElseIf REB_FormelNr = 200 Then
                Dim fp As New clsFormelParser
                Try
                    Ergebnis = CDbl(fp.EvalFormel(value))
                    Call UpdateParentBerechnungsfeld()
                Catch ex As Exception
                    Ergebnis = 0
                End Try
            End If
        End Set
    End Property

    ''' <summary>
    ''' Copies key and content fields between two line objects without touching their rows; Ergebnis
    ''' is not part of the copy.
    ''' </summary>
    Public Shared Sub WerteÜbertragen(ByVal Ziel As clsAufmassPositionDetails, ByVal Quell As clsAufmassPositionDetails)
        With Ziel
            .AuftragNr = Quell.AuftragNr
            .Bemerkung = Quell.Bemerkung
            .BlattNr = Quell.BlattNr
            .Faktor = Quell.Faktor
            .Formeltext = Quell.Formeltext
            .Index = Quell.Index
            .Kennzeichen = Quell.Kennzeichen
            .LfdZaehler = Quell.LfdZaehler
            .REB_FormelNr = Quell.REB_FormelNr
            .ZeileNr = Quell.ZeileNr

        End With
    End Sub
    ''' <summary>
    ''' A line not yet bound to a row has nothing to remove; otherwise the row is only marked
    ''' deleted in its DataTable until the table is saved.
    ''' </summary>
    Public Overrides Sub Delete()
        If objRow IsNot Nothing Then
            objRow.Delete()
        End If
    End Sub
    Public Overrides Sub SaveChanges()
        SaveChanges(New tblAuftrag_Aufmass_Mengen_DetailsTableAdapters.Auftrag_Aufmass_Mengen_DetailsTableAdapter)
    End Sub
    Public Overloads Sub SaveChanges(ByVal objDA As tblAuftrag_Aufmass_Mengen_DetailsTableAdapters.Auftrag_Aufmass_Mengen_DetailsTableAdapter)

        ' Saving only happens when the key is complete: LfdZaehler nonzero and both AuftragNr and
        ' BlattNr non-empty; otherwise the call does nothing.
        If LfdZaehler <> 0 AndAlso AuftragNr <> "" AndAlso BlattNr <> "" Then
            If objRow Is Nothing Then
                ' A new line goes straight to the database. It is then fetched back by primary key
                ' into the shared table with ClearBeforeFill off, so the other loaded rows
                ' survive, and the flag is restored afterwards.
                Dim i As Integer = objDA.Insert(AuftragNr, BlattNr, LfdZaehler, ZeileNr, Index, REB_FormelNr, Faktor, Kennzeichen, Formeltext, Ergebnis, Bemerkung)
                objDA.ClearBeforeFill = False
                objDA.FillByPK(ParentCollection.ParentPosition.ParentCollection.AufmassMengenDetails, AuftragNr, BlattNr, LfdZaehler, ZeileNr, Index)
                objDA.ClearBeforeFill = True
                ' Takes the last row of the shared table as the new one, relying on FillByPK
                ' appending the fetched row at the end.
                objRow = ParentCollection.ParentPosition.ParentCollection.AufmassMengenDetails.Rows(ParentCollection.ParentPosition.ParentCollection.AufmassMengenDetails.Rows.Count - 1)
            ElseIf objRow.RowState <> DataRowState.Unchanged Then
                objDA.Update(objRow)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Walks every sibling line. Formula 200 texts are joined with "+", and every other line with a
    ''' blank Kennzeichen is concatenated as is. If the concatenation ends in "=", all "=" signs are
    ''' removed: lines "2*3" and "+4=" give "2*3+4". This becomes the position's text whenever it
    ''' differs from this line's own BerechnungsFeld. Otherwise formula 200 texts "1,5" and "2" give
    ''' "1,5+2", with any trailing "+" dropped. With neither case the position keeps its text.
    ''' </summary>
    Public Sub UpdateParentBerechnungsfeld()
        Dim Aufmassframe As String = ""
        Dim RegieFormel As String = ""
        If ParentCollection IsNot Nothing Then
            For Each AufmassDetail In ParentCollection
                If AufmassDetail.REB_FormelNr = 200 Then
                    If RegieFormel <> "" Then
                        RegieFormel &= "+" & AufmassDetail.Formeltext
                    Else
                        RegieFormel = AufmassDetail.Formeltext
                    End If
                Else
                    If RTrim(AufmassDetail.Kennzeichen) = "" Then   ' Alles was nicht ignoriert wird erscheint im Berechnungsfeld
                        Aufmassframe &= AufmassDetail.Formeltext
                    End If
                End If
            Next
            If Right(Aufmassframe, 1) = "=" Then
                Aufmassframe = Replace(Aufmassframe, "=", "")
                If Aufmassframe <> BerechnungsFeld Then
                    ParentCollection.ParentPosition.BerechnungsFeld = Aufmassframe
                End If
            ElseIf RegieFormel <> "" Then
                If Right(RegieFormel, 1) = "+" Then
                    ParentCollection.ParentPosition.BerechnungsFeld = Left(RegieFormel, RegieFormel.Length - 1)
                Else
                    ParentCollection.ParentPosition.BerechnungsFeld = RegieFormel
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Binds the line to an already loaded row; LoadAufmassmengen builds lines this way.
    ''' </summary>
    Public Sub New(ByVal AParentPos As clsAufmassPosition, ByVal R As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsRow)
        MyBase.New()
        objRow = R
        ParentPos = AParentPos
    End Sub
    ''' <summary>
    ''' An unbound line; the collection's CollectionChanged handler gives it a row and keys when it
    ''' is added.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
#Region " INotifyPropertyChanged Member "
    ''' <summary>
    ''' Although declared Private, the event implements the interface event, so listeners that
    ''' subscribe through INotifyPropertyChanged receive what PropertyChanged raises.
    ''' </summary>
    Private Event INotifyPropertyChanged_PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Overrides Sub PropertyChanged(ByVal Name As String)

        RaiseEvent INotifyPropertyChanged_PropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#End Region

#Region " XML Import / Export "
    ''' <summary>
    ''' Art is ignored, so every call returns the same list. Ergebnis is paired with the name Menge,
    ''' the element ImportFromAufmassApp reads back.
    ''' </summary>
    Public Overrides Function XMLExportDefinition(Optional ByVal Art As Integer = 0) As System.Collections.ObjectModel.Collection(Of Quatero.Basis.Datentypen.clsXMLObjectPropertyConnector)
        Dim CollProps As New Collections.ObjectModel.Collection(Of clsXMLObjectPropertyConnector)
        CollProps.Add(New clsXMLObjectPropertyConnector(Me, "ZeileNr", 0))
        CollProps.Add(New clsXMLObjectPropertyConnector(Me, "Index", 0))
        CollProps.Add(New clsXMLObjectPropertyConnector(Me, "REBFormel", 0))
        CollProps.Add(New clsXMLObjectPropertyConnector(Me, "Faktor", 0))
        CollProps.Add(New clsXMLObjectPropertyConnector(Me, "Kennzeichen", ""))

        CollProps.Add(New clsXMLObjectPropertyConnector(Me, "Ergebnis", "Menge", 0))
        CollProps.Add(New clsXMLObjectPropertyConnector(Me, "Berechnung", ""))
        CollProps.Add(New clsXMLObjectPropertyConnector(Me, "Bemerkung", ""))

        Return CollProps
    End Function

    ''' <summary>
    ''' Each line is exported as its own BerechnungDetail child element appended to Ziel.
    ''' </summary>
    Public Overrides Sub CopyTo(ByVal Ziel As System.Xml.XmlNode)
        Dim NewElement As System.Xml.XmlElement
        NewElement = Ziel.OwnerDocument.CreateElement("BerechnungDetail")
        Ziel.AppendChild(NewElement)
        clsXMLObjectPropertyConnector.DoExport(XMLExportDefinition(0), NewElement)
    End Sub

    ''' <summary>
    ''' Formula 200 is set first, so assigning BerechnungsFeld evaluates the formula. On success
    ''' that overwrites the Menge value read just before; on failure the result becomes 0. Menge is
    ''' converted with its comma replaced by a dot because Val only reads dot decimals: "12,5" gives
    ''' 12.5. Each field has its own Try, so a missing element only skips that field, and the
    ''' function returns True regardless.
    ''' </summary>
    Public Function ImportFromAufmassApp(ByVal XMLNode As System.Xml.XmlNode) As Boolean
        Try
            REB_FormelNr = 200
            Ergebnis = Val(Replace(XMLNode("Menge").InnerText, ",", "."))
        Catch ex As Exception

        End Try
        Try
            BerechnungsFeld = XMLNode("Berechnung").InnerText
        Catch ex As Exception

        End Try
        Try
            Bemerkung = clsXMLObjectPropertyConnector.GetInnerText(XMLNode("Bemerkung"), "")
        Catch ex As Exception

        End Try

        Return True
    End Function
#End Region

End Class
''' <summary>
''' Aufmassdetails eines Aufmassmengenblattes
''' </summary>
Public Class clsAuftragAufmassMengenDetailsCollection
    Inherits ObjectModel.ObservableCollection(Of clsAufmassPositionDetails)

    Private objParentPosition As clsAufmassPosition = Nothing
    ''' <summary>
    ''' True while LoadAufmassmengen runs, so the CollectionChanged handler only attaches loaded
    ''' lines and does not restamp their keys, create rows or mark the position dirty.
    ''' </summary>
    Private blnInitialLadung As Boolean = False

    Public Property ParentPosition As clsAufmassPosition
        Get
            Return objParentPosition
        End Get
        Set(ByVal value As clsAufmassPosition)
            objParentPosition = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ParentPosition"))
            ' Assigning a position reloads the lines at once, so the position must already have a
            ' ParentCollection with its AufmassMengenDetails table.
            Call LoadAufmassmengen()
        End Set
    End Property

    Public Overridable Function Clone() As clsAuftragAufmassMengenDetailsCollection
        Return Nothing
    End Function
    ''' <summary>
    ''' An overridable factory, so derived collections can supply their own line type.
    ''' </summary>
    Public Overridable Function CreateAufmassPositionDetails() As clsAufmassPositionDetails
        Return New clsAufmassPositionDetails
    End Function
    Public Sub LoadAufmassmengen()
        blnInitialLadung = True
        ' Clear raises a Reset only after the items are gone, so the Reset branch of the handler
        ' finds no lines and deletes no rows here.
        Me.Clear()
        For Each objRow As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsRow In ParentPosition.ParentCollection.AufmassMengenDetails.Rows

            ' Takes only live rows belonging to this position's LfdZaehler, and none at all when
            ' the position reports ValidRow as False.
            If objRow.RowState <> DataRowState.Deleted AndAlso objRow.RowState <> DataRowState.Detached Then
                If ParentPosition.ValidRow AndAlso objRow.LfdZaehler = ParentPosition.LfdZaehler Then
                    Me.Add(New clsAufmassPositionDetails(ParentPosition, objRow))
                End If
            End If
        Next
        blnInitialLadung = False
    End Sub

    Public Function Item_LfdZaehler(ByVal LfdZaehler As Integer) As clsAuftragAufmassMengenDetailsCollection
        Dim objAufmass As clsAufmassPositionDetails
        Dim objColl As New clsAuftragAufmassMengenDetailsCollection
        For Each objAufmass In Me
            If objAufmass.LfdZaehler = LfdZaehler Then
                objColl.Add(objAufmass)
            End If
        Next
        Return objColl
    End Function

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal P As clsAufmassPosition)
        MyBase.New()
        ParentPosition = P
    End Sub

    Private Sub clsAuftragAufmassMengenDetailsCollection_CollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs) Handles MyBase.CollectionChanged
        ' Only single-item changes are handled; the new item is already the last element when this
        ' runs.
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Dim objEingabezeile As clsAufmassPositionDetails = TryCast(e.NewItems(0), clsAufmassPositionDetails)
            If objEingabezeile IsNot Nothing Then
                objEingabezeile.ParentCollection = Me
                If blnInitialLadung = True Then Exit Sub

                objEingabezeile.AuftragNr = ParentPosition.AuftragNr
                objEingabezeile.BlattNr = ParentPosition.BlattNr
                objEingabezeile.LfdZaehler = ParentPosition.LfdZaehler
                If objEingabezeile.objRow Is Nothing Then
                    ' The values already set are parked with CopyToTemp, the new row is created,
                    ' and they are restored with CopyFromTemp so they end up in that row.
                    objEingabezeile.CopyToTemp(objEingabezeile)
                    objEingabezeile.objRow = ParentPosition.ParentCollection.AufmassMengenDetails.NewAuftrag_Aufmass_Mengen_DetailsRow
                    objEingabezeile.CopyFromTemp(objEingabezeile)
                    If ParentPosition.ParentPosition.Projektauftrag.WeitereAuftragdaten.AufmassDetailsREBKonform Then
                        objEingabezeile.REB_FormelNr = 91
                        ' Me(Count - 2) is the line before the new one. If it ends with "=", the
                        ' new line starts the next row: ZeileNr 2 becomes ZeileNr 3, Index 0.
                        ' Otherwise it continues the same row: "3*" at ZeileNr 2, Index 1 gives
                        ' ZeileNr 2, Index 2.
                        If Me.Count > 1 Then
                            Dim objLetzte As clsAufmassPositionDetails = Me(Me.Count - 2)
                            If Right(objLetzte.Formeltext, 1) = "=" Then

                                objEingabezeile.Index = 0
                                objEingabezeile.ZeileNr = objLetzte.ZeileNr + 1
                            Else
                                objEingabezeile.Index = objLetzte.Index + 1
                                objEingabezeile.ZeileNr = objLetzte.ZeileNr
                            End If
                        Else
                            objEingabezeile.Index = 0
                            objEingabezeile.ZeileNr = 0
                        End If
                    Else
                        objEingabezeile.REB_FormelNr = 200
                        objEingabezeile.Index = 0
                        ' Without REB conformity every line is its own row, numbered by its
                        ' position in the collection.
                        objEingabezeile.ZeileNr = Me.Count - 1
                    End If

                    ParentPosition.ParentCollection.AufmassMengenDetails.AddAuftrag_Aufmass_Mengen_DetailsRow(objEingabezeile.objRow)

                End If

                ParentPosition.Dirty = True
            End If
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            Dim objEingabezeile As clsAufmassPositionDetails = TryCast(e.OldItems(0), clsAufmassPositionDetails)
            Dim intCounter As Integer = 0
            ' Removal deletes the line's row, then renumbers the remaining live lines
            ' consecutively: ZeileNr 0, 1, 2 with the middle one removed become 0, 1. Values are
            ' only written where they differ.
            If objEingabezeile.Row IsNot Nothing Then
                objEingabezeile.Row.Delete()
            End If
            For Each objEingabezeile In CType(sender, clsAuftragAufmassMengenDetailsCollection)
                If objEingabezeile.Row.RowState <> DataRowState.Deleted Then
                    If objEingabezeile.ZeileNr <> intCounter Then
                        objEingabezeile.ZeileNr = intCounter
                    End If
                    intCounter += 1
                End If

            Next
            ParentPosition.Dirty = True
        ElseIf e.Action = Specialized.NotifyCollectionChangedAction.Reset Then
            For Each objEingabezeile As clsAufmassPositionDetails In CType(sender, clsAuftragAufmassMengenDetailsCollection)
                objEingabezeile.Row.Delete()
            Next

        End If

    End Sub
End Class
