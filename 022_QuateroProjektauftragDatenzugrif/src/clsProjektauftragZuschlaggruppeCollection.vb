' Keeps the surcharge groups of one project order as an observable collection whose items wrap
' rows of a shared Auftrag_ZuschlagGruppen data table. The constructor fills that table through a
' table adapter and wraps each row. Only then does it attach the change handler. After that, added
' items get new rows in the table and removed items have their rows deleted, with the table
' written back at once. SaveChanges and GetDataTable work on the same table instance, so rows
' created by the handler are persisted by the next SaveChanges.
Option Compare Text

Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_ZuschlaggruppenTableAdapters
Imports System.Collections.Specialized

Public Class clsProjektauftragZuschlaggruppeCollection
    Inherits ObjectModel.ObservableCollection(Of clsProjektauftragZuschlaggruppe)
    Public Property Projektauftrag As clsProjektauftrag
    Dim objDS As New tblAuftrag_Zuschlaggruppen.Auftrag_ZuschlagGruppenDataTable

    ''' <summary>
    ''' Returns the first item whose Nummer equals the argument, or Nothing when none matches or the
    ''' loop throws; under Option Compare Text, "a01" matches "A01".
    ''' </summary>
    Public Function Find(ZuschlagGruppe As String) As clsProjektauftragZuschlaggruppe
        Try
            For Each oZuschlaggruppe As clsProjektauftragZuschlaggruppe In Me
                If oZuschlaggruppe.Nummer = ZuschlagGruppe Then
                    Find = oZuschlaggruppe
                    Exit Function
                End If
            Next
            Find = Nothing
        Catch ex As Exception
            Find = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Only add and remove events are handled; when an event carries both NewItems and OldItems,
    ''' only the add branch runs.
    ''' </summary>
    Private Sub ColChangedHandler(sender As Object, e As NotifyCollectionChangedEventArgs)
        Dim StrMax As String
        If Not e.NewItems Is Nothing AndAlso e.NewItems.Count > 0 Then
            StrMax = ""
            ' The event fires after the add, so new items take part. Comparison is textual, so for
            ' Nummern "9" and "10" the maximum is "9".
            For Each oZuschlaggruppe As clsProjektauftragZuschlaggruppe In Me
                If oZuschlaggruppe.Nummer > StrMax Then StrMax = oZuschlaggruppe.Nummer
            Next
            For Each oZuschlaggruppe As clsProjektauftragZuschlaggruppe In e.NewItems
                ' "999" jumps to "99A"; any other value goes through UtilString.IncString.
                If StrMax = "999" Then
                    StrMax = "99A"
                Else
                    StrMax = UtilString.IncString(StrMax)
                End If
                Try
                    ' Items that already wrap a row are left alone; new rows take the order number
                    ' from Projektauftrag and the item's current values, and stay unsaved until
                    ' SaveChanges.
                    If oZuschlaggruppe.objRow Is Nothing Then
                        oZuschlaggruppe.objRow = objDS.AddAuftrag_ZuschlagGruppenRow(Projektauftrag.AuftragNr, oZuschlaggruppe.Nummer, oZuschlaggruppe.Bezeichnung, oZuschlaggruppe.Zuschlag, oZuschlaggruppe.PreisProLohnminute)
                    End If
                Catch ex As Exception
                    ' Row creation errors are swallowed and only break into an attached debugger.
                    If Debugger.IsAttached() Then Debugger.Break()
                End Try
            Next
        ElseIf Not e.OldItems Is Nothing AndAlso e.OldItems.Count > 0 Then
            ' Every removed item must wrap a row; its deletion is written to the database
            ' immediately.
            For Each oZuschlaggruppe As clsProjektauftragZuschlaggruppe In e.OldItems
                oZuschlaggruppe.objRow.Delete()
            Next
            SaveChanges()
        End If
    End Sub
    ''' <summary>
    ''' A fresh adapter per call writes all added, changed and deleted rows of objDS.
    ''' </summary>
    Sub SaveChanges()
        Dim DA As New Auftrag_ZuschlagGruppenTableAdapter
        DA.Update(objDS)
        DA = Nothing
    End Sub
    Sub New(AProjekt As clsProjektauftrag)
        Me.Projektauftrag = AProjekt
        Dim DA As New Auftrag_ZuschlagGruppenTableAdapter
        ' Loading filters by AuftragDaten.AuftragNr, while new rows use Projektauftrag.AuftragNr.
        DA.FillBy(objDS, AProjekt.AuftragDaten.AuftragNr)
        DA = Nothing
        For Each R As tblAuftrag_Zuschlaggruppen.Auftrag_ZuschlagGruppenRow In objDS.Rows
            Me.Add(New clsProjektauftragZuschlaggruppe(R))
        Next
        ' The handler is attached after loading, so the initial adds create no duplicate rows.
        AddHandler Me.CollectionChanged, AddressOf ColChangedHandler
    End Sub
    Function GetDataTable() As tblAuftrag_Zuschlaggruppen.Auftrag_ZuschlagGruppenDataTable
        Return objDS
    End Function
End Class

Public Class clsProjektauftragZuschlaggruppe
    Inherits ProjektRegieauftrag.Basis.clsBaseZuschlaggruppe

    ''' <summary>
    ''' Reads and writes the wrapped row directly and raises a change notification on write.
    ''' </summary>
    Property AuftragNr As String
        Get
            Return objRow("AuftragNr").ToString
        End Get
        Set(ByVal value As String)
            objRow("AuftragNr") = value
            PropertyChanged("AuftragNr")
        End Set
    End Property

    Public Overrides Sub Delete()

    End Sub

    Public Overrides Sub ReadFromDataRow(Row As DataRow)
        objRow = Row
    End Sub

    Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' Wraps an existing row without calling the base constructor explicitly.
    ''' </summary>
    Sub New(Row As tblAuftrag_Zuschlaggruppen.Auftrag_ZuschlagGruppenRow)
        objRow = Row
    End Sub

End Class
