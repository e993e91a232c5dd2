''' <summary>
''' Swaps a row's sort number with its upper or lower neighbour. The caller sets the sort field, the
''' where condition, the current value and a direction through the properties, then calls
''' Verschieben. Verschieben parks the row at a free number above the maximum, moves the neighbour
''' into the old slot, then moves the parked row into the neighbour's slot.
''' </summary>
Public Class DatenSatz
    Private m_Tabelle As String
    Private m_SortNrFeld As String
    Private m_AktWert As Long
    Private m_strWhere As String
    Private m_Richtung As Integer

    ''' <summary>
    ''' Setting True picks the step to the next higher number, while False leaves the earlier choice
    ''' alone, so the last True set on either property wins.
    ''' </summary>
    Public WriteOnly Property EinsRunter As Boolean
        Set(value As Boolean)
            If value Then m_Richtung = 2
        End Set
    End Property

    Public WriteOnly Property EinsHoch As Boolean
        Set(value As Boolean)
            If value Then m_Richtung = 1
        End Set
    End Property

    ''' <summary>
    ''' Joined into each statement with AND, so it must be a complete predicate that can stand
    ''' before another condition.
    ''' </summary>
    Public WriteOnly Property WhereBedingnung As String
        Set(value As String)
            m_strWhere = value
        End Set
    End Property

    Public Property AktuellerWert As String
        Get
            Return m_AktWert
        End Get
        Set(value As String)
            m_AktWert = value
        End Set
    End Property

    Public WriteOnly Property SortNrFeld As String
        Set(value As String)
            m_SortNrFeld = value
        End Set
    End Property

    Public Property Tabelle As String
        Get
            Return m_Tabelle
        End Get
        Set(value As String)
            m_Tabelle = value
        End Set
    End Property

    Public Sub Verschieben()
        Dim lngNeu As Long
        ' The free parking number is the largest sort number in Artikel_UnterArtikel under the
        ' where condition, plus one. With no matching rows, the NZ default of 0 gives 1 and the
        ' method returns without changing anything.
        lngNeu = Basis.Datentypen.UtilInt.NZ(Utilities.Artikel_GlobalVar.SqlConnector.DMax(m_SortNrFeld, "Artikel_UnterArtikel", m_strWhere), 0) + 1
        If lngNeu = 1 Or lngNeu = m_AktWert Then Exit Sub

        Dim strSql As String = "Update " & m_Tabelle & " SET " & m_SortNrFeld & "=" & lngNeu & " WHERE " & m_strWhere & " AND " & m_SortNrFeld & "=" & m_AktWert
        Utilities.Artikel_GlobalVar.SqlConnector.RunSql(strSql)

        ' Example moving up with numbers 1 to 5 and current value 3: row 3 goes to 6, row 2 goes
        ' to 3, and row 6 goes to 2, so rows 2 and 3 have swapped.
        If m_Richtung = 1 Then
            strSql = "Update " & m_Tabelle & " SET " & m_SortNrFeld & "=" & m_AktWert & " WHERE " & m_strWhere & " AND " & m_SortNrFeld & "=" & (m_AktWert - 1)
            Utilities.Artikel_GlobalVar.SqlConnector.RunSql(strSql)
            strSql = "Update " & m_Tabelle & " SET " & m_SortNrFeld & "=" & (m_AktWert - 1) & " WHERE " & m_strWhere & " AND " & m_SortNrFeld & "=" & lngNeu
            Utilities.Artikel_GlobalVar.SqlConnector.RunSql(strSql)
        ElseIf m_Richtung = 2 Then
            strSql = "Update " & m_Tabelle & " SET " & m_SortNrFeld & "=" & m_AktWert & " WHERE " & m_strWhere & " AND " & m_SortNrFeld & "=" & (m_AktWert + 1)
            Utilities.Artikel_GlobalVar.SqlConnector.RunSql(strSql)
            strSql = "Update " & m_Tabelle & " SET " & m_SortNrFeld & "=" & (m_AktWert + 1) & " WHERE " & m_strWhere & " AND " & m_SortNrFeld & "=" & lngNeu
            Utilities.Artikel_GlobalVar.SqlConnector.RunSql(strSql)
        Else
            ' Reached when neither EinsHoch nor EinsRunter was set True, and the first update
            ' above has already run by then.
            MsgBox("Keine Richtung angegeben")
        End If

    End Sub

    Public Sub New(Tabelle As String)
        Me.m_Tabelle = Tabelle
    End Sub
End Class
