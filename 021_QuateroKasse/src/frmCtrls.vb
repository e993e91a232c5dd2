' Brings the register's main window or its closing window to the front of the desktop through
' Win32 calls. Each function first notes whether the stored window is maximized. Then, on the WPF
' dispatcher thread, it gets the window's native handle, shows the window normally, activates it
' and puts it in the foreground, and afterwards sets the maximized state again. Both functions
' take their window from the shared VorgabenVerwalten.globalVorgaben settings object. Any
' exception ends the function with False; otherwise it returns True.
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports System.Windows.Interop
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten


Public Class frmCtrls

    ''' <summary>
    ''' Returns True when every step ran without an exception and False otherwise; with no declared
    ''' return type, callers receive the Boolean as an Object.
    ''' </summary>
    Public Shared Function KassenFensterNachVorne()

        Dim isMaximized As Boolean
        Dim hWndBasis As Integer

        Try

            ' The state is recorded before showing, because ShowWindow with flag 1 restores a
            ' maximized window to its normal size.
            If TryCast(VorgabenVerwalten.globalVorgaben.objKassenFenster, KasseHauptWindow).WindowState = System.Windows.WindowState.Maximized Then
                isMaximized = True
            End If

            If Not VorgabenVerwalten.globalVorgaben.objKassenFenster Is Nothing Then
                ' Invoke runs the block synchronously on the UI thread, so the handle is read
                ' there and hWndBasis is set before the maximize check below runs.
                System.Windows.Application.Current.Dispatcher.Invoke(Sub()

                                                     hWndBasis = New WindowInteropHelper(VorgabenVerwalten.globalVorgaben.objKassenFenster).Handle


                                                     ' Flag 1 shows the window normally, then it is made
                                                     ' active and finally brought to the foreground.
                                                     frmCtrls.ShowWindow(hWndBasis, 1)
                                                     frmCtrls.SetActiveWindow(hWndBasis)
                                                     frmCtrls.SetForegroundWindow(hWndBasis)

                                                 End Sub)
            Else

            End If

            ' Reapplies the maximization that ShowWindow undid, so a window that was maximized
            ' comes back maximized rather than at its restored size.
            If isMaximized = True Then
                TryCast(VorgabenVerwalten.globalVorgaben.objKassenFenster, KasseHauptWindow).WindowState = System.Windows.WindowState.Maximized
            End If

        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Runs the same sequence as KassenFensterNachVorne on the closing window, with the maximized
    ''' check split by the Is_Dalberel_Kasse flag.
    ''' </summary>
    Public Shared Function AbschlussFensterNachVorne()

        Dim isMaximized As Boolean
        Dim hWndBasis As Integer

        Try

            If VorgabenVerwalten.globalVorgaben.Is_Dalberel_Kasse Then

                If TryCast(VorgabenVerwalten.globalVorgaben.objAbschlussFenster, Abschluss_Dalberel).WindowState = System.Windows.WindowState.Maximized Then
                    isMaximized = True
                End If

            Else

                If TryCast(VorgabenVerwalten.globalVorgaben.objAbschlussFenster, Abschluss_Dalberel).WindowState = System.Windows.WindowState.Maximized Then
                    isMaximized = True
                End If

            End If

            If Not VorgabenVerwalten.globalVorgaben.objAbschlussFenster Is Nothing Then
                System.Windows.Application.Current.Dispatcher.Invoke(Sub()

                                                     hWndBasis = New WindowInteropHelper(VorgabenVerwalten.globalVorgaben.objAbschlussFenster).Handle

                                                     frmCtrls.ShowWindow(hWndBasis, 1)
                                                     frmCtrls.SetActiveWindow(hWndBasis)
                                                     frmCtrls.SetForegroundWindow(hWndBasis)

                                                 End Sub)
            Else

            End If

            If isMaximized = True Then
                If VorgabenVerwalten.globalVorgaben.Is_Dalberel_Kasse Then
                    TryCast(VorgabenVerwalten.globalVorgaben.objAbschlussFenster, Abschluss_Dalberel).WindowState = System.Windows.WindowState.Maximized
                Else
                    TryCast(VorgabenVerwalten.globalVorgaben.objAbschlussFenster, Abschluss_Dalberel).WindowState = System.Windows.WindowState.Maximized
                End If
            End If

        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' These Win32 imports take the window handle as a 32-bit Integer; ShowWindow's second argument
    ''' is the show command.
    ''' </summary>
    Public Declare Function SetActiveWindow Lib "user32.dll" (ByVal hwnd As Integer) As Integer
    Public Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hwnd As Integer) As Integer
    Public Declare Function ShowWindow Lib "user32.dll" (ByVal hwnd As Integer, ByVal Flags As Integer) As Boolean

End Class
