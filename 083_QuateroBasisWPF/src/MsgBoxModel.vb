' Serves as the view model for a WPF message box of up to three buttons, whose commands always map
' to Yes, No and Cancel, set Result and close ParentForm. It can also show an expander control and
' Excel-export and clipboard buttons, each visible only when its control or delegate was passed
' in. Answers can be remembered at three levels, keyed by the FormName and Tag pair: in
' SessionList for the running program, in the registry for this workstation, or in the
' System_Dialog_Antworten table for all workstations. The main constructor looks up a remembered
' answer in session, database, registry order and sets Autoclose when one is found. Save must run
' after Result is set; it creates the database row first so that each store can use its ID. Option
' Compare Text makes string comparisons such as the "FormName" check case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class MsgBoxModel
    Implements INotifyPropertyChanged

    ' Sämtliche Meldungen
    Public Shared SessionList(99999) As MsgBoxModel '(Of Name der Form; Tag der Form)

    ''' <summary>
    ''' The numbers match VB's MsgBoxResult Yes, No and Cancel. They are written as plain integers
    ''' to the database and the registry, so changing them would misread answers already stored.
    ''' </summary>
    Public Enum EvrovanMsgBoxResult
        EvrovanYes = 6      ' Ja
        EvrovanNo = 7       ' Nein
        EvrovanCancel = 2   ' Abbruch, Cancel
    End Enum

    ' --- Klasse zum Speichern der Antworten auf die Meldungen
    Private Property FormName As String
    ''' <summary>
    ''' Tag, together with FormName, identifies one message: it selects the database row in GetId
    ''' and forms the registry key in GetRegKey.
    ''' </summary>
    Private Property Tag As String
    ''' <summary>
    ''' Whether each of the two delegates is Nothing decides the visibility of the matching button.
    ''' Both are assigned only in the main constructor.
    ''' </summary>
    Private objDelegateExcelExport As EvrovanWpfMsgBox.DelExcelExport = Nothing
    Private objDelegateInZwischenablage As EvrovanWpfMsgBox.DelInZwischenablage = Nothing

    ' ===========================================
    ' Funktionen der Ansicht aktueller Datensatz
    ' ===========================================
    Public Property ParentForm As EvrovanWpfMsgBox
    ''' <summary>
    ''' Set by a button command or by a restored answer in the constructor. Save stores this value.
    ''' </summary>
    Public Property Result As EvrovanMsgBoxResult
    ''' <summary>
    ''' Set to True only in the constructor, and only when a remembered answer has been applied to
    ''' Result.
    ''' </summary>
    Public Property Autoclose As Boolean

    ' =================
    ' Eigenschaften
    ' =================

    Private strFormCaption As String
    Public Property FormCaption As String
        Get
            Return strFormCaption
        End Get
        Set(Value As String)
            strFormCaption = Value
            PropertyChanged("FormCaption")
        End Set
    End Property

    Private strMeldungsText As String = ""
    Public Property MeldungsText As String
        Get
            Return strMeldungsText
        End Get
        Set(Value As String)
            strMeldungsText = Value
            PropertyChanged("MeldungsText")
        End Set
    End Property

    ' ===================
    ' Buttons
    ' ===================

    Private objCmdButton(3) As UiDelegateCommand
    Private objCmdClosing As UiDelegateCommand
    Private strButtonText(3) As String
    Private intButtonVisibility(3) As Visibility

    ''' <summary>
    ''' NaN is WPF's Auto width, so each button sizes to its content until SetSize assigns a common
    ''' width.
    ''' </summary>
    Private dblButtonWidth1 As Double = Double.NaN
    Private dblButtonWidth2 As Double = Double.NaN
    Private dblButtonWidth3 As Double = Double.NaN
    Private Const MinButtonWidth As Double = 75

    'Buton 1
    Public ReadOnly Property ButtonCommand1 As System.Windows.Input.ICommand
        Get
            ' Created lazily and cached, so every binding read returns the same command instance.
            If objCmdButton(1) Is Nothing Then
                objCmdButton(1) = New UiDelegateCommand(
                    Sub()
                        Exec_Button1()
                    End Sub)
            End If

            Return objCmdButton(1)
        End Get
    End Property
    Private Sub Exec_Button1()
        ' Button 1 always means Yes, whatever its text says. Button 2 means No and button 3 means
        ' Cancel.
        Result = EvrovanMsgBoxResult.EvrovanYes
        ' Needs ParentForm to be assigned. The parameterless constructor does not set it.
        ParentForm.Close()
    End Sub

    'Button 2
    Public ReadOnly Property ButtonCommand2 As System.Windows.Input.ICommand
        Get
            If objCmdButton(2) Is Nothing Then
                objCmdButton(2) = New UiDelegateCommand(
                    Sub()
                        Exec_Button2()
                    End Sub)
            End If

            Return objCmdButton(2)
        End Get
    End Property
    Private Sub Exec_Button2()
        Result = EvrovanMsgBoxResult.EvrovanNo
        ParentForm.Close()
    End Sub

    'Button 3
    Public ReadOnly Property ButtonCommand3 As System.Windows.Input.ICommand
        Get
            If objCmdButton(3) Is Nothing Then
                objCmdButton(3) = New UiDelegateCommand(
                    Sub()
                        Exec_Button3()
                    End Sub)
            End If

            Return objCmdButton(3)
        End Get
    End Property
    Private Sub Exec_Button3()
        Result = EvrovanMsgBoxResult.EvrovanCancel
        ParentForm.Close()
    End Sub

    ' Weisen den ButtonText zu und setzen die Visibility
    Public Property ButtonText1 As String
        Get
            Return strButtonText(1)
        End Get
        Set(Value As String)
            strButtonText(1) = Value
            ' Nothing equals "" in VB string comparison, so both Nothing and an empty text
            ' collapse the button. Any other text makes it visible.
            If Not Value = "" Then
                ButtonVisibility1 = Visibility.Visible
            Else
                ButtonVisibility1 = Visibility.Collapsed
            End If
            PropertyChanged("ButtonText1")
        End Set
    End Property
    Public Property ButtonText2 As String
        Get
            Return strButtonText(2)
        End Get
        Set(Value As String)
            strButtonText(2) = Value
            If Not Value = "" Then
                ButtonVisibility2 = Visibility.Visible
            Else
                ButtonVisibility2 = Visibility.Collapsed
            End If
            PropertyChanged("ButtonText2")
        End Set
    End Property
    Public Property ButtonText3 As String
        Get
            Return strButtonText(3)
        End Get
        Set(Value As String)
            strButtonText(3) = Value
            If Not Value = "" Then
                ButtonVisibility3 = Visibility.Visible
            Else
                ButtonVisibility3 = Visibility.Collapsed
            End If
            PropertyChanged("ButtonText3")
        End Set
    End Property

    Public Property ButtonVisibility1 As String
        Get
            Return intButtonVisibility(1)
        End Get
        Set(Value As String)
            intButtonVisibility(1) = Value
            PropertyChanged("ButtonVisibility1")
        End Set
    End Property
    Public Property ButtonVisibility2 As String
        Get
            Return intButtonVisibility(2)
        End Get
        Set(Value As String)
            intButtonVisibility(2) = Value
            PropertyChanged("ButtonVisibility2")
        End Set
    End Property
    Public Property ButtonVisibility3 As String
        Get
            Return intButtonVisibility(3)
        End Get
        Set(Value As String)
            intButtonVisibility(3) = Value
            PropertyChanged("ButtonVisibility3")
        End Set
    End Property

    Public Property ButtonWidth1 As Double
        Get
            Return dblButtonWidth1
        End Get
        Set(Value As Double)
            dblButtonWidth1 = Value
            PropertyChanged("ButtonWidth1")
        End Set
    End Property
    Public Property ButtonWidth2 As Double
        Get
            Return dblButtonWidth2
        End Get
        Set(Value As Double)
            dblButtonWidth2 = Value
            PropertyChanged("ButtonWidth2")
        End Set
    End Property
    Public Property ButtonWidth3 As Double
        Get
            Return dblButtonWidth3
        End Get
        Set(Value As Double)
            dblButtonWidth3 = Value
            PropertyChanged("ButtonWidth3")
        End Set
    End Property

    ''' <summary>
    ''' Gives every visible button the width of the widest one, but at least MinButtonWidth. For
    ''' example, actual widths 60 and 90 with the third button collapsed both become 90, while
    ''' widths 50 and 60 both become 75. ActualWidth is only known after layout. At least one button
    ''' must be non-null and visible, because Max over an empty list throws.
    ''' </summary>
    Public Sub SetSize(btn1 As System.Windows.Controls.Button, btn2 As System.Windows.Controls.Button, btn3 As System.Windows.Controls.Button)
        Dim lst As New List(Of Double)

        If Not btn1 Is Nothing AndAlso btn1.Visibility = Windows.Visibility.Visible Then _
            lst.Add(btn1.ActualWidth)

        If Not btn2 Is Nothing AndAlso btn2.Visibility = Windows.Visibility.Visible Then _
            lst.Add(btn2.ActualWidth)

        If Not btn3 Is Nothing AndAlso btn3.Visibility = Windows.Visibility.Visible Then _
            lst.Add(btn3.ActualWidth)

        Dim max As Double = lst.Max

        If max < MinButtonWidth Then
            max = MinButtonWidth
        End If

        ' Only the buttons that took part in the maximum are resized. Collapsed buttons keep their
        ' NaN (Auto) width.
        If Not btn1 Is Nothing AndAlso btn1.Visibility = Windows.Visibility.Visible Then _
            ButtonWidth1 = max

        If Not btn2 Is Nothing AndAlso btn2.Visibility = Windows.Visibility.Visible Then _
            ButtonWidth2 = max

        If Not btn3 Is Nothing AndAlso btn3.Visibility = Windows.Visibility.Visible Then _
            ButtonWidth3 = max

    End Sub

    ' ======================
    ' Excel Export Button
    ' ======================
    Private objExcelExportCommand As UiDelegateCommand
    Public ReadOnly Property ButtonExcelExportCommand As System.Windows.Input.ICommand
        Get
            If objExcelExportCommand Is Nothing Then
                objExcelExportCommand = New UiDelegateCommand(
                    Sub()
                        Exec_ExcelExportCommand()
                    End Sub)
            End If

            Return objExcelExportCommand
        End Get
    End Property
    ''' <summary>
    ''' The handler receives the expander control, which may be Nothing, so it can export that
    ''' control's content.
    ''' </summary>
    Private Sub Exec_ExcelExportCommand()
        If IsNothing(objDelegateExcelExport) = False Then
            objDelegateExcelExport.Invoke(ShowInExpanderGrid)
        End If
    End Sub
    ''' <summary>
    ''' Derived from the delegate on each read and never announced through PropertyChanged. The
    ''' delegate is meant to be fixed at construction.
    ''' </summary>
    Public ReadOnly Property ExcelExportButtonVisibility As Visibility
        Get
            If IsNothing(objDelegateExcelExport) = False Then
                Return Visibility.Visible
            End If
            Return Visibility.Collapsed
        End Get
    End Property

    ' ======================
    ' __In Zwischenablage Button
    ' ======================
    Private objInZwischenablageCommand As UiDelegateCommand
    Public ReadOnly Property ButtonInZwischenablageCommand As System.Windows.Input.ICommand
        Get
            If objInZwischenablageCommand Is Nothing Then
                objInZwischenablageCommand = New UiDelegateCommand(
                    Sub()
                        Exec_InZwischenablageCommand()
                    End Sub)
            End If

            Return objInZwischenablageCommand
        End Get
    End Property
    ''' <summary>
    ''' Works like the Excel export: the delegate, if present, gets the expander control.
    ''' </summary>
    Private Sub Exec_InZwischenablageCommand()
        If IsNothing(objDelegateInZwischenablage) = False Then
            objDelegateInZwischenablage.Invoke(ShowInExpanderGrid)
        End If
    End Sub
    Public ReadOnly Property InZwischenablageButtonVisibility As Visibility
        Get
            If IsNothing(objDelegateInZwischenablage) = False Then
                Return Visibility.Visible
            End If
            Return Visibility.Collapsed
        End Get
    End Property

    ' ============================================
    ' Hier kann man einen Expander Text eintragen.
    ' ============================================
    Private strExpanderText As String
    Public Property ExpanderText As String
        Get
            Return strExpanderText
        End Get
        Set(Value As String)
            strExpanderText = Value
            PropertyChanged("ExpanderText")
        End Set
    End Property

    ' Gibt die Visibility des Expanders zurück.
    Public ReadOnly Property ExpanderVisibility As Visibility
        Get
            ' The expander appears only when a control was supplied for it. Like the button
            ' visibilities above, it raises no change notification.
            If IsNothing(ShowInExpanderGrid) = False Then
                Return Visibility.Visible
            End If
            Return Visibility.Collapsed
        End Get
    End Property

    ' Hier kann man irgendein Control mitgeben, welches dann im Expander gezeigt wird.
    Public Property ShowInExpanderGrid As System.Windows.Controls.Control

    ''' <summary>
    ''' Read-only view of Result.
    ''' </summary>
    Public ReadOnly Property propResult As EvrovanMsgBoxResult
        Get
            Return Result
        End Get
    End Property

    Private objFocusedButton As EvrovanWpfMsgBox.FocusedButton

    ''' <summary>
    ''' Raises the focus flag of the requested button. Button 2 or 3 falls back to button 1 when its
    ''' visibility is not Visible. That visibility comes from the ButtonText setters, so texts must
    ''' be assigned before this property.
    ''' </summary>
    Public WriteOnly Property FocusedButton As EvrovanWpfMsgBox.FocusedButton
        Set(value As EvrovanWpfMsgBox.FocusedButton)
            objFocusedButton = value
            Select Case value
                Case EvrovanWpfMsgBox.FocusedButton.Button1
                    TabConButton1 = True
                Case EvrovanWpfMsgBox.FocusedButton.Button2
                    If intButtonVisibility(2) = Visibility.Visible Then
                        TabConButton2 = True
                    Else
                        TabConButton1 = True
                    End If
                Case EvrovanWpfMsgBox.FocusedButton.Button3
                    If intButtonVisibility(3) = Visibility.Visible Then
                        TabConButton3 = True
                    Else
                        TabConButton1 = True
                    End If
            End Select
        End Set
    End Property

    Private blnTabConButton(3) As Boolean
    Public Property TabConButton1 As Boolean
        Get
            Return blnTabConButton(1)
        End Get
        Set(value As Boolean)
            blnTabConButton(1) = value
            PropertyChanged("TabConButton1")
        End Set
    End Property

    Public Property TabConButton2 As Boolean
        Get
            Return blnTabConButton(2)
        End Get
        Set(value As Boolean)
            blnTabConButton(2) = value
            PropertyChanged("TabConButton2")
        End Set
    End Property

    Public Property TabConButton3 As Boolean
        Get
            Return blnTabConButton(3)
        End Get
        Set(value As Boolean)
            blnTabConButton(3) = value
            PropertyChanged("TabConButton3")
        End Set
    End Property

    ' =========================================
    ' Eigenschaften zum Speichern der Antworten
    ' =========================================
    Private intSpeicherMöglichkeiten As EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen = EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit
    ''' <summary>
    ''' Takes a flags value. Its bits decide which "remember answer" checkboxes are shown and which
    ''' result kinds Save may store. For example, AktuelleSitzung plus AktuellerArbeitsplatz without
    ''' AlleArbeitsplätze shows the session and "forever" boxes and sets AllePlaetzeDisable, so the
    ''' all-workstations box stays collapsed.
    ''' </summary>
    Public Property SpeicherMöglichkeiten As EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen
        Get
            Return intSpeicherMöglichkeiten
        End Get
        Set(value As EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen)
            intSpeicherMöglichkeiten = value
            If value = EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit Then
                AntwortBisProgrammendeSpeichernVisibility = Visibility.Collapsed
                AntwortFuerImmerAllePlaetzeSpeichernVisibility = Visibility.Collapsed
                AntwortFuerImmerSpeichernVisibility = Visibility.Collapsed
            End If

            ' Each line tests its own bit with And. IIf returns Object, which is converted to
            ' Visibility or Boolean on assignment.
            AntwortBisProgrammendeSpeichernVisibility = IIf((value And EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AktuelleSitzung) = EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AktuelleSitzung, Visibility.Visible, Visibility.Collapsed)
            AntwortFuerImmerSpeichernVisibility = IIf((value And EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AktuellerArbeitsplatz) = EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AktuellerArbeitsplatz, Visibility.Visible, Visibility.Collapsed)
            AllePlaetzeDisable = IIf((value And EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AlleArbeitsplätze) = EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AlleArbeitsplätze, False, True)
        End Set
    End Property

    Private intAntwortBisProgrammendeSpeichernVisibility As Visibility = Visibility.Collapsed
    Public Property AntwortBisProgrammendeSpeichernVisibility As Visibility
        Get
            Return intAntwortBisProgrammendeSpeichernVisibility
        End Get
        Set(value As Visibility)
            intAntwortBisProgrammendeSpeichernVisibility = value
            PropertyChanged("AntwortBisProgrammendeSpeichernVisibility")
        End Set
    End Property

    ' Flags:
    ' 000 = 0
    ' 001 = 1
    ' 010 = 2
    ' 011 = 3
    ' 100 = 4
    ' 101 = 5
    ' 110 = 6
    ' 111 = 7
    Private intSpeicherEinstellung As Integer = 0
    Public Property BisProgEndeSpeichern As Boolean
        Get
            Return (intSpeicherEinstellung And &H4) = &H4
        End Get
        Set(value As Boolean)
            If value = True Then
                intSpeicherEinstellung = intSpeicherEinstellung Or &H4
            Else
                ' Subtracts only when the bit is set, so other bits are untouched and the value
                ' never goes negative. For example, 5 (101) minus &H4 gives 1.
                If BisProgEndeSpeichern Then
                    intSpeicherEinstellung -= &H4
                End If
            End If
            PropertyChanged("BisProgEndeSpeichern")
        End Set
    End Property

    Private strTextFuerImmerSpeichern As String = "Antwort für immer merken"

    Public Property FuerImmerSpeichern As Boolean
        Get
            Return (intSpeicherEinstellung And &H1) = &H1
        End Get
        Set(value As Boolean)
            If value = True Then
                intSpeicherEinstellung = intSpeicherEinstellung Or &H1
                ' Checking "forever" reveals the all-workstations box, and unchecking hides it.
                ' The &H2 bit is not cleared here, but Save also requires that box to be Visible
                ' before using it.
                AntwortFuerImmerAllePlaetzeSpeichernVisibility = Visibility.Visible
            Else
                If FuerImmerSpeichern Then
                    intSpeicherEinstellung -= &H1
                    AntwortFuerImmerAllePlaetzeSpeichernVisibility = Visibility.Collapsed
                End If
            End If
            PropertyChanged("FuerImmerSpeichern")
        End Set
    End Property

    Public Property TextAntwortFuerImmerSpeichern As String
        Get
            Return strTextFuerImmerSpeichern
        End Get

        Set(value As String)
            strTextFuerImmerSpeichern = value
            PropertyChanged("TextAntwortFuerImmerSpeichern")
        End Set
    End Property

    Public Property FuerImmerSpeichernAllePlaetze As Boolean
        Get
            Return (intSpeicherEinstellung And &H2) = &H2
        End Get
        Set(value As Boolean)
            If value = True Then
                intSpeicherEinstellung = intSpeicherEinstellung Or &H2

            Else
                If FuerImmerSpeichernAllePlaetze Then
                    intSpeicherEinstellung -= &H2
                End If
            End If
            PropertyChanged("FuerImmerSpeichernAllePlaetze")
        End Set
    End Property

    Private intAntwortFuerImmerSpeichernVisibility As Visibility = Visibility.Collapsed
    Public Property AntwortFuerImmerSpeichernVisibility As Visibility
        Get
            Return intAntwortFuerImmerSpeichernVisibility
        End Get
        Set(value As Visibility)
            intAntwortFuerImmerSpeichernVisibility = value
            PropertyChanged("AntwortFuerImmerSpeichernVisibility")
        End Set
    End Property

    Private intAntwortFuerImmerAllePlaetzeSpeichernVisibility As Visibility = Visibility.Collapsed
    Public Property AntwortFuerImmerAllePlaetzeSpeichernVisibility As Visibility
        Get
            ' AllePlaetzeDisable overrides the stored value, so the box stays collapsed whenever
            ' the options lack AlleArbeitsplätze.
            If AllePlaetzeDisable Then
                Return Visibility.Collapsed
            Else
                Return intAntwortFuerImmerAllePlaetzeSpeichernVisibility
            End If
        End Get
        Set(value As Visibility)
            intAntwortFuerImmerAllePlaetzeSpeichernVisibility = value
            PropertyChanged("AntwortFuerImmerAllePlaetzeSpeichernVisibility")
        End Set
    End Property

    Private blnAllePlaetzeDisable As Boolean
    ''' <summary>
    ''' Set only from the SpeicherMöglichkeiten setter and raises no notification. Bindings see its
    ''' effect only through the visibility getter above.
    ''' </summary>
    Public Property AllePlaetzeDisable As Boolean
        Get
            Return blnAllePlaetzeDisable
        End Get
        Set(value As Boolean)
            blnAllePlaetzeDisable = value
        End Set
    End Property

    ''' <summary>
    ''' Acts only when the session or "forever" checkbox is visible. It writes to exactly one store,
    ''' in this priority: database (all workstations), then registry (this workstation), then
    ''' SessionList.
    ''' </summary>
    Public Sub Save()
        If AntwortBisProgrammendeSpeichernVisibility = Visibility.Visible OrElse AntwortFuerImmerSpeichernVisibility = Visibility.Visible Then
            ' Sonderfall;
            If Result = EvrovanMsgBoxResult.EvrovanCancel Then
                ' VB ranks comparison above Not, so Not negates the whole bit test. Cancel is
                ' stored only when the AuswahlAbbruchSpeichern bit is set.
                If Not (SpeicherMöglichkeiten And EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AuswahlAbbruchSpeichern) = EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AuswahlAbbruchSpeichern Then
                    Exit Sub
                End If
            Else
                ' These compare the whole options value, not a single bit. The rule applies only
                ' when the options equal exactly AuswahlJaSpeichern or AuswahlNeinSpeichern.
                If SpeicherMöglichkeiten = EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AuswahlJaSpeichern And Result = EvrovanMsgBoxResult.EvrovanNo Then Exit Sub
                If SpeicherMöglichkeiten = EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AuswahlNeinSpeichern And Result = EvrovanMsgBoxResult.EvrovanYes Then Exit Sub
            End If
            ' The row must exist before GetId, since every store below is keyed by that ID or
            ' depends on the row for later lookup.
            SatzAnlegen()
            Dim intId As Integer = GetId()
            If FuerImmerSpeichernAllePlaetze And AntwortFuerImmerAllePlaetzeSpeichernVisibility = Visibility.Visible Then
                SpeicherAntwort(intId)
            Else
                If FuerImmerSpeichern Then
                    ' Stores the numeric result (6, 7 or 2) under the key from GetRegKey.
                    RegistryInt.SaveSetting(RegistrySection.RegSectionMsgBox, GetRegKey, Result)
                Else
                    If BisProgEndeSpeichern Then
                        ' Keeps the whole model. Later constructors for the same ID copy its
                        ' Result.
                        SessionList(intId) = Me
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts a row only when GetId finds none for this FormName and Tag. Assigning "" through the
    ''' ButtonText2 property also collapses button 2 and raises a notification.
    ''' </summary>
    Private Sub SatzAnlegen()
        If GetId() = -1 Then
            Dim cmd As SqlCommand = New SqlCommand
            If ButtonText2 Is Nothing Then
                ButtonText2 = ""
            End If
            cmd.Connection = SqlConnect.GetSqlCon
            cmd.CommandText = "INSERT INTO System_Dialog_Antworten (ID, MeldungNichtMehrZeigen, DefaultAuswahl, " &
                "ParentForm, FormTag, Meldungstext, JaText, NeinText) " &
                " VALUES(@ID, @MeldungNicht, @DefaultAuswahl, @ParentForm, @FormTag, @Meldungstext, @JaText, @NeinText)"
            ' The ID is MAX(ID)+1, computed on the client by GetNextId.
            cmd.Parameters.AddWithValue("@ID", GetNextId)
            ' New rows start with MeldungNichtMehrZeigen 0, so GetAntwort returns -1 until
            ' SpeicherAntwort sets it to 1.
            cmd.Parameters.AddWithValue("@MeldungNicht", 0)
            cmd.Parameters.AddWithValue("@DefaultAuswahl", 0)
            cmd.Parameters.AddWithValue("@ParentForm", FormName)
            cmd.Parameters.AddWithValue("@FormTag", Tag)
            cmd.Parameters.AddWithValue("@Meldungstext", MeldungsText)
            cmd.Parameters.AddWithValue("@JaText", ButtonText1)
            cmd.Parameters.AddWithValue("@NeinText", ButtonText2)
            cmd.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' An aggregate without GROUP BY returns one row even on an empty table. NZ turns the NULL
    ''' maximum into 0, so the first ID is 1, and a maximum of 41 gives 42. The sum passes through a
    ''' String before the Integer return.
    ''' </summary>
    Friend Function GetNextId() As Integer
        Dim dt As DataTable = SqlConnect.GetData("SELECT MAX(ID) As NeueId FROM System_Dialog_Antworten")
        If dt.Rows.Count > 0 Then
            Dim str As String = UtilTypen.NZ(dt.Rows(0)("NeueId"), 0) + 1
            Return str
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Returns the ID of the first row matching FormName and Tag, or -1 when none matches. Nothing
    ''' values are sent as "".
    ''' </summary>
    Friend Function GetId() As Integer
        Dim cmd As SqlCommand = New SqlCommand
        cmd.Connection = SqlConnect.GetSqlCon
        cmd.CommandText = "SELECT ID FROM System_Dialog_Antworten WHERE ParentForm=@ParentForm AND FormTag=@FormTag"
        cmd.Parameters.AddWithValue("@ParentForm", If(FormName, ""))
        cmd.Parameters.AddWithValue("@FormTag", If(Tag, ""))
        Dim dt As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter(cmd)
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return UtilTypen.NZ(dt.Rows(0)("ID"), -1)
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Marks the row as "don't show again" and stores the current Result as its default answer.
    ''' </summary>
    Friend Sub SpeicherAntwort(Id As Integer)
        Dim cmd As SqlCommand = New SqlCommand
        cmd.Connection = SqlConnect.GetSqlCon
        cmd.CommandText = "UPDATE System_Dialog_Antworten SET " &
            "MeldungNichtMehrZeigen=@NichtMelden, " &
            "DefaultAuswahl=@DefaultAuswahl " &
            "WHERE ID=@Id"
        cmd.Parameters.AddWithValue("@NichtMelden", 1)
        cmd.Parameters.AddWithValue("@DefaultAuswahl", Result)
        cmd.Parameters.AddWithValue("@Id", Id)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Returns the stored answer only when MeldungNichtMehrZeigen is true, otherwise -1. The
    ''' integer ID is concatenated into the SQL text.
    ''' </summary>
    Friend Function GetAntwort(Id As Integer) As Integer
        Dim dt As DataTable = SqlConnect.GetData("SELECT MeldungNichtMehrZeigen, DefaultAuswahl FROM  System_Dialog_Antworten WHERE ID=" & Id)
        If dt.Rows.Count > 0 Then
            If UtilTypen.NZ(dt.Rows(0)("MeldungNichtMehrZeigen"), False) Then
                ' Antwort zurückgeben
                Return UtilTypen.NZ(dt.Rows(0)("DefaultAuswahl"), ButtonCommand1)
            Else
                ' Nicht zeigen
                Return -1
            End If
        Else
            ' Keine Einträge in der DB
            Return -1
        End If
    End Function

    ''' <summary>
    ''' For example, FormName "Kunden" and Tag "Loeschen" give "KKunden;Loeschen". A Nothing part
    ''' adds no text, because &amp; treats Nothing as an empty string.
    ''' </summary>
    Public Function GetRegKey() As String
        Return "K" & FormName & ";" & Tag
    End Function

    ''' <summary>
    ''' Minimal ICommand that wraps an action and an optional predicate. Without a predicate the
    ''' command is always executable. The parameterless Sub() lambdas used above reach the Action(Of
    ''' Object) parameter through VB's relaxed delegate conversion.
    ''' </summary>
    Private Class UiDelegateCommand
        Implements ICommand

        Private ReadOnly _canExexute As Predicate(Of Object)
        Private ReadOnly _Execute As Action(Of Object)

        Public Function CanExecute(parameter As Object) As Boolean Implements Windows.Input.ICommand.CanExecute
            If _canExexute Is Nothing Then
                Return True
            Else
                Return _canExexute(parameter)
            End If
        End Function

        Public Event CanExecuteChanged As EventHandler Implements Windows.Input.ICommand.CanExecuteChanged

        Public Sub Execute(parameter As Object) Implements Windows.Input.ICommand.Execute
            _Execute(parameter)
        End Sub

        ''' <summary>
        ''' CanExecuteChanged is raised only through this method.
        ''' </summary>
        Public Sub RaiseCanExecuteChanged()
            RaiseEvent CanExecuteChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub New(CanExecute As Predicate(Of Object), Execute As Action(Of Object))
            _canExexute = CanExecute
            _Execute = Execute
        End Sub

        Public Sub New(Execute As Action(Of Object))
            Me.New(Nothing, Execute)
        End Sub

    End Class

#Region "Propertychanged"
    ''' <summary>
    ''' Private and renamed so the Friend Sub PropertyChanged can use the plain name. WPF still
    ''' subscribes through the INotifyPropertyChanged interface this event implements.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#End Region

#Region "New"

    ''' <summary>
    ''' Initializes all three button slots first, then fills sample texts that make all three
    ''' buttons visible. ParentForm, FormName and Tag stay unset.
    ''' </summary>
    Public Sub New()
        For intI = 1 To 3
            strButtonText(intI) = ""
            intButtonVisibility(intI) = Visibility.Collapsed
        Next

        MeldungsText = "Ich bin ein Meldungstext." & vbNewLine & vbNewLine &
            "Unter Umständen kann ich sehr lang sein." & vbCr & "Neue zeile sollte auch gehen"
        FormCaption = "Form Caption"
        ButtonText1 = "Ok, mach ma"
        ButtonText2 = "Ne, mach net"
        ButtonText3 = "Bitte abbrechen"
    End Sub

    ''' <summary>
    ''' One-button form: the missing texts become "", which collapses buttons 2 and 3.
    ''' </summary>
    Public Sub New(AufgerufenVon As String, Tag As String, Form As EvrovanWpfMsgBox, Meldungstext As String, Caption As String,
      ButtonText1 As String)

        Me.New(AufgerufenVon, Tag, Form, Meldungstext, Caption, ButtonText1, "", "")

    End Sub

    Public Sub New(AufgerufenVon As String, Tag As String, Form As EvrovanWpfMsgBox, Meldungstext As String, Caption As String,
      ButtonText1 As String, ButtonText2 As String)

        Me.New(AufgerufenVon, Tag, Form, Meldungstext, Caption, ButtonText1, ButtonText2, "")

    End Sub

    ''' <summary>
    ''' Supplies no expander control, no delegates, an empty expander text and focus on button 1.
    ''' </summary>
    Public Sub New(AufgerufenVon As String, Tag As String, Form As EvrovanWpfMsgBox, Meldungstext As String, Caption As String,
      ButtonText1 As String, ButtonText2 As String, ButtonText3 As String)

        Me.New(AufgerufenVon, Tag, Form, Meldungstext, Caption, ButtonText1, ButtonText2, ButtonText3,
               Nothing, "", Nothing, Nothing, EvrovanWpfMsgBox.FocusedButton.Button1)

    End Sub

    ''' <summary>
    ''' The button texts are assigned before FocusedButton because its fallback reads the button
    ''' visibilities those setters produce.
    ''' </summary>
    Public Sub New(AufgerufenVon As String, Tag As String, Form As EvrovanWpfMsgBox, Meldungstext As String, Caption As String,
      ButtonText1 As String, ButtonText2 As String, ButtonText3 As String, InfoControl As System.Windows.Controls.Control,
      ExpanderText As String, ExcelExportSub As EvrovanWpfMsgBox.DelExcelExport, InZwischenablageSub As EvrovanWpfMsgBox.DelInZwischenablage, FocusedButton As EvrovanWpfMsgBox.FocusedButton)

        ParentForm = Form
        FormName = AufgerufenVon
        Me.Tag = Tag
        Me.MeldungsText = Meldungstext
        FormCaption = Caption

        ShowInExpanderGrid = InfoControl

        Me.ButtonText1 = ButtonText1
        Me.ButtonText2 = ButtonText2
        Me.ButtonText3 = ButtonText3

        ' Der Button Excel Export wird eingeblendet,
        ' wenn eine Funktion übergeben wird.
        ShowInExpanderGrid = InfoControl
        Me.ExpanderText = ExpanderText
        objDelegateExcelExport = ExcelExportSub

        ' Der Button "__In Zwischenablage" wird eingeblendet,
        ' wenn eine Funktion übergeben wird.
        objDelegateInZwischenablage = InZwischenablageSub

        Me.FocusedButton = FocusedButton

        ' The literal "FormName" disables remembering: the checkboxes become Hidden, which keeps
        ' their layout space, and no lookup happens. The comparison is case-insensitive under
        ' Option Compare Text.
        If AufgerufenVon = "FormName" Then
            AntwortBisProgrammendeSpeichernVisibility = Visibility.Hidden
            AntwortFuerImmerSpeichernVisibility = Visibility.Hidden
            AntwortFuerImmerAllePlaetzeSpeichernVisibility = Visibility.Hidden
        Else
            ' An ID of -1 skips every lookup, including the registry. A registry answer is
            ' therefore found only once a database row exists, which Save creates.
            Dim Id As Integer = GetId()
            If Not Id = -1 Then
                If Not SessionList(Id) Is Nothing Then
                    ' A session answer takes precedence over the database and registry answers.
                    Result = SessionList(Id).Result
                    Autoclose = True
                    Save()
                Else
                    Dim Antwort As Integer = GetAntwort(Id)
                    If Not Antwort = -1 Then
                        Result = Antwort
                        Autoclose = True
                        Save()
                        ' Only this database branch clears ParentForm after applying the answer.
                        ParentForm = Nothing
                    Else
                        ' The registry default of -1 and a stored 0 both count as "no answer". Any
                        ' other number becomes the Result.
                        Antwort = RegistryStr.GetSetting(RegistrySection.RegSectionMsgBox, GetRegKey, -1)
                        If Not Antwort = -1 And Not Antwort = 0 Then
                            Result = Antwort
                            Autoclose = True
                            Save()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

#End Region

End Class
