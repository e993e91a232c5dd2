Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben

''' <summary>
''' Base of the article settings (Quatero.Artikel.Daten.Artikel_GlobalVar derives from it): the
''' connector and the ProgID that the article parts reach as Artikel_GlobalVar.SqlConnector and
''' Artikel_GlobalVar.GetProgId, and the Datanorm log switch that WarteFensterEinSpielen reads.
''' </summary>
Public Class Artikel_GlobalVar

    Public Shared Property SqlConnector As SqlConnector = New SqlConnector

    Public Shared Function GetProgId() As String
        Return New Globals().ProgID
    End Function

    Public Property Data_MitProtokoll As Boolean = VorgabeBool.GetVorgabewert("Data_MitProtokoll", False)

End Class

''' <summary>The settings of this part, read once on first use.</summary>
Friend Module ArtikelVorgaben
    Private m_globalVorgaben As Artikel_GlobalVar

    Friend Function globalVorgaben() As Artikel_GlobalVar
        If m_globalVorgaben Is Nothing Then m_globalVorgaben = New Artikel_GlobalVar
        Return m_globalVorgaben
    End Function
End Module
