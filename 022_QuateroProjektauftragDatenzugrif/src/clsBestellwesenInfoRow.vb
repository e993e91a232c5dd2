''' <summary>
''' A read-only typed view over an untyped DataRow of ordering and delivery data that converts each
''' named column on every read. Only the three date columns check for DBNull and return Nothing; the
''' integer, numeric and boolean columns are converted directly, so a DBNull there makes the
''' property throw.
''' </summary>
Public Class clsBestellwesenInfoRow
    Private objRow As DataRow
    'Spalten: LfdZaehler, UPosLfdZaehler, ErfassungsDatum, BestellDatum, Ek, Diff, Stueck, Bestellt, LieferDatum, LieferMenge, Stueck_Bestellt
    Public ReadOnly Property LfdZaehler As Integer
        Get
            Return CInt(objRow.Item("LfdZaehler"))
        End Get
    End Property
    Public ReadOnly Property BestellElemente_UPosLfdZaehler As Integer
        Get
            Return CInt(objRow.Item("UPosLfdZaehler"))
        End Get
    End Property
    ''' <summary>
    ''' DBNull becomes Nothing; any other value is converted to a nullable Date.
    ''' </summary>
    Public ReadOnly Property ErfassungsDatum As Nullable(Of Date)
        Get
            If IsDBNull(objRow.Item("ErfassungsDatum")) Then
                Return Nothing
            Else
                Return CType(objRow.Item("ErfassungsDatum"), Nullable(Of Date))
            End If

        End Get
    End Property
    Public ReadOnly Property BestellDatum As Nullable(Of Date)
        Get
            If IsDBNull(objRow.Item("BestellDatum")) Then
                Return Nothing
            Else
                Return CType(objRow.Item("BestellDatum"), Nullable(Of Date))
            End If

        End Get
    End Property
    ''' <summary>
    ''' There is no DBNull check here: CDbl of DBNull.Value throws an InvalidCastException, and the
    ''' same holds for the other numeric and boolean properties.
    ''' </summary>
    Public ReadOnly Property Ek As Double
        Get
            Return CDbl(objRow.Item("Ek"))
        End Get
    End Property
    Public ReadOnly Property Diff As Double
        Get
            Return CDbl(objRow.Item("Diff"))
        End Get
    End Property
    Public ReadOnly Property Stueck As Double
        Get
            Return CDbl(objRow.Item("Stueck"))
        End Get
    End Property
    Public ReadOnly Property Bestellt As Boolean
        Get
            Return CBool(objRow.Item("Bestellt"))
        End Get
    End Property
    Public ReadOnly Property LieferDatum As Nullable(Of Date)
        Get
            ' DataRow lookup by name falls back to a case-insensitive match, so "lieferdatum"
            ' finds the LieferDatum column.
            If IsDBNull(objRow.Item("lieferdatum")) Then
                Return Nothing
            Else
                Return CType(objRow.Item("LieferDatum"), Nullable(Of Date))
            End If

        End Get
    End Property
    Public ReadOnly Property LieferMenge As Double
        Get
            Return CDbl(objRow.Item("Liefermenge"))
        End Get
    End Property
    Public ReadOnly Property Stueck_Bestellt As Double
        Get
            Return CDbl(objRow.Item("Stueck_Bestellt"))
        End Get
    End Property
    ''' <summary>
    ''' Only the reference is kept and every property reads the row live, so later changes to the
    ''' row show through.
    ''' </summary>
    Public Sub New(ByVal R As DataRow)
        objRow = R
    End Sub
End Class
