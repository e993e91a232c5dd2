' Loads all surcharge groups through the typed table adapter when constructed and holds one
' clsBaseZuschlaggruppe per row. Option Compare Text makes the Nummer match in Find
' case-insensitive. Find returns the first match, or Nothing when none matches or the loop throws.
Option Compare Text
Imports System.Collections.ObjectModel

Public Class clsBaseZuschlaggruppenCollection
    Inherits ObservableCollection(Of clsBaseZuschlaggruppe)
    Private objDA As tblZuschlagGruppenTableAdapters.ZuschlagGruppenTableAdapter

    Public Overloads Function Find(ZuschlagGruppe As String) As clsBaseZuschlaggruppe
        Try
            For Each oZG As clsBaseZuschlaggruppe In Me
                If oZG.Nummer = ZuschlagGruppe Then Return oZG
            Next
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    Public Sub New()
        Dim dt As tblZuschlagGruppen.ZuschlagGruppenDataTable
        dt = New tblZuschlagGruppen.ZuschlagGruppenDataTable
        objDA = New tblZuschlagGruppenTableAdapters.ZuschlagGruppenTableAdapter
        objDA.Fill(dt)
        Dim row As tblZuschlagGruppen.ZuschlagGruppenRow
        For Each row In dt.Rows
            Add(New clsBaseZuschlaggruppe(row))
        Next
    End Sub
    ''' <summary>
    ''' Runs a fresh query on each call; the returned table is not the one backing the items.
    ''' </summary>
    Public Overridable Function GetDataTable() As DataTable
        Return objDA.GetData
    End Function


End Class
