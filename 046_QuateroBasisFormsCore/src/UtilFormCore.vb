' Lets forms pick files and keep their window placement between sessions, both backed by the
' registry helpers. SelectFile reads and writes the last used folder under
' RegistrySection.LastUsedPaths, keyed by the caller's RegSaveKey. SaveWindow and RestoreWindow
' store and read values in RegistrySection.WinPosSizeState under keys built from the form's Name
' plus _Top, _Left, _Height, _Width and _WindowState, so forms with the same Name share one
' record. For forms inside a Microsoft Access MDI client, the shared Access application supplies
' the window handle that GetWindowPosInAccessMDI measures against.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Registry

Public Class UtilFormCore

    ''' <summary>
    ''' Laid out like the Win32 RECT that GetWindowRect fills, so the fields receive left, top,
    ''' right and bottom screen coordinates in that order; Width and Height hold edges, not sizes.
    ''' </summary>
    Private Structure RECT
        Public X As Integer
        Public Y As Integer
        Public Width As Integer
        Public Height As Integer
    End Structure

    Private Declare Function SetParent Lib "user32" (ByVal hWndChild As System.IntPtr, ByVal hWndNewParent As System.IntPtr) As IntPtr
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hwndParent As IntPtr, ByVal hwndChildAfter As IntPtr, ByVal lpszClass As String, ByVal lpszWindow As String) As IntPtr
    Private Declare Function SetWindowPos Lib "user32" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer, ByVal H As Integer, ByVal uFlags As UInt32) As Boolean
    Private Declare Function GetWindowRect Lib "user32" (ByVal hWnd As IntPtr, ByRef lpRect As RECT) As Boolean

	''' <summary>
	''' Read by SaveWinPos when a position inside Access is wanted; set through the
	''' AccessApplication property.
	''' </summary>
	Private Shared s_AccessApplication As Access.Application

	Private Shared m_Softwarehaus As Byte = 0

#Region " FileDialog "

	''' <summary>
	''' Returns the chosen path, or "" when the dialog is cancelled. In multi-select mode the return
	''' value is the first selected file and SelectedFiles holds all of them.
	''' </summary>
	Public Shared Function SelectFile(Optional ByVal Caption As String = "Dateiauswahl", _
									  Optional ByVal Filter As String = "Alle Dateien (*.*)|*.*", _
									  Optional ByVal FileName As String = "", _
									  Optional ByVal InitDir As String = "", _
									  Optional ByVal ShowSaveDialog As Boolean = False, _
									  Optional ByVal RegSaveKey As String = "", _
									  Optional ByVal MultiSelect As Boolean = False, _
									  Optional ByRef SelectedFiles() As String = Nothing) As String

        Dim outFile As String
        Dim RegInitDir As String

        'Init Pfad bestimmen
        outFile = ""
        ' A folder stored for RegSaveKey wins over InitDir; InitDir is used only when no key is
        ' given or nothing is stored yet.
        If RegSaveKey <> "" Then
            RegInitDir = RegistryStr.GetSetting(RegistrySection.LastUsedPaths, RegSaveKey, "")
            If RegInitDir = "" Then
                RegInitDir = InitDir
            End If
        Else
            RegInitDir = InitDir
        End If

        If ShowSaveDialog Then
            ' The save branch never touches SelectedFiles, so the caller's array stays as passed.
            Dim dlg As New SaveFileDialog

            dlg.Title = Caption
            dlg.InitialDirectory = RegInitDir
            dlg.Filter = Filter

            If dlg.ShowDialog() = DialogResult.OK Then
                outFile = dlg.FileName
            End If
        Else
            Dim dlg As New OpenFileDialog
            Dim dlgResult As DialogResult

            dlg.Title = Caption
            dlg.InitialDirectory = RegInitDir
            dlg.Filter = Filter
            dlg.Multiselect = MultiSelect

            dlgResult = dlg.ShowDialog()
            If dlgResult = Windows.Forms.DialogResult.OK Then
                ' The clone gives the caller an array of its own, filled only when the open dialog
                ' ends with OK.
                SelectedFiles = CType(dlg.FileNames.Clone, String())

                outFile = dlg.FileName
            End If
        End If

        'letzten Pfad speichern
        If RegSaveKey <> "" Then
            ' Runs after a cancel as well, when outFile is still empty.
            RegistryStr.SaveSetting(RegistrySection.LastUsedPaths, RegSaveKey, UtilDienst.GetPathName(outFile))
        End If

        SelectFile = outFile
    End Function

#End Region

