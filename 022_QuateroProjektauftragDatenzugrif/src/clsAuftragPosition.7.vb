' Keeps extra values for an order position as rows keyed by WertID, each with a running LfdNr per
' WertID, and uses WertID 8 rows to record which receivers the position is sent to. Constructors
' build the position from a data row, for a parent collection, or as a temporary copy of another
' position. AddSonstDaten writes into the parent collection's shared table once the position is
' bound, and otherwise into a private table created on demand. Switching a receiver off prefixes
' its stored value with "-", and both read properties skip such rows.
Option Compare Text

Imports System.Collections.ObjectModel

Partial Public Class clsAuftragPosition
    Inherits clsBaseAuftragPosition
    Implements Kostenueberwachung.Datenzugriff.IReadFromArtikelSuche
    Implements Quatero.Basis.Datentypen.IObjectXMLPropertyConnector
    Implements ProjektRegieauftrag.Basis.IProjektPosition

    Private blnPosBemerkungGelesen As Boolean = False
    Private strPosBemerkung As String = ""
    Private blnPosBemerkungBackgroundLoad As Boolean = False

    ''' <summary>
    ''' Loads the values from the given row, flags the position as already stored, and takes its
    ''' order status from the parent collection.
    ''' </summary>
    Sub New(ParentPosCol As clsBasePositionCollection, Row As DataRow)
        MyBase.New()
        Call ReadFromDataRow(Row)
        NeuerDatensatz = False
        ParentPositionCollection = ParentPosCol
        AuftragStatus = ParentPosCol.AuftragStatus
    End Sub

    Sub New()
        MyBase.New()
    End Sub

    Sub New(ParentPosCol As clsBasePositionCollection, CreateNewDataRow As Boolean)
        MyBase.New(ParentPosCol, CreateNewDataRow)
    End Sub

    ''' <summary>
    ''' Creates an unbound position whose values are transferred from CopyFromPos through
    ''' WerteUebertragenAlsTemp.
    ''' </summary>
    Sub New(ByVal CopyFromPos As clsAuftragPosition)
        MyBase.New()
        WerteUebertragenAlsTemp(Me, CopyFromPos)
    End Sub
#Region "Zusatzfunktionen"

#End Region

#Region "IObjectXMLPropertyConnector"

    Private blnInVonPosition As Boolean = False
    Private blnInBisPosition As Boolean = False

