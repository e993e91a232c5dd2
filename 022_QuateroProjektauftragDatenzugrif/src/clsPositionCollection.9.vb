Partial Public Class clsPositionCollection
    Inherits clsBaseAuftragPositionCollection

End Class
