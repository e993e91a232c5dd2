''' <summary>
''' clsRemissionPos holds a parent clsArtikelBestellPos, an clsArtikel and a Menge in private
''' fields, not in a data row, so nothing here reads or writes the database. Its setters call the
''' inherited PropertyChanged, which clsBaseDBDaten leaves empty. clsRemissionPosCollection declares
''' no members.
''' </summary>
Public Class clsRemissionPos
    Inherits clsBaseDBDaten

    Private objParentBestellPos As clsArtikelBestellPos

    Public Overridable Property ParentBestellPos As clsArtikelBestellPos
        Get
            Return objParentBestellPos
        End Get
        Set(ByVal value As clsArtikelBestellPos)
            objParentBestellPos = value
            PropertyChanged("ParentBestellPos")
        End Set
    End Property

    Private objArtikel As clsArtikel

    Public Property Artikel As clsArtikel
        Get
            Return objArtikel
        End Get
        Set(ByVal value As clsArtikel)
            objArtikel = value
            PropertyChanged("Artikel")
        End Set
    End Property

    Private dblMenge As Double

    Public Overridable Property Menge As Double
        Get
            Return dblMenge
        End Get
        Set(ByVal value As Double)
            dblMenge = value
            PropertyChanged("Menge")
        End Set
    End Property

    ''' <summary>
    ''' Assigns through the property, so PropertyChanged("ParentBestellPos") is called during
    ''' construction.
    ''' </summary>
    Public Sub New(ByVal BPos As clsArtikelBestellPos)
        MyBase.New()
        ParentBestellPos = BPos
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

End Class

Public Class clsRemissionPosCollection

End Class
