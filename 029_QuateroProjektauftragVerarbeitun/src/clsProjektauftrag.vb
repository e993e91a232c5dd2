' Two thin classes: clsProjektauftrag takes everything from its data-access base class, and
' clsWährungen has no members.
Imports System.Data.SqlClient
Imports Quatero.Basis.Vorgaben
Imports Quatero.Kostenueberwachung.Datenzugriff


Public Class clsProjektauftrag
    Inherits Datenzugriff.clsProjektauftrag
End Class

Public Class clsWährungen

End Class