#Region " Save - Restore Window Position and Size "

    ''' <summary>
    ''' Stores Top and Left only for a normal window; a minimized window stores nothing here.
    ''' </summary>
    Private Shared Sub SaveWinPos(ByVal frm As Form, ByVal inAccMDI As Boolean)
        Dim y As Integer
        Dim x As Integer


        If inAccMDI Then
            Dim p As Point
            ' Inside Access the position is measured relative to the MDI client rather than taken
            ' from the form.
            p = GetWindowPosInAccessMDI(frm, s_AccessApplication)
            y = p.Y
            x = p.X
        Else
            y = frm.Top
            x = frm.Left
        End If

        If frm.WindowState = FormWindowState.Normal Then
            RegistryInt.SaveSetting(RegistrySection.WinPosSizeState, frm.Name & "_Top", y)
            RegistryInt.SaveSetting(RegistrySection.WinPosSizeState, frm.Name & "_Left", x)
        Else
            ' Top and Left of a maximized form describe the maximized bounds, so the backup values
            ' kept by EvrovanFormCore are stored instead. Other form types fail the cast and store
            ' nothing.
            If frm.WindowState = FormWindowState.Maximized And Not inAccMDI Then
                Try
                    Dim SykFrm As EvrovanFormCore

                    SykFrm = CType(frm, EvrovanFormCore)

                    RegistryInt.SaveSetting(RegistrySection.WinPosSizeState, SykFrm.Name & "_Top", SykFrm.EvrovanFormBackupTop)
                    RegistryInt.SaveSetting(RegistrySection.WinPosSizeState, SykFrm.Name & "_Left", SykFrm.EvrovanFormBackupLeft)
                Catch ex As Exception
                    Debug.Print("#UtilForm.SaveWinPos# ErrorSaveMaximizedForm")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' A minimized window stores nothing at all, and a maximized one stores only its state, so the
    ''' last normal size survives. The state is saved as its integer value, e.g. Maximized as 2.
    ''' </summary>
    Private Shared Sub SaveWinSize(ByVal frm As Form)
        If frm.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If

        If frm.WindowState = FormWindowState.Normal Then
            RegistryInt.SaveSetting(RegistrySection.WinPosSizeState, frm.Name & "_Height", frm.Height)
            RegistryInt.SaveSetting(RegistrySection.WinPosSizeState, frm.Name & "_Width", frm.Width)
        End If

        RegistryInt.SaveSetting(RegistrySection.WinPosSizeState, frm.Name & "_WindowState", CInt(frm.WindowState))
    End Sub

	''' <summary>
	''' Always saves as a window outside Access; SaveNone matches no case below and stores nothing.
	''' </summary>
	Public Shared Sub SaveWindow(ByVal frm As Form, ByVal saveOption As UtilFormWindowSaveOption)
        SaveWindowPosAndState(frm, saveOption)
    End Sub


	Private Shared Sub SaveWindowPosAndState(ByVal frm As Form, ByVal saveOption As UtilFormWindowSaveOption, Optional ByVal inAccMDI As Boolean = False)
		Select Case saveOption
			Case UtilFormWindowSaveOption.SaveWindowPosition
				SaveWinPos(frm, inAccMDI)

			Case UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
				SaveWinPos(frm, inAccMDI)
				SaveWinSize(frm)

			Case UtilFormWindowSaveOption.SaveWindowSize
				SaveWinSize(frm)
		End Select
    End Sub

	''' <summary>
	''' Each value falls back to the form's current value when nothing is stored, so a first run
	''' leaves the form unchanged.
	''' </summary>
	Public Shared Sub RestoreWindow(ByRef frm As Form, Optional ByVal inAccMDI As Boolean = False)
        Dim Top As Integer
        Dim Left As Integer
        Dim Height As Integer
        Dim Width As Integer
        Dim State As Integer

		If UtilDienst.IsShiftPressed() = True Then
			'Wenn [Shift]-Taste gedrückt ist, wird System InitialWindowsPosAndState verwendet! (Sperre für alles)
			Exit Sub
		End If

        ' Width is read first because the screen check below needs the right-hand corner Left +
        ' Width.
        Width = CInt(RegistryStr.GetSetting(RegistrySection.WinPosSizeState, frm.Name & "_Width", frm.Width))

        If inAccMDI Then
            ' Inside Access the stored position is applied without any bounds check, with 100, 100
            ' when nothing is stored.
            SetWindowPos(frm, CInt(RegistryStr.GetSetting(RegistrySection.WinPosSizeState, frm.Name & "_Left", 100)), CInt(RegistryStr.GetSetting(RegistrySection.WinPosSizeState, frm.Name & "_Top", 100)))
        Else

            Top = CInt(RegistryStr.GetSetting(RegistrySection.WinPosSizeState, frm.Name & "_Top", frm.Top))
            Left = CInt(RegistryStr.GetSetting(RegistrySection.WinPosSizeState, frm.Name & "_Left", frm.Left))

            If Not frm.MdiParent Is Nothing Then
                ' An MDI child keeps its stored position only inside the parent's outer size, e.g.
                ' Left 50, Top 30 in an 800 x 600 parent is used, while Left -10 is ignored.
                If (Left >= 0 AndAlso Left <= frm.MdiParent.Width) AndAlso (Top >= 0 AndAlso Top <= frm.MdiParent.Height) Then
                    frm.Top = Top
                    frm.Left = Left
                End If
            Else
                ' Either top corner on any screen's working area is enough, e.g. Left 1900 with
                ' Width 400 on a 1920 pixel wide screen is accepted through its left corner.
                If LocationInScreen(New Point(Left, Top), New Point(Left + Width, Top)) Then
                    frm.Top = Top
                    frm.Left = Left
                End If
            End If
        End If

        Height = CInt(RegistryStr.GetSetting(RegistrySection.WinPosSizeState, frm.Name & "_Height", frm.Height))
        frm.Height = Height
        frm.Width = Width

        State = CInt(RegistryStr.GetSetting(RegistrySection.WinPosSizeState, frm.Name & "_WindowState", CInt(frm.WindowState)))
        ' The state is applied last, after position and size, e.g. a stored 2 reopens the form
        ' maximized.
        frm.WindowState = CType(State, FormWindowState)
    End Sub

	Public Shared Sub SetWindowPos(ByVal frm As Form, ByVal x As Integer, ByVal y As Integer)
        ' Passes hWndInsertAfter 0 and flags 0, so the window also moves to the top of the z-order
        ' and keeps its current size.
        SetWindowPos(frm.Handle, 0, x, y, frm.Width, frm.Height, 0)
    End Sub

	''' <summary>
	''' Finds the MDIClient child of the Access main window and computes X = |client left| - |form
	''' Left| and Y = |form Top| - |client top|, e.g. client at 200, 150 and form Left 50, Top 300
	''' give 150, 150.
	''' </summary>
	Public Shared Function GetWindowPosInAccessMDI(ByVal frm As Form, ByRef acAp As Access.Application) As Point

        Dim Pos As Point
        Dim aRect As RECT
        Dim accApp As IntPtr
        Dim accMDI As IntPtr

        Pos = New Point

        aRect = New RECT
        accApp = CType(acAp.hWndAccessApp(), IntPtr)

        accMDI = FindWindowEx(accApp, IntPtr.Zero, "MDIClient", Nothing)

        GetWindowRect(accMDI, aRect)

        Pos.X = Math.Abs(CInt(aRect.X)) - Math.Abs(CInt(frm.Left))
        Pos.Y = Math.Abs(CInt(frm.Top)) - Math.Abs(CInt(aRect.Y))

        Return Pos
    End Function

	''' <summary>
	''' Bounds are inclusive, so a corner exactly on the right or bottom edge still counts; with no
	''' screens the result is False.
	''' </summary>
	Public Shared Function LocationInScreen(ByVal LinkeEcke As Point, ByVal RechteEcke As Point) As Boolean

        Dim Bildschirm As Screen
        Dim BS() As Screen

        BS = Screen.AllScreens

        For Each Bildschirm In BS
            If Bildschirm.WorkingArea.Left <= LinkeEcke.X And LinkeEcke.X <= Bildschirm.WorkingArea.Right And _
                Bildschirm.WorkingArea.Top <= LinkeEcke.Y And LinkeEcke.Y <= Bildschirm.WorkingArea.Bottom Then
                Return True
            End If

            If Bildschirm.WorkingArea.Left <= RechteEcke.X And RechteEcke.X <= Bildschirm.WorkingArea.Right And _
                Bildschirm.WorkingArea.Top <= RechteEcke.Y And RechteEcke.Y <= Bildschirm.WorkingArea.Bottom Then
                Return True
            End If
        Next

        Return False
    End Function

#End Region

#Region " Application Access "

	Public Shared Property AccessApplication() As Access.Application
		Get
			Return s_AccessApplication
		End Get
		Set(ByVal Value As Access.Application)
			s_AccessApplication = Value
		End Set
	End Property

#End Region

#Region " Option WinPosSizeState mit public Set/Get "

	Public Shared Property Softwarehaus() As Byte
		Get
			Return m_Softwarehaus
		End Get
		Set(ByVal Value As Byte)
			m_Softwarehaus = Value
		End Set
	End Property

#End Region

End Class
