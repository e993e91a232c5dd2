' Holds the data attached to one node of the customer-service tree: its address, image key and
' element kind, and optionally the tree object, an installation and a key object. Each shorter
' constructor chains into the next longer one and passes Nothing for the argument it omits.
Imports Quatero.Kundendienst.Allgemein

Public Class KDBaumTag
    Public Property BaumAdresse As KDBaumAdresse
    Public Property ImageKey As String
    Public Property ElementTyp As KDBaumProvider.KDBaumElementOption
    Public Property KDBaumObject As KDBaum
    Public Property Anlage As KDAnlage
    ''' <summary>
    ''' Typed as Object, so callers must cast it back to whatever type they stored.
    ''' </summary>
    Public Property KDBaumKey As Object

    Public Sub New(ByVal nBaumAdresse As KDBaumAdresse, ByVal nImageKey As String, ByVal nElementTyp As KDBaumProvider.KDBaumElementOption)
        Me.New(nBaumAdresse, nImageKey, nElementTyp, Nothing)
    End Sub

    Public Sub New(ByVal nBaumAdresse As KDBaumAdresse, ByVal nImageKey As String, ByVal nElementTyp As KDBaumProvider.KDBaumElementOption, ByVal nKDBaumObject As KDBaum)
        Me.New(nBaumAdresse, nImageKey, nElementTyp, nKDBaumObject, Nothing)
    End Sub

    Public Sub New(ByVal nBaumAdresse As KDBaumAdresse, ByVal nImageKey As String, ByVal nElementTyp As KDBaumProvider.KDBaumElementOption, ByVal nKDBaumObject As KDBaum, ByVal nAnlage As KDAnlage)
        Me.New(nBaumAdresse, nImageKey, nElementTyp, nKDBaumObject, nAnlage, Nothing)
    End Sub

    Public Sub New(ByVal nBaumAdresse As KDBaumAdresse, ByVal nImageKey As String, ByVal nElementTyp As KDBaumProvider.KDBaumElementOption, ByVal nKDBaumObject As KDBaum, ByVal nAnlage As KDAnlage, ByVal nKDBaumKey As Object)
        BaumAdresse = nBaumAdresse
        ImageKey = nImageKey
        ElementTyp = nElementTyp
        KDBaumObject = nKDBaumObject
        Anlage = nAnlage
        KDBaumKey = nKDBaumKey
    End Sub

End Class
