''' <summary>
''' Pairs a display label with two untyped callbacks, one that runs a search and one that supplies
''' an index list; nothing here checks their signatures, so callers must know what arguments each
''' delegate expects.
''' </summary>
Public Class clsSuchMöglichkeiten
    Private delSuchCallBack As [Delegate]
    Private delGetIndexListCallBack As [Delegate]
    Private strLabel As String

    Public Property propLabel() As String
        Get
            Return strLabel
        End Get
        Set(ByVal value As String)
            strLabel = value
        End Set
    End Property

    Public Property propSuchAufruf() As [Delegate]
        Get
            Return delSuchCallBack
        End Get
        Set(ByVal value As [Delegate])
            delSuchCallBack = value
        End Set
    End Property

    Public Property propIndexListAufruf() As [Delegate]
        Get
            Return delGetIndexListCallBack
        End Get
        Set(ByVal value As [Delegate])
            delGetIndexListCallBack = value
        End Set
    End Property

End Class