#End Region

    ''' <summary>
    ''' A row goes into the parent collection's table only when there is a parent, an own row and a
    ''' nonzero LfdZaehler; otherwise it goes into the temporary table. In both branches LfdNr is
    ''' one above the highest LfdNr already present for this WertID, or 1 when there is none, e.g.
    ''' existing LfdNr 1 and 3 give 4.
    ''' </summary>
    Public Overrides Sub AddSonstDaten(WertID As Integer, Wert As String)
        If ParentPositionCollection IsNot Nothing AndAlso objRow IsNot Nothing AndAlso LfdZaehler <> 0 Then
            If SonstDaten.Count = 0 Then
                SonstDaten.Add(CType(ParentPositionCollection, clsPositionCollection).PosSonstDatenTable.AddAuftrag_Positionen_SonstDatenRow(AuftragNr, AuftragStatusFürUnterpos, SonstKey, LfdZaehler, 1, WertID, Wert))
            Else
                ' Sorting descending puts the highest LfdNr first, so First yields the maximum.
                Dim lstRows = (From s As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow In SonstDaten Where s.WertID = WertID Order By s.LfdNr Descending).ToList
                If lstRows.Count > 0 Then
                    SonstDaten.Add(CType(ParentPositionCollection, clsPositionCollection).PosSonstDatenTable.AddAuftrag_Positionen_SonstDatenRow(AuftragNr, AuftragStatusFürUnterpos, SonstKey, LfdZaehler, lstRows.First.LfdNr + 1, WertID, Wert))
                Else
                    SonstDaten.Add(CType(ParentPositionCollection, clsPositionCollection).PosSonstDatenTable.AddAuftrag_Positionen_SonstDatenRow(AuftragNr, AuftragStatusFürUnterpos, SonstKey, LfdZaehler, 1, WertID, Wert))
                End If
            End If
        Else
            ' The temporary table is created on the first unbound call and reused afterwards.
            If objTmpSonstDatenTable Is Nothing Then objTmpSonstDatenTable = New tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenDataTable
            If SonstDaten.Count = 0 Then
                SonstDaten.Add(objTmpSonstDatenTable.AddAuftrag_Positionen_SonstDatenRow(AuftragNr, AuftragStatusFürUnterpos, SonstKey, LfdZaehler, 1, WertID, Wert))
            Else
                Dim lstRows = (From s As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow In SonstDaten Where s.WertID = WertID Order By s.LfdNr Descending).ToList
                If lstRows.Count > 0 Then
                    SonstDaten.Add(objTmpSonstDatenTable.AddAuftrag_Positionen_SonstDatenRow(AuftragNr, AuftragStatusFürUnterpos, SonstKey, LfdZaehler, lstRows.FirstOrDefault.LfdNr + 1, WertID, Wert))
                Else
                    SonstDaten.Add(objTmpSonstDatenTable.AddAuftrag_Positionen_SonstDatenRow(AuftragNr, AuftragStatusFürUnterpos, SonstKey, LfdZaehler, 1, WertID, Wert))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' True when at least one WertID 8 row that is neither deleted nor detached holds a value
    ''' without a leading "-"; any exception while querying yields False.
    ''' </summary>
    Public Overrides ReadOnly Property AnAufmassAppUebertragen As Boolean
        Get
            Try
                Dim lst = (From s As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow In SonstDaten Where s.RowState <> DataRowState.Deleted AndAlso
                                                                                                                s.RowState <> DataRowState.Detached AndAlso
                                                                                                                s.WertID = 8 AndAlso
                                                                                                                Left(s.Wert, 1) <> "-").ToList
                Return lst.Count > 0
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public ReadOnly Property AnAufmassAppUebertragen_InfoText As String
        Get
            Dim lst = (From s As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow In SonstDaten Where s.RowState <> DataRowState.Deleted AndAlso
                                                                                                            s.RowState <> DataRowState.Detached AndAlso
                                                                                                            s.WertID = 8 AndAlso
                                                                                                            Left(s.Wert, 1) <> "-").ToList
            If lst.Count > 0 Then
                Dim strText As String = ""
                For Each row As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow In lst
                    ' Each Wert is converted to an integer receiver ID and resolved to a device
                    ' name, one name per line.
                    strText = strText & Projektauftrag.GetGeraeteName(CInt(row.Wert)) & vbCrLf
                Next
                ' Cuts the trailing CRLF, so receivers 3 and 7 give their two names separated by a
                ' single line break.
                Return Left(strText, strText.Length - 2)
            Else
                Return ""
            End If
        End Get
    End Property

    Public Overrides Sub SetAnAufmassAppUebertragen(EmpfängerID As Integer, V As Boolean)
        ' Matches the exact stored value, so a row already switched off with "-" is not found here
        ' and switching on again adds a new row.
        Dim lst = (From s As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow In SonstDaten Where s.WertID = 8 AndAlso s.Wert = EmpfängerID).ToList
        If V Then
            If lst.Count = 0 Then
                ' A new row is added only when the parent is a clsPositionCollection and the
                ' position has its own row; otherwise nothing changes.
                If TypeOf (ParentPositionCollection) Is clsPositionCollection AndAlso objRow IsNot Nothing Then
                    Dim objPositionCollection As clsPositionCollection = ParentPositionCollection
                    Dim NewRow As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow = objPositionCollection.PosSonstDatenTable.NewAuftrag_Positionen_SonstDatenRow()
                    ' Takes every WertID 8 LfdNr, including switched-off rows, so existing numbers
                    ' 1 and 2 give the new row 3.
                    Dim lstLfdNr = (From s As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow In SonstDaten Where s.WertID = 8 Select s.LfdNr).ToList

                    Dim intMaxLfdNr As Int16 = 0
                    For Each n In lstLfdNr
                        If intMaxLfdNr < n Then
                            intMaxLfdNr = n
                        End If
                    Next
                    With NewRow
                        .WertID = 8
                        .LfdNr = intMaxLfdNr + 1
                        .AuftragNr = AuftragNr
                        .AuftragStatus = ParentPositionCollection.AuftragStatusFürUnterpos
                        .SonstKey = ParentPositionCollection.SonstKey
                        .LfdZaehler = LfdZaehler
                        .Wert = EmpfängerID.ToString

                        ' The row is added to the shared table and to this position's own list, so
                        ' the read properties see it immediately.
                        objPositionCollection.PosSonstDatenTable.AddAuftrag_Positionen_SonstDatenRow(NewRow)
                        objSonstDaten.Add(NewRow)
                    End With

                End If
            End If
        Else
            ' Switching off keeps the row and prefixes its value with "-", which the read
            ' properties then ignore; nothing happens when no matching row exists.
            If lst.Count > 0 Then
                With lst.First
                    .Wert = "-" & .Wert
                End With
            End If
        End If
    End Sub

#Region "IReadFromArtikelSuche"

#End Region

#Region "ObjectXMLPropertyConnector"

#End Region

End Class
