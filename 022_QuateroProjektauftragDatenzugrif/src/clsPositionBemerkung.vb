' Wraps one remark row of an order position as a bindable object. Each data property reads and
' writes a column of the held DataRow directly, then raises the base class change notification.
' The row is attached through ReadFromDataRow, by the two-argument constructor or a later call.
' Gewählt is the only state kept outside the row.
Imports Quatero.Basis.DataSets

Public Class clsPositionBemerkung
    Inherits Global.Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling

    ''' <summary>
    ''' Shared by all column-backed properties. It holds a reference to the caller's row, so every
    ''' write lands in that row.
    ''' </summary>
    Private objRow As DataRow
    ''' <summary>
    ''' Kept in the object only, so selecting a remark never changes the row.
    ''' </summary>
    Private blnGewählt As Boolean


    ''' <summary>
    ''' Wird in der angehängten Auftragposition benötigt, um angezeigt zu werden
    ''' </summary>
    Public Property Gewählt() As Boolean
        Get
            Return blnGewählt
        End Get
        Set(ByVal value As Boolean)
            blnGewählt = value
            PropertyChanged("Gewählt")
        End Set
    End Property

    Public Property AuftragNr() As String
        Get
            ' ToString turns a DBNull column value into an empty string.
            Return objRow("AuftragNr").ToString
        End Get
        Set(ByVal value As String)
            objRow("AuftragNr") = value
            PropertyChanged("AuftragNr")
        End Set
    End Property
    Public Property AuftragStatus() As evrovanProjektauftrag.TypAuftragStatus
        Get
            Return CType(objRow("Status"), evrovanProjektauftrag.TypAuftragStatus)
        End Get
        Set(ByVal value As evrovanProjektauftrag.TypAuftragStatus)
            objRow("Status") = value
            ' The notification uses the name Status, not AuftragStatus.
            PropertyChanged("Status")
        End Set
    End Property
    Public Property SonstKey() As String
        Get
            ' Any failure on read, including a missing column, returns an empty string. A failing
            ' write is swallowed and raises no notification.
            Try

                Return objRow("Sonstkey").ToString
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(ByVal value As String)
            Try

                objRow("SonstKey") = value
                PropertyChanged("SonstKey")
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property LfdZaehler() As Integer
        Get
            ' The value is converted implicitly to Integer; a DBNull value cannot convert and
            ' throws.
            Return objRow("LfdZaehler")
        End Get
        Set(ByVal value As Integer)
            objRow("LfdZaehler") = value
            PropertyChanged("LfdZaehler")
        End Set
    End Property

    Public Property Bemerkung() As String
        Get
            Return objRow("Bemerkung").ToString()
        End Get
        Set(ByVal value As String)
            objRow("Bemerkung") = value
            PropertyChanged("Bemerkung")
        End Set
    End Property

    Private Shared Function TabelleMitSonstKey(ByVal Status As evrovanProjektauftrag.TypAuftragStatus) As Boolean
        ' True unless GetStatusFürUnterpos maps the status to 20 or 40.
        Return evrovanProjektauftrag.GetStatusFürUnterpos(Status) <> 20 AndAlso evrovanProjektauftrag.GetStatusFürUnterpos(Status) <> 40
    End Function

    Private Function TabelleMitSonstKey() As Boolean
        Return TabelleMitSonstKey(AuftragStatus)
    End Function

    Public Overrides Sub Delete()
        If TabelleMitSonstKey(AuftragStatus) Then
        Else
        End If

    End Sub

    Public Overrides Sub ReadFromDataRow(ByVal Row As DataRow)
        ' Only the reference is stored; the row is not copied.
        objRow = Row
    End Sub

    Public Sub New(ByVal Status As evrovanProjektauftrag.TypAuftragStatus, ByVal Row As DataRow)
        Me.New(Status)
        ReadFromDataRow(Row)
    End Sub

    Public Sub New(ByVal Status As evrovanProjektauftrag.TypAuftragStatus)
        AuftragStatus = Status
    End Sub

End Class
