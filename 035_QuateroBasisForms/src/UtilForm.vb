' Offers shared Windows Forms helpers: file dialogs that remember their last folder in the
' registry, option dialogs, docking forms into the Access MDI client through user32, saving and
' restoring window geometry, and scaling so a control reaches a target size. Docking and
' persistence meet in PinForm.ParentHandle: SetAccessMDI sets it to the MDI client handle,
' SetWindowsMDI resets it to zero, and SaveWindow reads it to choose Access-relative coordinates
' and to store the pin state that GetPinState and ShowWindow read back. Window values live in
' registry section U_Fenster under the form Name plus a suffix such as _Top, so same-named forms
' share them.
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen
Imports Register = Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo

Public Class UtilForm
    ''' <summary>
    ''' Passing IntPtr.Zero as the new parent makes the desktop the parent again, which is how
    ''' SetWindowsMDI undocks a form.
    ''' </summary>
    Private Declare Function SetParent Lib "user32" (ByVal hWndChild As IntPtr, ByVal hWndNewParent As IntPtr) As IntPtr
    ''' <summary>
    ''' Declared as the ANSI variant; called with class "MDIClient", IntPtr.Zero to start at the
    ''' first child and vbNullString so any caption matches, it returns the first MDI client child
    ''' of the Access main window, or zero if there is none.
    ''' </summary>
    Private Declare Function FindWindowEx Lib "user32" _
                    Alias "FindWindowExA" _
                    (ByVal hwndParent As IntPtr, _
                    ByVal hwndChildAfter As IntPtr, _
                    ByVal lpszClass As String, _
                    ByVal lpszWindow As String) _
                    As IntPtr
    ''' <summary>
    ''' Shares its name with the public three-argument SetWindowPos below; Visual Basic picks
    ''' between them by argument list, so calls passing a form bind to the wrapper.
    ''' </summary>
    Private Declare Function SetWindowPos Lib "user32" ( _
                ByVal hWnd As IntPtr, _
                ByVal hWndInsertAfter As IntPtr, _
                ByVal X As Integer, _
                ByVal Y As Integer, _
                ByVal W As Integer, _
                ByVal H As Integer, _
                ByVal uFlags As UInteger) As Boolean
    Private Declare Function GetWindowRect Lib "user32" ( _
                    ByVal hWnd As IntPtr, _
                    ByRef lpRect As RECT) As Boolean

    ''' <summary>
    ''' GetWindowRect writes left, top, right and bottom in this order, so Width and Height receive
    ''' the right and bottom screen coordinates, not sizes.
    ''' </summary>
    Private Structure RECT
        Public X As Integer
        Public Y As Integer
        Public Width As Integer
        Public Height As Integer
    End Structure

    ''' <summary>
    ''' Shared by every caller and set through AccessApplication; SaveWinPos reads it when a form is
    ''' docked and ShowWindow docks into it, so it must be assigned before either runs.
    ''' </summary>
    Private Shared s_AccessApplication As Microsoft.Office.Interop.Access.Application

    ''' <summary>
    ''' Starts at 0 and is only stored and returned by the Softwarehaus property in this class.
    ''' </summary>
    Private Shared m_Softwarehaus As Byte = 0
