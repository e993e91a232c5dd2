Partial Public MustInherit Class clsBaseAuftragPosition

    ''' <summary>Number of the position kept beside its row (temporary copies, renumbering).</summary>
    Protected strLfdNummer As String = ""

    ''' <summary>Set when the position was made new and its row is not stored yet.</summary>
    Public Overridable Property NeuerDatensatz As Boolean

    ''' <summary>When a change made elsewhere was last read into the position in the background.</summary>
    Public Property ImHintergrundAktualisiert As Date
End Class

Partial Public Class clsAuftragPosition

    ''' <summary>
    ''' Set on the entry line of a position list (the empty last row of the grid): when it is
    ''' saved, its values move into a new position and the entry line starts empty again.
    ''' </summary>
    Public Property NewRowPos As Boolean
End Class

''' <summary>
''' Kinds of a position's other data (Auftrag_Positionen_SonstDaten.WertID) that the copy code
''' names: the mark telling which position a copy came from is not carried over.
''' </summary>
Public Enum enumSonstDaten
    Kopiertvon = 14
End Enum
