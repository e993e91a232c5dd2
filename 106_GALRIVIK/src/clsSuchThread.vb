''' <summary>
''' The search threads of the search window: each holds the search service that it runs (curObj)
''' and starts its search on the thread that the window makes for it.
''' </summary>
Public MustInherit Class clsSuchThread
    ''' <summary>
    ''' Called late bound (an Object), so any service with a public SucheStarten works here; any
    ''' other object fails at run time with a MissingMemberException.
    ''' </summary>
    Public Property curObj As Object

    Protected Sub Suchen()
        ' Catching ThreadAbortException keeps a stopped search from reaching other handlers; the
        ' runtime still ends the thread after the Catch, and other exceptions pass on.
        Try
            CType(curObj, Object).SucheStarten()
        Catch ex As Threading.ThreadAbortException
        End Try
    End Sub
End Class

''' <summary>
''' Each subclass offers a parameterless Sub that fits a ThreadStart, and every one of them only
''' calls Suchen, so the class in use decides nothing but the entry point.
''' </summary>
Public Class KOEThread
    Inherits clsSuchThread
    Public Sub KOE()
        Suchen()
    End Sub
End Class

Public Class BratavanThread
    Inherits clsSuchThread
    Public Sub Bratavan()
        Suchen()
    End Sub
End Class

Public Class KNVThread
    Inherits clsSuchThread
    Public Sub KNV()
        Suchen()
    End Sub
End Class

Public Class KNVBGThread
    Inherits clsSuchThread
    Public Sub KNVBG()
        Suchen()
    End Sub
End Class

Public Class VLBThread
    Inherits clsSuchThread
    Public Sub VLB()
        Suchen()
    End Sub
End Class

Public Class VLBSchulbuchThread
    Inherits clsSuchThread
    Public Sub VLBSchulbuch()
        Suchen()
    End Sub
End Class

Public Class UmbreitThread
    Inherits clsSuchThread
    Public Sub Umbreit()
        Suchen()
    End Sub
End Class

Public Class LibrasThread
    Inherits clsSuchThread
    Public Sub Libras()
        Suchen()
    End Sub
End Class

Public Class AbeBooksThread
    Inherits clsSuchThread
    Public Sub AbeBooksAlle()
        Suchen()
    End Sub
End Class

Public Class AmazonThread
    Inherits clsSuchThread
    Public Sub AmazonAlle()
        Suchen()
    End Sub
End Class

Public Class BooklookerThread
    Inherits clsSuchThread
    Public Sub Booklooker()
        Suchen()
    End Sub
End Class

Public Class BuchfreundThread
    Inherits clsSuchThread
    Public Sub Buchfreund()
        Suchen()
    End Sub
End Class

Public Class BelletraAngeboteThread
    Inherits clsSuchThread
    Public Sub BelletraAngebote()
        Suchen()
    End Sub
End Class

Public Class BelletraGesucheThread
    Inherits clsSuchThread
    Public Sub BelletraGesuche()
        Suchen()
    End Sub
End Class
