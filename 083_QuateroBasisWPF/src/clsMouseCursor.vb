' Swaps the WPF mouse override cursor for a given one, the wait cursor by default, and restores
' the saved previous override on Dispose, so a Using block scopes the change.
Imports System.Windows
Imports System.Windows.Input

Public Class clsMouseCursor
    Implements IDisposable

    Private intPrevMouseCursor As Cursor
    Public ReadOnly Property PrevMouseCursor As Cursor
        Get
            Return intPrevMouseCursor
        End Get
    End Property

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            Mouse.OverrideCursor = intPrevMouseCursor
            Mouse.UpdateCursor()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub New(ByVal NewCursor As Cursor)
        ' Saved before replacing so Dispose can restore it; Nothing means no override was active.
        intPrevMouseCursor = Mouse.OverrideCursor
        Mouse.OverrideCursor = NewCursor
        Mouse.UpdateCursor()
    End Sub

    Public Sub New()
        Me.New(Cursors.Wait)
    End Sub

End Class
