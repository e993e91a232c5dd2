' Raises a "sent to web service" or "fetched from web service" notification for a Vorgang number,
' and if no handler marks it handled and an Access application is present, runs the matching
' Access procedure instead.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop

Public Class ProjektRegieNotifications

    Public Event RegievorgangAnWebserviceUebertragen(ByVal VorgangNr As String, ByVal e As MyEventArgs)
    Public Event RegievorgangVonWebserviceAbgeholt(ByVal VorgangNr As String, ByVal e As MyEventArgs)

    Public Class MyEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' Starts as False, so with no subscribers or with handlers that leave it unset, the call
        ''' is passed on to Access.
        ''' </summary>
        Public Handled As Boolean
    End Class

    ''' <summary>
    ''' Only handlers attached to this same instance receive events raised through it.
    ''' </summary>
    Public Shared Notifier As New ProjektRegieNotifications

    Public Sub RaiseEvent_RegievorgangAnWebserviceUebertragen(ByVal VorgangNr As String)
        Dim e As New MyEventArgs
        ' RaiseEvent returns after every handler has run, so e.Handled reflects all of them.
        RaiseEvent RegievorgangAnWebserviceUebertragen(VorgangNr, e)

        If Not e.Handled Then
            'e wurde nicht bearbeitet. Ausgelöstes Ereignis an Runtime weiterleiten...
            If App.AccessApplication IsNot Nothing Then
                With App.AccessApplication
                    ' Runs the named Access procedure with the Vorgang number as its argument.
                    .Run("RegieVorgangGesendet", VorgangNr)
                End With
            End If
        End If
    End Sub

    Public Sub RaiseEvent_RegievorgangVonWebserviceAbgeholt(ByVal VorgangNr As String)
        Dim e As New MyEventArgs
        RaiseEvent RegievorgangVonWebserviceAbgeholt(VorgangNr, e)

        If Not e.Handled Then
            'e wurde nicht bearbeitet. Ausgelöstes Ereignis an Runtime weiterleiten...
            If App.AccessApplication IsNot Nothing Then
                With App.AccessApplication
                    ' Same fallback as above, using the procedure for received Vorgänge.
                    .Run("RegieVorgangEmpfangen", VorgangNr)
                End With
            End If
        End If
    End Sub


End Class
