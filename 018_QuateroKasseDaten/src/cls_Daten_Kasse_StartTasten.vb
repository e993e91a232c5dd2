' Reads the start-key records through one Kasse_StartTastenTableAdapter into an observable
' collection of row wrappers, and looks up the initials for a key or a personnel number.
' TableAdapterSetzen creates the adapter when it is first needed, and colSetzen passes that same
' instance to every wrapper it builds. Rows stays empty until GetTasten has run, and each call
' replaces its contents. The change handler is attached after the first fill, so from then on
' removing a single item from Rows calls that row's Löschen.
Imports Quatero.Kasse.Daten.Kasse_StartTastenTableAdapters
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports Quatero.Basis.Datentypen
Imports BelleTra.Adressen.Allgemein

Public Class cls_Daten_Kasse_StartTasten

 #Region "Declarations"

    Private Property dt As DataTable

    Private Property objColStartTasten As ObservableCollection(Of cls_Daten_Kasse_StartTasten_Row)

    ''' <summary>
    ''' Set once the CollectionChanged handler is attached, so later GetTasten calls do not
    ''' subscribe it again and call Löschen twice per removal.
    ''' </summary>
    Private Property HandlerGesetzt As Boolean

    Private Property objStartTastenTableAdapter() As Kasse_StartTastenTableAdapter


    Private Sub TableAdapterSetzen()
        If objStartTastenTableAdapter Is Nothing Then
            objStartTastenTableAdapter = New Kasse_StartTastenTableAdapter
        End If
    End Sub

#End Region


#Region "Properties"

    Public ReadOnly Property Rows As ObservableCollection(Of cls_Daten_Kasse_StartTasten_Row)
        Get
            Return objColStartTasten
        End Get
    End Property

#End Region


#Region "Methods"

    ''' <summary>
    ''' Only single-item changes are examined. Removing one item calls Löschen unless its DataRow is
    ''' already Deleted. Clear in colSetzen raises a Reset with no OldItems, so reloading deletes
    ''' nothing.
    ''' </summary>
    Private Sub ItemsCollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Dim objRecord As cls_Daten_Kasse_StartTasten_Row
            objRecord = TryCast(e.NewItems(0), cls_Daten_Kasse_StartTasten_Row)
            If objRecord IsNot Nothing Then

            End If
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            Dim objRecord As cls_Daten_Kasse_StartTasten_Row
            objRecord = TryCast(e.OldItems(0), cls_Daten_Kasse_StartTasten_Row)

            If objRecord IsNot Nothing AndAlso objRecord.Row IsNot Nothing AndAlso objRecord.Row.RowState <> DataRowState.Deleted Then
                Call objRecord.Löschen()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filled as a side effect of GetInitialien, and left unchanged when no row is found for the
    ''' key.
    ''' </summary>
    Public Property AdrNummer As Integer

    ''' <summary>
    ''' On any exception the error text is shown in a message box and an empty string is returned.
    ''' </summary>
    Public Function GetInitialien_ByPersonalNr(ByVal AdrNummer As Integer) As String
        Try
            Call TableAdapterSetzen()

            Return objStartTastenTableAdapter.GetInitialienNy_Personal(AdrNummer)
        Catch z As Exception
            MsgBox(z.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Only the first row for the key counts. Stored initials win; if they are empty but an address
    ''' number is set, the Suchname of that Personal-group address is returned instead. Example:
    ''' empty initials with AdrNummer 12 give the Suchname of address 12.
    ''' </summary>
    Public Function GetInitialien(ByVal Taste As String) As String
        Try
            Call TableAdapterSetzen()

            dt = Nothing
            dt = objStartTastenTableAdapter.GetDataBy_Taste(Taste)

            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                AdrNummer = UtilInt.NZ(dt.Rows(0)("AdrNummer"), 0)

                If UtilString.IsStringLeer(dt.Rows(0)("Initialien")) = False Then
                    Return UtilString.NZ(dt.Rows(0)("Initialien"))

                ElseIf UtilInt.NumLeer(dt.Rows(0)("AdrNummer")) = False Then
                    Return Vorgabewerte.SqlConnector.DLookUp("Suchname", "Adressen", "Nummer=" & dt.Rows(0)("AdrNummer") & " AND Gruppe=" & AdrGruppe.Personal)

                End If
            End If

            ' Reached when no row exists for the key or both fields are empty.
            Return ""
        Catch z As Exception
            MsgBox(z.ToString)
            Return ""
        End Try
    End Function

    Private Sub colSetzen()
        objColStartTasten.Clear()
        For Each row As Kasse_StartTasten.Kasse_StartTastenRow In dt.Rows
            objColStartTasten.Add(New cls_Daten_Kasse_StartTasten_Row(row, objStartTastenTableAdapter))
        Next
        If HandlerGesetzt = False Then
            AddHandler objColStartTasten.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
    End Sub

    Public Function GetDataTable_Belegte() As DataTable
        Call TableAdapterSetzen()

        Return objStartTastenTableAdapter.Get_BelegteTasten

    End Function

    Public Function GetDataTable() As DataTable
        Call TableAdapterSetzen()

        Return objStartTastenTableAdapter.GetData

    End Function

    ''' <summary>
    ''' GetDataTable creates the adapter before colSetzen hands it to the wrappers.
    ''' </summary>
    Public Sub GetTasten()
        dt = Nothing

        dt = GetDataTable()

        Call colSetzen()


    End Sub

#End Region


#Region "Constructor"

    Public Sub New()
         objColStartTasten = New ObservableCollection(Of cls_Daten_Kasse_StartTasten_Row)

     End Sub

#End Region

End Class 'cls_Daten_Kasse_StartTasten