#Region "Öffentliche Schnittflächen"
    Public Shared Function SelectFile( _
                            Optional ByVal Caption As String = "Dateiauswahl", _
                            Optional ByVal Filter As String = "Alle Dateien (*.*)|*.*", _
                            Optional ByVal FileName As String = "", _
                            Optional ByVal InitDir As String = "", _
                            Optional ByVal ShowSaveDialog As Boolean = False, _
                            Optional ByVal RegSaveKey As String = "", _
                            Optional ByVal MultiSelect As Boolean = False, _
                            Optional ByRef SelectedFiles() As String = Nothing _
                            ) As String

        'enthält nach dem Aufruf der Methode den Dateipfad von einer Datei oder
        'einen leeren Sring im Fall "Abbrechen" oder leerem Übergabeparameter.
        Dim strTempFile As String = ""

        'wird bestückt mit Registry Daten aus dem Pfad in dem die
        'zuletzt ausgewählte Datei sich befindet, für den Fall,
        'daß dort schon eine zuletzt ausgewählte Datei für den aktuellen
        'Applikationspfad existiert.
        Dim strPathToSavedFile As String

        'enthält den zuläsigen Pfad um danach die zuletzt ausgewählte Datei zu speichern
        Dim strSavePathToRegistryFilePath As String

        ' An empty RegSaveKey disables both this lookup and the save at the end; a key with no
        ' stored folder also falls back to InitDir.
        If Not RegSaveKey = "" Then
            strPathToSavedFile = register.RegistryStr.GetSetting( _
                                    register.RegistrySection.U_Verzeichnisse, _
                                    RegSaveKey, "")
            If strPathToSavedFile = "" Then
                strPathToSavedFile = InitDir
            End If
        Else
            strPathToSavedFile = InitDir
        End If

        If ShowSaveDialog Then
            ' The save dialog never assigns SelectedFiles, so the caller's array is left as
            ' passed.
            Dim sfd As New SaveFileDialog
            sfd.Title = Caption
            sfd.InitialDirectory = strPathToSavedFile
            sfd.Filter = Filter
            If sfd.ShowDialog = DialogResult.OK Then
                strTempFile = sfd.FileName
            End If
        Else
            Dim ofd As New OpenFileDialog
            ofd.Title = Caption
            ofd.InitialDirectory = strPathToSavedFile
            ofd.Filter = Filter
            ofd.Multiselect = MultiSelect
            Dim dr As DialogResult = ofd.ShowDialog
            If dr = DialogResult.OK Then
                ' Cloned so the caller gets its own array; with MultiSelect False it holds the
                ' single chosen path, and on cancel SelectedFiles keeps its prior value.
                SelectedFiles = CType(ofd.FileNames.Clone, String())
                strTempFile = ofd.FileName
            End If
        End If

        ' Stores the folder part of the returned path, as computed by UtilDienst.GetPathName,
        ' under RegSaveKey, so the next call with the same key starts there.
        If Not RegSaveKey = "" Then
            strSavePathToRegistryFilePath = UtilDienst.GetPathName(strTempFile)
            register.RegistryStr.SaveSetting( _
                     register.RegistrySection.U_Verzeichnisse, _
                     RegSaveKey, strSavePathToRegistryFilePath)
        End If
        Return strTempFile
    End Function

    ''' <summary>
    ''' Shows evrovanOptionenAuswahl modally with single selection and returns its GewählteOptionen
    ''' once the dialog has closed.
    ''' </summary>
    Public Shared Function WähleOption( _
                            ByVal FormCaption As String, _
                            ByVal OptionsCaption As String, _
                            ByVal DefaultSelection As Integer, _
                            ByVal ParamArray OptionsList() As String) As Integer

        Dim frmSelOpt = New evrovanOptionenAuswahl
        With frmSelOpt
            .FormCaption = FormCaption
            .OptionCaption = OptionsCaption
            .MultipleSelection = False

            Dim iIndex As Integer = 0
            For Each strOption As String In OptionsList
                iIndex += 1
                ' Options are numbered from 1, so DefaultSelection 2 with options A, B, C passes
                ' True as the second argument for B only; the third argument is True for every
                ' option.
                .AddOption(strOption, iIndex = DefaultSelection, True)
            Next
        End With
        frmSelOpt.ShowDialog()
        Return frmSelOpt.GewählteOptionen
    End Function

    ''' <summary>
    ''' Works like WähleOption but with multiple selection, and DefaultSelection and
    ''' DisabledElemente are bit masks in which bit i-1 belongs to the i-th option.
    ''' </summary>
    Public Shared Function WähleOptionen( _
                        ByVal FormCaption As String, _
                        ByVal OptionsCaption As String, _
                        ByVal DefaultSelection As Integer, _
                        ByVal DisabledElemente As Integer, _
                        ByVal ParamArray OptionsList() As String) As Integer
        Dim frmSelOpt = New evrovanOptionenAuswahl
        With frmSelOpt
            .FormCaption = FormCaption
            .OptionCaption = OptionsCaption
            .MultipleSelection = True
            Dim iIndex As Integer = 0
            For Each strOption As String In OptionsList
                iIndex += 1
                ' For option i the mask bit is 2^(i-1) widened to Long; e.g. DefaultSelection 5
                ' (binary 101) gives True for options 1 and 3, and DisabledElemente 2 gives False
                ' as the third argument for option 2 only.
                .AddOption(strOption, _
                    (CLng(2 ^ (iIndex - 1)) And DefaultSelection) _
                        <> 0, _
                    (CLng(2 ^ (iIndex - 1)) And DisabledElemente) = 0)
            Next
        End With
        frmSelOpt.ShowDialog()
        Return frmSelOpt.GewählteOptionen
    End Function

    ''' <summary>
    ''' Docks a form into Access by making the MDIClient child of the Access main window its parent,
    ''' then records that handle in ParentHandle, where a nonzero value later means pinned to
    ''' SaveWindow and SavePinState.
    ''' </summary>
    Public Shared Sub SetAccessMDI(ByRef frm As PinForm, ByRef acAp As Microsoft.Office.Interop.Access.Application)
        Dim AccessWindowHandle As IntPtr

        ' A manual start position lets the form keep its own Location instead of one chosen by the
        ' system when it is shown inside the new parent.
        CType(frm, Form).StartPosition = FormStartPosition.Manual


        'Hanlde des Mdi-Containers ermitteln und an frm übergeben
        '==>Access 2000: AccessWindowHandle bekommt den Handle des untergeordneten Fensters
        '==>Access 2003: AccessWindowHandle bekommt den Handle des übergeordneten Fensters
        AccessWindowHandle = FindWindowEx(acAp.hWndAccessApp, IntPtr.Zero, "MDIClient", vbNullString)
        SetParent(CType(frm, Control).Handle, AccessWindowHandle)
        frm.ParentHandle = AccessWindowHandle
    End Sub
    ''' <summary>
    ''' The ribbonBar argument is not used; this overload does exactly what the two-argument one
    ''' does.
    ''' </summary>
    Public Shared Sub SetAccessMDI(ByRef frm As PinForm, ByRef acAp As Microsoft.Office.Interop.Access.Application, ByVal ribbonBar As Microsoft.Office.Tools.Ribbon.OfficeRibbon)
        SetAccessMDI(frm, acAp)
    End Sub

    ''' <summary>
    ''' Makes the form top-level again and zeroes ParentHandle, so the next SaveWindow treats it as
    ''' undocked and stores pin state False.
    ''' </summary>
    Public Shared Sub SetWindowsMDI(ByRef frm As PinForm)
        SetParent(CType(frm, Control).Handle, IntPtr.Zero)
        frm.ParentHandle = IntPtr.Zero
    End Sub

    ''' <summary>
    ''' A minimized form saves no position. A maximized form's Top and Left are the screen edge, so
    ''' the EvrovanForm backup values are stored instead; that path is skipped when docked in
    ''' Access.
    ''' </summary>
    Private Shared Sub SaveWinPos(ByVal frm As Form, ByVal inAccMDI As Boolean)
        Dim wleft As Integer
        Dim wtop As Integer
        ' A docked form's position is converted relative to the Access MDI client, which needs
        ' s_AccessApplication to be set.
        If inAccMDI Then
            Dim ptMDIContainer As Point = GetWindowPosInAccessMDI(frm, s_AccessApplication)
            wtop = ptMDIContainer.Y
            wleft = ptMDIContainer.X
        Else
            wtop = frm.Top
            wleft = frm.Left
        End If
        If frm.WindowState = FormWindowState.Normal Then
            register.RegistryInt.SaveSetting(register.RegistrySection.U_Fenster, _
                        frm.Name & "_Top", wtop)
            register.RegistryInt.SaveSetting(register.RegistrySection.U_Fenster, _
                        frm.Name & "_Left", wleft)
        ElseIf frm.WindowState = FormWindowState.Maximized And (Not inAccMDI) Then
            ' If the maximized form is not an EvrovanForm the cast throws, and nothing is saved
            ' beyond a debug message.
            Try
                Dim sfrm As EvrovanForm = CType(frm, EvrovanForm)
                register.RegistryInt.SaveSetting(register.RegistrySection.U_Fenster, _
                            sfrm.Name & "_Top", sfrm.EvrovanFormBackupTop)
                register.RegistryInt.SaveSetting(register.RegistrySection.U_Fenster, _
                            sfrm.Name & "_Left", sfrm.EvrovanFormBackupLeft)
            Catch ex As Exception
                Debug.Print("#UtilForm.SaveWinPos# ErrorSaveMaximizedForm")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Width and height are saved only in Normal state, so a maximized form keeps its last normal
    ''' size on record; a minimized form saves nothing at all.
    ''' </summary>
    Private Shared Sub SaveWinSize(ByVal frm As Form)
        If Not frm.WindowState = FormWindowState.Minimized Then
            If frm.WindowState = FormWindowState.Normal Then
                register.RegistryInt.SaveSetting(register.RegistrySection.U_Fenster, _
                            frm.Name & "_Height", frm.Height)
                register.RegistryInt.SaveSetting(register.RegistrySection.U_Fenster, _
                            frm.Name & "_Width", frm.Width)
            End If
            ' Reached only for Normal and Maximized, so the stored state is always one of those
            ' two.
            register.RegistryInt.SaveSetting(register.RegistrySection.U_Fenster, _
                frm.Name & "_WindowState", frm.WindowState)
        End If
    End Sub

    ''' <summary>
    ''' Writes True when ParentHandle is nonzero, that is after SetAccessMDI and before
    ''' SetWindowsMDI; GetPinState reads this key back.
    ''' </summary>
    Private Shared Sub SavePinState(ByVal pfrm As PinForm)
        register.RegistryStr.SaveSetting(register.RegistrySection.U_Fenster, _
                    CType(pfrm, Form).Name & "_PinState", IIf(pfrm.ParentHandle = 0, False, True))
    End Sub

    ''' <summary>
    ''' A form whose declared type is Form takes this overload and is treated as not docked in
    ''' Access, since overload choice follows the argument's declared type.
    ''' </summary>
    Public Shared Sub SaveWindow(ByVal frm As Form, ByVal saveOption As UtilFormWindowSaveOption)
        SaveWindowPosAndState(frm, saveOption)
    End Sub

    ''' <summary>
    ''' Derives the docked flag from ParentHandle, and saves the pin state even when saveOption is
    ''' SaveNone.
    ''' </summary>
    Public Shared Sub SaveWindow(ByVal frm As PinForm, ByVal saveOption As UtilFormWindowSaveOption)
        SaveWindowPosAndState(frm, saveOption, IIf(frm.ParentHandle = 0, False, True))
        SavePinState(frm)
    End Sub

    Private Shared Sub SaveWindowPosAndState(ByVal frm As Form, ByVal saveOption As UtilFormWindowSaveOption, Optional ByVal inAccMDI As Boolean = False)
        ' SaveNone matches no case, so nothing is written here.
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
    ''' OBSOLET: Zur Nutzung auf EvrovanFormCore.EvrovanForm.RestoreWindow umstellen
    ''' </summary>
    Public Shared Sub RestoreWindow(ByRef frm As Form, Optional ByVal inAccMDI As Boolean = False)

        ' With Shift held the form keeps its current geometry; otherwise each value is read with
        ' the form's current one as default, except the Access position, which defaults to 100,
        ' 100 and goes through the SetWindowPos wrapper unchecked, keeping the current size.
        If Not UtilDienst.IsShiftPressed() Then  'ohne dass Shift gedrückt ist

            'Fensterbreite ermitteln
            Dim windowWidth As Integer = register.RegistryStr.GetSetting(register.RegistrySection.U_Fenster, _
                    frm.Name & "_Width", frm.Width)

            'wenn Maske in Access-MDI-Container liegt
            If inAccMDI Then
                'Fenster in Access-Anwendung positionieren
                SetWindowPos(frm, register.RegistryStr.GetSetting(register.RegistrySection.U_Fenster, _
                            frm.Name & "_Left", 100), _
                             register.RegistryStr.GetSetting(register.RegistrySection.U_Fenster, _
                                frm.Name & "_Top", 100))
            Else

                ' Outside Access the stored position is applied only if it passes the visibility
                ' test below; otherwise the form stays where it is.
                Dim iTop As Integer = register.RegistryStr.GetSetting(register.RegistrySection.U_Fenster, _
                        frm.Name & "_Top", frm.Top)

                Dim iLeft As Integer = register.RegistryStr.GetSetting(register.RegistrySection.U_Fenster, _
                        frm.Name & "_Left", frm.Left)

                'Es sollen nur Maskenpositionen verwendet werden, die innerhalb eines sichtbaren Clientbereiches liegen
                If frm.MdiParent IsNot Nothing Then
                    ' For an MDI child the stored corner must lie between 0 and the parent's width
                    ' and height, inclusive.
                    If iLeft >= 0 AndAlso iLeft <= frm.MdiParent.Width Then
                        If iTop >= 0 AndAlso iTop <= frm.MdiParent.Height Then
                            frm.Top = iTop
                            frm.Left = iLeft
                        End If
                    End If
                Else
                    ' Checks the top-left and top-right corners using the restored width; e.g.
                    ' Left -500, Top 100, width 800 on one 1920 by 1040 working area: the left
                    ' corner fails, but the right corner at x 300 passes, so the position is used.
                    If LocationInScreen(New Point(iLeft, iTop), New Point(iLeft + windowWidth, iTop)) Then
                        frm.Top = iTop
                        frm.Left = iLeft
                    End If
                End If


            End If
            frm.Height = register.RegistryStr.GetSetting(register.RegistrySection.U_Fenster, _
                    frm.Name & "_Height", frm.Height)
            frm.Width = windowWidth

            ' WindowState is applied after position and size, so those values are already set when
            ' a stored Maximized state takes effect.
            frm.WindowState = CType( _
                register.RegistryStr.GetSetting(register.RegistrySection.U_Fenster, _
                    frm.Name & "_WindowState", frm.WindowState), FormWindowState)

        End If
    End Sub

    ''' <summary>
    ''' The stored text is converted to Boolean and defaults to True when no key exists, so
    ''' ShowWindow docks a form that was never saved; with Shift held no Return runs and the Boolean
    ''' default False comes back.
    ''' </summary>
    Public Shared Function GetPinState(ByVal frm As PinForm) As Boolean
        If Not UtilDienst.IsShiftPressed() Then  'ohne, dass Shift gedrückt ist
            Return register.RegistryStr.GetSetting(register.RegistrySection.U_Fenster, _
                CType(frm, Form).Name & "_PinState", True)
        End If
    End Function

    ''' <summary>
    ''' Moves the window to x, y and keeps its current Width and Height; hWndInsertAfter 0 is
    ''' HWND_TOP and the flags are 0, so the window also goes to the top of the Z order.
    ''' </summary>
    Public Shared Sub SetWindowPos(ByVal frm As Form, ByVal x As Integer, ByVal y As Integer)
        SetWindowPos(frm.Handle, 0, x, y, frm.Width, frm.Height, 0)
    End Sub

    ''' <summary>
    ''' Returns an offset between the form and the Access MDI client rectangle, built from the
    ''' absolute values of their coordinates.
    ''' </summary>
    Public Shared Function GetWindowPosInAccessMDI(ByVal frm As Form, ByRef acAp As Microsoft.Office.Interop.Access.Application) As Point
        Dim AccessWindowHandle As IntPtr
        Dim pt As New Point
        Dim RectAccess As New RECT

        'Hanlde des MdiClient-Containers von Access ermitteln (Klassedes untergeordneten Fensters)
        AccessWindowHandle = FindWindowEx(acAp.hWndAccessApp, IntPtr.Zero, "MDIClient", vbNullString)

        'Parameter RectAccess mit Position von Access ausfüllen
        GetWindowRect(AccessWindowHandle, RectAccess)

        'Varaiablen übergeben
        pt.X = Math.Abs(RectAccess.X) - Math.Abs(frm.Left)
        ' E.g. client at screen left 200, top 150 with form Left 50, Top 300 gives X = 200 - 50 =
        ' 150 and Y = 300 - 150 = 150.
        pt.Y = Math.Abs(frm.Top) - Math.Abs(RectAccess.Y)

        Return pt
    End Function

    ''' <summary>
    ''' frm is converted to PinForm implicitly for GetPinState, so a form of another type throws; it
    ''' is docked into s_AccessApplication when the stored pin state is True or absent, and never
    ''' while Shift is held.
    ''' </summary>
    Public Shared Sub ShowWindow(ByRef frm As Form)
        If GetPinState(frm) Then
            SetAccessMDI(CType(frm, PinForm), s_AccessApplication)
        End If
    End Sub

    ''' <summary>
    ''' Returns True as soon as either point lies in the working area of any screen; bounds are
    ''' inclusive on all sides, so a point exactly on Right or Bottom counts.
    ''' </summary>
    Public Shared Function LocationInScreen(ByVal LinkeEcke As Point, ByVal RechteEcke As Point) As Boolean

        Dim scr As Screen
        For Each scr In Screen.AllScreens
            'Sind die linke oder rechteEcke links oben im Bildschirm selber?
            'Wenn ja raus hier, da übergebene Eckpunkte innerhalb des Monitorbereiches liegen
            If (scr.WorkingArea.Left <= LinkeEcke.X And LinkeEcke.X <= scr.WorkingArea.Right) And _
               (scr.WorkingArea.Top <= LinkeEcke.Y And LinkeEcke.Y <= scr.WorkingArea.Bottom) Then
                Return True
            End If

            If (scr.WorkingArea.Left <= RechteEcke.X And RechteEcke.X <= scr.WorkingArea.Right) And _
               (scr.WorkingArea.Top <= RechteEcke.Y And RechteEcke.Y <= scr.WorkingArea.Bottom) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Only shrinks: where ctlToCorrect exceeds the target in a dimension, the whole form is scaled
    ''' in that dimension by target over current size; null, zero-sized or zero-target input and a
    ''' control that already fits leave the form unchanged.
    ''' </summary>
    Public Shared Sub CorrectControlScale(ByVal frmToScale As Form, ByVal ctlToCorrect As Control, ByVal ctlCorrectWidth As Integer, ByVal ctlCorrectHeight As Integer)
        If frmToScale Is Nothing Then
            Exit Sub
        End If
        If ctlToCorrect Is Nothing OrElse ctlToCorrect.Width = 0 OrElse ctlToCorrect.Height = 0 Then
            Exit Sub
        End If
        If ctlCorrectWidth = 0 OrElse ctlCorrectHeight = 0 Then
            Exit Sub
        End If
        If ctlToCorrect.Width <= ctlCorrectWidth AndAlso ctlToCorrect.Height <= ctlCorrectHeight Then
            Exit Sub
        End If
        Dim wscale As Single = 1
        Dim hscale As Single = 1

        If ctlToCorrect.Width > ctlCorrectWidth Then
            ' The / operator divides as floating point; e.g. width 400 with target 200 gives 0.5,
            ' while a height of 300 within a target of 300 keeps hscale 1, so only the form's
            ' width is halved.
            wscale = ctlCorrectWidth / ctlToCorrect.Width
        End If

        If ctlToCorrect.Height > ctlCorrectHeight Then
            hscale = ctlCorrectHeight / ctlToCorrect.Height
        End If
        frmToScale.Scale(New SizeF(wscale, hscale))
    End Sub
    ''' <summary>
    ''' Scales up or down in each dimension that differs from the target; only an exact match in
    ''' both dimensions leaves the form unchanged.
    ''' </summary>
    Public Shared Sub CorrectControlScaleSmallerOrBigger(ByVal frmToScale As Form, ByVal ctlToCorrect As Control, ByVal ctlCorrectWidth As Integer, ByVal ctlCorrectHeight As Integer)
        If frmToScale Is Nothing Then
            Exit Sub
        End If
        If ctlToCorrect Is Nothing OrElse ctlToCorrect.Width = 0 OrElse ctlToCorrect.Height = 0 Then
            Exit Sub
        End If
        If ctlCorrectWidth = 0 OrElse ctlCorrectHeight = 0 Then
            Exit Sub
        End If
        If ctlToCorrect.Width = ctlCorrectWidth AndAlso ctlToCorrect.Height = ctlCorrectHeight Then
            Exit Sub
        End If
        Dim wscale As Single = 1
        Dim hscale As Single = 1

        If Not ctlToCorrect.Width = ctlCorrectWidth Then
            ' E.g. width 200 with target 300 gives 1.5, while a height of 100 with target 100
            ' keeps hscale at 1.
            wscale = ctlCorrectWidth / ctlToCorrect.Width
        End If

        If Not ctlToCorrect.Height = ctlCorrectHeight Then
            hscale = ctlCorrectHeight / ctlToCorrect.Height
        End If
        frmToScale.Scale(New SizeF(wscale, hscale))
    End Sub
    ''' <summary>
    ''' Uses the same calculation as CorrectControlScaleSmallerOrBigger but applies the factors to
    ''' ctlBase, which Control.Scale resizes along with its child controls.
    ''' </summary>
    Public Shared Sub CorrectControlScaleSmallerOrBiggerByControl(ByVal ctlBase As Control, ByVal ctlToCorrect As Control, ByVal ctlCorrectWidth As Integer, ByVal ctlCorrectHeight As Integer)
        If ctlBase Is Nothing Then
            Exit Sub
        End If
        If ctlToCorrect Is Nothing OrElse ctlToCorrect.Width = 0 OrElse ctlToCorrect.Height = 0 Then
            Exit Sub
        End If
        If ctlCorrectWidth = 0 OrElse ctlCorrectHeight = 0 Then
            Exit Sub
        End If
        If ctlToCorrect.Width = ctlCorrectWidth AndAlso ctlToCorrect.Height = ctlCorrectHeight Then
            Exit Sub
        End If
        Dim wscale As Single = 1
        Dim hscale As Single = 1

        If Not ctlToCorrect.Width = ctlCorrectWidth Then
            wscale = ctlCorrectWidth / ctlToCorrect.Width
        End If

        If Not ctlToCorrect.Height = ctlCorrectHeight Then
            hscale = ctlCorrectHeight / ctlToCorrect.Height
        End If
        ctlBase.Scale(New SizeF(wscale, hscale))
    End Sub
#End Region

    ''' <summary>
    ''' Holds the Access instance used for docking and for Access-relative positions; it stays
    ''' Nothing until assigned.
    ''' </summary>
    Public Shared Property AccessApplication() As Microsoft.Office.Interop.Access.Application
        Get
            Return s_AccessApplication
        End Get
        Set(ByVal value As Microsoft.Office.Interop.Access.Application)
            s_AccessApplication = value
        End Set
    End Property

    Public Shared Property Softwarehaus As Byte
        Get
            Return m_Softwarehaus
        End Get
        Set(value As Byte)
            m_Softwarehaus = value
        End Set
    End Property

End Class

''' <summary>
''' SaveNone saves nothing, though the PinForm overload of SaveWindow still stores the pin state.
''' </summary>
Public Enum UtilFormWindowSaveOption
    SaveWindowPositionAndWindowSize = 0
    SaveWindowPosition = 1
    SaveWindowSize = 2
    SaveNone = 3
End Enum
