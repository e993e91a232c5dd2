' STAND-IN (part of the Excel stand-in): cell areas, selection, copy and insert of columns, column
' widths and font details, as the print engine's Excel export (092) uses them. The selection and
' the copied area are the application's (one at a time), as in Excel.
Namespace Global.Microsoft.Office.Interop.Excel

    Public Enum XlDirection
        xlDown = -4121
        xlToLeft = -4159
        xlToRight = -4161
        xlUp = -4162
    End Enum

    Partial Public Class Application
        ''' <summary>The last selected area.</summary>
        Public ReadOnly Property Selection As Range
            Get
                Return Range.objAuswahl
            End Get
        End Property

        ''' <summary>Setting it to False ends the copy mode: the copied area is dropped.</summary>
        Public Property CutCopyMode As Object
            Get
                Return Range.objKopiert IsNot Nothing
            End Get
            Set(value As Object)
                If Not CBool(value) Then Range.objKopiert = Nothing
            End Set
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property
    End Class

    Partial Public Class Worksheet
        Friend ReadOnly Breiten As New Dictionary(Of Integer, Object)

        ''' <summary>The area from the cell Cell1 to the cell Cell2 (Cell1 alone without Cell2).</summary>
        Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Dim von As Range = If(TypeOf Cell1 Is String, Range(CStr(Cell1)), DirectCast(Cell1, Range))
            Dim bis As Range = If(Cell2 Is Nothing, von, If(TypeOf Cell2 Is String, Range(CStr(Cell2)), DirectCast(Cell2, Range)))
            Return New Range(Me, von.Row, von.Column) With {.m_Bis = Tuple.Create(bis.Row, bis.Column)}
        End Function

        ''' <summary>Column Index (its first cell), for the column's width.</summary>
        Public ReadOnly Property Columns(ByVal Index As Integer) As Range
            Get
                Return New Range(Me, 1, Index)
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return Me
            End Get
        End Property

        ''' <summary>Writes the copied area's values at the selection's top left cell.</summary>
        Public Sub Paste()
            Dim q As Range = Global.Microsoft.Office.Interop.Excel.Range.objKopiert, z As Range = Global.Microsoft.Office.Interop.Excel.Range.objAuswahl
            If q Is Nothing OrElse z Is Nothing Then Return
            For r As Integer = 0 To q.BisZeile - q.Row
                For c As Integer = 0 To q.BisSpalte - q.Column
                    Dim v As Object = New Range(q.Blatt, q.Row + r, q.Column + c).Value
                    Call New Range(Me, z.Row + r, z.Column + c).SetValue(v)
                Next
            Next
        End Sub
    End Class

    Partial Public Class Range
        Friend Shared objAuswahl As Range
        Friend Shared objKopiert As Range
        Friend m_Bis As Tuple(Of Integer, Integer)

        Public ReadOnly Property Row As Integer
            Get
                Return m_Key.Item1
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return m_Key.Item2
            End Get
        End Property

        Friend ReadOnly Property Blatt As Worksheet
            Get
                Return m_Sheet
            End Get
        End Property

        Friend ReadOnly Property BisZeile As Integer
            Get
                Return If(m_Bis Is Nothing, Row, m_Bis.Item1)
            End Get
        End Property

        Friend ReadOnly Property BisSpalte As Integer
            Get
                Return If(m_Bis Is Nothing, Column, m_Bis.Item2)
            End Get
        End Property

        ''' <summary>The cell's content as written (a formula or a value).</summary>
        Public Property FormulaR1C1 As Object
            Get
                Return Value
            End Get
            Set(value As Object)
                Me.Value = value
            End Set
        End Property

        Public Property ColumnWidth As Object
            Get
                Dim w As Object = Nothing
                m_Sheet.Breiten.TryGetValue(Column, w)
                Return w
            End Get
            Set(value As Object)
                m_Sheet.Breiten(Column) = value
            End Set
        End Property

        Friend Sub SetValue(ByVal v As Object)
            Value = v
        End Sub

        Public Sub [Select]()
            objAuswahl = Me
        End Sub

        Public Sub Copy()
            objKopiert = Me
        End Sub

        ''' <summary>
        ''' Inserts as many empty columns at this area's first column as the copied area is wide
        ''' (one without a copy); the cells from there on move right.
        ''' </summary>
        Public Sub Insert(Optional ByVal Shift As Object = Nothing)
            Dim n As Integer = If(objKopiert Is Nothing, 1, objKopiert.BisSpalte - objKopiert.Column + 1)
            For Each tbl As IDictionary In New IDictionary() {m_Sheet.Values, m_Sheet.Formats, m_Sheet.Fonts}
                Dim verschoben As New List(Of DictionaryEntry)
                For Each k As Tuple(Of Integer, Integer) In tbl.Keys.Cast(Of Tuple(Of Integer, Integer)).ToList()
                    If k.Item2 >= Column Then
                        verschoben.Add(New DictionaryEntry(Tuple.Create(k.Item1, k.Item2 + n), tbl(k)))
                        tbl.Remove(k)
                    End If
                Next
                For Each e As DictionaryEntry In verschoben
                    tbl(e.Key) = e.Value
                Next
            Next
        End Sub
    End Class

    Partial Public Class Font
        Public Property Name As Object = "Calibri"
        Public Property Italic As Object = False
        Public Property Size As Object = 11
        Public Property Color As Object = 0
    End Class

End Namespace
