' Creates object types for a given tpObjekttypId, storing it in the inherited type field.
Imports Quatero.Terminplaner.Allgemein

Public Class tpObjekttyp
    Inherits Allgemein.tpObjekttyp

    Public Sub New()

    End Sub

    Public Sub New(ByVal objektTyp As tpObjekttypId)
        m_TypId = objektTyp
    End Sub

End Class
