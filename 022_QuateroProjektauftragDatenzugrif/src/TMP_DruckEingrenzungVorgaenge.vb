' Provides a forward cursor over file-link records, a list of Regie operations loaded for one
' project number, and a holder of order-processing flags. The cursor keeps a Collection whose
' items expose a Value that is itself a Collection keyed by field name. MoveFirst and MoveNext
' select the current record, EOF tells when the position has passed the end, and the read-only
' properties read the current record. Stored fields are returned only for records whose Herkunft
' is Auftrag; other origins get fixed defaults. Option Compare Text makes these string comparisons
' case-insensitive.
Option Compare Text
Imports Quatero.Basis
Imports Quatero.Basis.WinEvrovanApp
Imports Quatero.Basis.WinEvrovanApp.GlobalComObjects
Imports Quatero.Basis.DataSets.DCStatistik
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.CFG.Service


Public Class clsAuftragPosDateiLinks
    Private objDatenCol As New Collection
    Private objCol As Collection
    ''' <summary>
    ''' One-based position of the current record; 0 after Init.
    ''' </summary>
    Private lngRecordCount As Long

    Public ReadOnly Property BildTyp() As Integer
        Get
            ' objCol is Nothing until MoveFirst has run, so reading any of these properties
            ' earlier fails; Regie and unknown origins both yield 0.
            Select Case objCol("Herkunft")
                Case "Auftrag"
                    Return (objCol("BildTyp"))
                Case "Regie"
                    Return 0
                Case Else
                    Return 0
            End Select
        End Get
    End Property
    Public ReadOnly Property DateiTyp() As Integer
        Get
            Select Case objCol("Herkunft")
                Case "Auftrag"
                    Return objCol("DateiTypID")
                Case "Regie"
                    Return 0
                Case Else
                    Return 0
            End Select
        End Get
    End Property
    Public ReadOnly Property Reihenfolge() As Integer
        Get
            Select Case objCol("Herkunft")
                Case "Auftrag"
                    Return objCol("Reihenfolge")
                Case "Regie"
                    Return 0
                Case Else
                    Return 0
            End Select
        End Get
    End Property
    Public ReadOnly Property Dateiname() As String
        Get
            Select Case objCol("Herkunft")
                Case "Auftrag"
                    Return objCol("Dateiname")
                Case "Regie"
                    Return ""
                Case Else
                    Return ""
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Non-Auftrag records count as printable.
    ''' </summary>
    Public ReadOnly Property Drucken() As Boolean
        Get
            Select Case objCol("Herkunft")
                Case "Auftrag"
                    Return objCol("Drucken")
                Case "Regie"
                    Return True
                Case Else
                    Return True
            End Select
        End Get
    End Property

    Public Sub MoveFirst()
        RandomRecord(1)
    End Sub
    Public Sub MoveNext()
        RandomRecord(lngRecordCount + 1)
    End Sub
    ''' <summary>
    ''' With three records, MoveFirst sets position 1 and the third MoveNext gives 4, so EOF turns
    ''' True; with none, EOF stays False until MoveFirst moves the position to 1.
    ''' </summary>
    Public Function EOF() As Boolean
        EOF = lngRecordCount > RecordCount()
    End Function

    Public Function RecordCount() As Integer
        Return objDatenCol.Count
    End Function
    Public Sub Init()
        objDatenCol = New Collection
        lngRecordCount = 0
    End Sub

    Private Function RandomRecord(ByVal lngI As Long) As Boolean
        ' Past the end the current record stays as it was, but the position still advances, which
        ' is what lets EOF report the end.
        If lngI > objDatenCol.Count Then
            RandomRecord = False
        Else
            objCol = objDatenCol(lngI).Value
            If objCol("Herkunft") = "Auftrag" Then
            ElseIf objCol("Herkunft") = "Regie" Then
            End If

        End If
        lngRecordCount = lngI
        RandomRecord = True
    End Function

    Public Sub DateiLinksLaden(ByVal objCon As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal Key2 As String _
                            , ByVal AuftragStatus As Integer _
                            , ByVal LfdZaehler As Long)
    End Sub
End Class

Public Class clsAuftragRegieVorgaenge
    Inherits ObjectModel.ObservableCollection(Of clsRegieVorgang)
    Public Sub New(ByVal Con As SqlClient.SqlConnection, ByVal AuftragNr As String)
        ' Doubling single quotes keeps the number inside the SQL literal, so AB'1 is sent as
        ' 'AB''1'. One clsRegieVorgang is added per row, in the order the rows are returned.
        Dim Ds As DataSet = OpenDataset(Con, "SELECT * FROM Kleinteilkopf WHERE ProjektNummer='" & Replace(AuftragNr, "'", "''") & "'")
        For Each Row As DataRow In Ds.Tables(0).Rows
            Me.Add(New clsRegieVorgang(Row))
        Next
    End Sub
End Class

Public Class clsAuftragVerarbeitungsEinstellungen
    Public Property Para35Auswerten As Boolean
    Public Property RundungstabelleVerwenden As Boolean
    ''' <summary>
    ''' Diese Einstellung ist nötig, da Aufmaß > SyncStatus.MinimumBereitsGesynct
    ''' Artikel in der Liste markiert
    ''' Über die Position Einfügen Pop Up kann der Artikel vor Paketanfang eingegeben werden. Diese Position wird dann in der Liste vorgeschoben,
    ''' allerdings werden jene Positionen, 
    ''' für die ein Aufmaß vorhanden ist, eine Bemerkungszeile erhalten, die angibt, dass das Paket verschoben werden musste für Neupositionen
    ''' </summary>
    Public Property PosEinfügenPaketanfangVerschieben As Boolean
End Class
