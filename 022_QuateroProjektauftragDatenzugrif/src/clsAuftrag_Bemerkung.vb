' Exposes an order remark as a notice entity whose values live entirely in a typed remark row
' handed to the base class. The properties read and write that row directly and raise
' PropertyChanged on each set.
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis

Public Class clsAuftrag_Bemerkung
    Inherits clsBaseProjektRegieNotiz

    ''' <summary>
    ''' Narrows the base Row to the remark row type; every property below dereferences it, so the
    ''' Nothing row from the parameterless constructor must be replaced before use.
    ''' </summary>
    Public Overloads Property Row As tblAuftrag_Bemerkung.Auftrag_BemerkungRow
        Get
            Return MyBase.Row
        End Get
        Set(value As tblAuftrag_Bemerkung.Auftrag_BemerkungRow)
            MyBase.Row = value
        End Set
    End Property

    Public Overrides Property AuftragNr() As String
        Get
            Return Row.AuftragNr
        End Get
        Set(value As String)
            Row.AuftragNr = value
            PropertyChanged("AuftragNr")
        End Set
    End Property

    Public Property AuftragStatus() As Integer
        Get
            Return Row.AuftragStatus
        End Get
        Set(value As Integer)
            Row.AuftragStatus = value
            PropertyChanged("AuftragStatus")
        End Set
    End Property

    Public Property SonstKey() As String
        Get
            Return Row.SonstKey
        End Get
        Set(value As String)
            Row.SonstKey = value
            PropertyChanged("SonstKey")
        End Set
    End Property

    Sub New(ParentModel As Object, ByVal R As tblAuftrag_Bemerkung.Auftrag_BemerkungRow)

        MyBase.New(ParentModel, R)

    End Sub

    Public Sub New()
        MyBase.New(Nothing, Nothing)
    End Sub

End Class
