' Shows a modal message dialog whose icon, buttons, default button and "remember my answer"
' options are all decoded from one numeric style value. The constructor decodes that value and,
' when a caller name and tag are given, looks for an earlier answer in three places in order: the
' shared in-memory session array, the System_Dialog_Antworten database table, and a
' per-workstation registry key. If it finds one, it copies that answer into Result, sets AutoClose
' and closes the form. The shared Show overloads build the dialog, show it modally (the caller/tag
' overloads only when AutoClose is false) and return Result. When the dialog closes, FormClosed
' stores the chosen answer in whichever place the ticked checkbox selects, so later dialogs with
' the same caller and tag can reuse it.
Imports System.Data.SqlClient
Imports Quatero.Basis.Registry

Public Class EvrovanMsgBox


    ''' <summary>
    ''' Starts as EvrovanCancel, so closing the window without a button leaves Cancel in Result.
    ''' FormClosed never saves a Cancel answer.
    ''' </summary>
    Private m_Result As EvrovanMsgBoxResult = EvrovanMsgBoxResult.EvrovanCancel
    Private m_AufgerufenVon As String
    Private m_Tag As String
    Private m_ButtonYesText As String
    Private m_ButtonNoText As String
    Private m_MsgText As String
    ''' <summary>
    ''' These defaults stay in force whenever the matching decimal digit of the style value is zero
    ''' or is not one MsgBoxStyleSetzen recognises.
    ''' </summary>
    Private m_DefaultButton As EvrovanMsgBoxDefaultButton = EvrovanMsgBoxDefaultButton.EvrovanYes
    Private m_AutoClose As Boolean
    Private m_AnsichtOption As EvrovanMsgBoxAnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible
    Private m_SpeicherOption As EvrovanMsgBoxSpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlJaNeinSpeichern
    Private m_Picture As EvrovanMsgBoxPicture = EvrovanMsgBoxPicture.EvrovanInformation
    Private m_Button As EvrovanMsgBoxButton = EvrovanMsgBoxButton.ButtonOKOnly


    ''' <summary>
    ''' This array is shared by all instances for the life of the process and is indexed by the
    ''' database ID of the caller/tag row. It holds dialogs whose answer was kept "until program
    ''' end", in slots 0 to 9999.
    ''' </summary>
    Private Shared SessionList(9999) As EvrovanMsgBox


    ''' <summary>
    ''' The style is decoded first, because every later step reads the fields it sets. After that,
    ''' either a remembered answer closes the form at once, or the buttons and checkboxes are
    ''' arranged for display.
    ''' </summary>
    Public Sub New(ByVal MsgText As String, _
                    ByVal BoxStyle As EvrovanMsgBoxStyle, _
                    Optional ByVal ButtonYesText As String = "Yes", _
                    Optional ByVal ButtonNoText As String = "No", _
                    Optional ByVal Titel As String = "!!! Hinweis !!!", _
                    Optional ByVal AufgerufenVon As String = "FormName", _
                    Optional ByVal Tag As String = "Tag")

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        ' BitMaske prüfen, je nach Bit Nummer die Buttons einblenden
        MsgBoxStyleSetzen(BoxStyle)

        'Data aufrufendes Formular, Tag und MsgText an member übergeben
        m_AufgerufenVon = AufgerufenVon
        m_Tag = Tag
        m_ButtonYesText = ButtonYesText
        m_ButtonNoText = ButtonNoText
        m_MsgText = MsgText
        ' The message is traced only when the style carries the Protokoll flag. MsgBoxStyleSetzen
        ' strips that same flag before it decodes the digits.
        If BoxStyle >= EvrovanMsgBoxStyle.Protokoll Then Trace.WriteLine(MsgText)
        Me.LabelText.Text = MsgText
        DirectCast(Me, Form).Text = Titel

        ' m_Picture is already set by MsgBoxStyleSetzen at this point, so this selection must stay
        ' after that call.
        Select Case m_Picture
            Case EvrovanMsgBoxPicture.EvrovanInformation
                Me.PictureBox1.Image = My.Resources.info
            Case EvrovanMsgBoxPicture.EvrovanExclamation
                Me.PictureBox1.Image = My.Resources.Warning
            Case EvrovanMsgBoxPicture.EvrovanCritical
                Me.PictureBox1.Image = My.Resources.Fehler
        End Select

        'Bei Aufruf in Form Design Dialoge nicht speicherbar
        If AufgerufenVon = "FormName" Then
            chkBisProgrammende.Visible = False
            chkImmerMerken.Visible = False
            chkAlleArbeitsplätze.Visible = False

        Else  'Meldungen prüfen ob nicht mehr anzuzeigen.

            Dim Id As Integer
            ' A return of -1 means no database row exists yet for this caller and tag. In that
            ' case none of the three stores is consulted, not even the registry.
            Id = GetId()
            If Id <> -1 Then
                'Datensatz vorhanden
                If SessionList(Id) Is Nothing = False Then
                    Dim dlg As EvrovanMsgBox
                    dlg = SessionList(Id)
                    m_Result = dlg.Result
                    m_AutoClose = True
                    ' Closing inside the constructor happens before the form is ever shown. The
                    ' caller/tag Show overloads test AutoClose and skip ShowDialog.
                    Me.Close()
                    Exit Sub
                End If

                Dim antwort As Integer
                antwort = GetAntwort(Id)
                ' GetAntwort returns the stored result code only when the row is flagged as not to
                ' be shown again; otherwise it returns -1.
                If Not antwort = -1 Then
                    m_Result = antwort
                    m_AutoClose = True
                    Me.Close()
                    Exit Sub
                Else
                    'alle Maschinen Meldung prüfen
                    antwort = RegistryStr.GetSetting(RegistrySection.Dialogeinstellungen, GetRegKey(), -1)
                    ' A stored 0 is treated like a missing value, so only non-zero result codes
                    ' close the dialog.
                    If Not antwort = -1 And antwort <> 0 Then
                        m_Result = antwort
                        m_AutoClose = True
                        Me.Close()
                        Exit Sub
                    End If
                End If

            End If

        End If

        'Buttons einblenden 
        Select Case m_Button
            Case EvrovanMsgBoxButton.ButtonOKOnly
                btnOK.Visible = True
                btnOK.TabIndex = 0
            Case EvrovanMsgBoxButton.ButtonYesNo
                btnJa.Visible = True
                btnNein.Visible = True
                If m_DefaultButton = EvrovanMsgBoxDefaultButton.EvrovanYes Then
                    btnJa.TabIndex = 0
                    btnNein.TabIndex = 1
                ElseIf m_DefaultButton = EvrovanMsgBoxDefaultButton.EvrovanNo Then
                    btnJa.TabIndex = 1
                    btnNein.TabIndex = 0
                End If
            Case EvrovanMsgBoxButton.ButtonOKCustom
                Me.btnOK.Text = ButtonYesText
                btnOK.Visible = True
                btnOK.TabIndex = 0
            Case EvrovanMsgBoxButton.ButtonYesNoCustum
                Me.btnJa.Text = ButtonYesText
                Me.btnNein.Text = ButtonNoText
                btnJa.Visible = True
                btnNein.Visible = True
                If m_DefaultButton = EvrovanMsgBoxDefaultButton.EvrovanYes Then
                    btnJa.TabIndex = 0
                    btnNein.TabIndex = 1
                ElseIf m_DefaultButton = EvrovanMsgBoxDefaultButton.EvrovanNo Then
                    btnJa.TabIndex = 1
                    btnNein.TabIndex = 0
                End If
        End Select

        'AnsichtOption
        If AdminRecht() = False And m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible Then _
        m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeAndArbeitsplatzVisible
        Select Case m_AnsichtOption
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeAndArbeitsplatzVisible
                chkAlleArbeitsplätze.Visible = False
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeVisible
                chkImmerMerken.Visible = False
                chkAlleArbeitsplätze.Visible = False
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible

        End Select

    End Sub

    ''' <summary>
    ''' The resize runs on Load, once the constructor has fixed which checkboxes are visible.
    ''' </summary>
    Private Sub EvrovanMsgBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Größe anpassen
        SizeAnpassen()
    End Sub

    Private Sub EvrovanMsgBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        'Meldung speichern
        If chkBisProgrammende.Visible = True And m_Result <> EvrovanMsgBoxResult.EvrovanCancel Then
            ' The save option limits which answer may be remembered. JaSpeichern keeps only Yes,
            ' NeinSpeichern only No, and JaNeinSpeichern both. Because OK also yields Yes, an OK
            ' dialog with NeinSpeichern is never remembered.
            If m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlJaSpeichern And m_Result = EvrovanMsgBoxResult.EvrovanNo Then  'bug 802
                Exit Sub

            ElseIf m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlNeinSpeichern And m_Result = EvrovanMsgBoxResult.EvrovanYes Then 'Bug 802
                Exit Sub

            Else
                ' SatzAnlegen makes sure a row exists, so the GetId call below returns a real ID
                ' for all three storage paths.
                SatzAnlegen()
                Dim Id As Integer
                Id = GetId()

                ' The checks run in priority order: all workstations (database), then always on
                ' this machine (registry), then until program end (session array). Only the first
                ' ticked option is stored.
                If chkAlleArbeitsplätze.Checked = True And chkAlleArbeitsplätze.Visible = True Then
                    'Speicherung "Für alle Arbeitsplätze
                    SpeicherAntwort(Id)
                ElseIf chkImmerMerken.Checked = True Then
                    RegistryInt.SaveSetting(RegistrySection.Dialogeinstellungen, GetRegKey(), CInt(m_Result))
                ElseIf chkBisProgrammende.Checked = True Then
                    ' The dialog instance itself is kept, and later constructors read its Result.
                    SessionList(Id) = Me
                End If

            End If

        End If


    End Sub

    'alternative zu dlg.ShowDialog
    Public Shared Shadows Function Show(ByVal MsgText As String, Optional ByVal BoxStyle As EvrovanMsgBoxStyle = EvrovanMsgBoxStyle.ButtonOKOnly) As EvrovanMsgBoxResult
        ' This overload uses the default caller name, so no lookup happens and the dialog is
        ' always shown. Shadows hides the inherited Form.Show.
        Dim dialog As New EvrovanMsgBox(MsgText, BoxStyle)
        dialog.ShowDialog()
        Return dialog.Result

    End Function

    Public Shared Shadows Function Show(ByVal MsgText As String, ByVal BoxStyle As EvrovanMsgBoxStyle, ByVal Titel As String) As EvrovanMsgBoxResult
        Dim dialog As New EvrovanMsgBox(MsgText, BoxStyle, ButtonYesText:="Yes", ButtonNoText:="No", Titel:=Titel)
        dialog.ShowDialog()
        Return dialog.Result

    End Function

    Public Shared Shadows Function Show(ByVal MsgText As String, ByVal BoxStyle As EvrovanMsgBoxStyle, ByVal ButtonYesText As String, _
                                        ByVal ButtonNoText As String) As EvrovanMsgBoxResult
        Dim dialog As New EvrovanMsgBox(MsgText, BoxStyle, ButtonYesText:=ButtonYesText, ButtonNoText:=ButtonNoText)
        dialog.ShowDialog()
        Return dialog.Result

    End Function

    Public Shared Shadows Function Show(ByVal MsgText As String, _
                                        ByVal BoxStyle As EvrovanMsgBoxStyle, _
                                        ByVal ButtonYesText As String, _
                                        ByVal ButtonNoText As String, _
                                        ByVal Titel As String) As EvrovanMsgBoxResult


        Dim dialog As New EvrovanMsgBox(MsgText, BoxStyle, ButtonYesText, ButtonNoText, Titel)
        dialog.ShowDialog()
        Return dialog.Result

    End Function

    Public Shared Shadows Function Show(ByVal MsgText As String, _
                                        ByVal BoxStyle As EvrovanMsgBoxStyle, _
                                        ByVal ButtonYesText As String, _
                                        ByVal ButtonNoText As String, _
                                        ByVal AufgerufenVon As String, _
                                        ByVal Tag As String) As EvrovanMsgBoxResult

        ' This is the first overload that passes a caller name and tag, so the constructor may
        ' already have closed the dialog with a remembered answer.
        Dim dialog As New EvrovanMsgBox(MsgText, BoxStyle, ButtonYesText:=ButtonYesText, ButtonNoText:=ButtonNoText, AufgerufenVon:=AufgerufenVon, Tag:=Tag)

        ' When AutoClose is set, ShowDialog is skipped and Result already holds the remembered
        ' answer.
        If dialog.AutoClose = False Then
            dialog.ShowDialog()

        End If

        Return dialog.Result

    End Function

    Public Shared Shadows Function Show(ByVal MsgText As String, _
                                        ByVal BoxStyle As EvrovanMsgBoxStyle, _
                                        ByVal ButtonYesText As String, _
                                        ByVal ButtonNoText As String, _
                                        ByVal AufgerufenVon As String, _
                                        ByVal Tag As String, _
                                        ByVal Titel As String) As EvrovanMsgBoxResult


        Dim dialog As New EvrovanMsgBox(MsgText, BoxStyle, ButtonYesText:=ButtonYesText, ButtonNoText:=ButtonNoText, AufgerufenVon:=AufgerufenVon, Tag:=Tag, Titel:=Titel)
        If dialog.AutoClose = False Then
            dialog.ShowDialog()
        End If
        Return dialog.Result

    End Function


    ''' <summary>
    ''' A row is inserted only when none exists for this caller and tag. It starts with
    ''' MeldungNichtMehrZeigen = 0, so the row alone does not suppress the dialog; SpeicherAntwort
    ''' sets that flag later. The message and button texts are stored along with the row.
    ''' </summary>
    Private Sub SatzAnlegen()
        'neuer Id prüfen
        If GetId() = -1 Then

            Dim SQLStr As String
            Dim SqlCmd As New SqlCommand

            'Satz anlegen
            SQLStr = "INSERT INTO System_Dialog_Antworten (ID, MeldungNichtMehrZeigen, DefaultAuswahl, ParentForm, FormTag, Meldungstext, JaText, NeinText) " & _
                            " VALUES(@ID, @MeldungNicht, @DefaultAuswahl, @ParentForm, @FormTag, @Meldungstext, @JaText, @NeinText)"
            SqlCmd.Connection = DbConnect.SqlConnector.GetSqlCon()
            SqlCmd.CommandText = SQLStr

            ' The ID comes from GetNextId rather than from the database. For example, with a
            ' current maximum of 41 the new row gets 42.
            SqlCmd.Parameters.AddWithValue("@ID", GetNextId)
            SqlCmd.Parameters.AddWithValue("@MeldungNicht", 0)
            SqlCmd.Parameters.AddWithValue("@DefaultAuswahl", 0)
            SqlCmd.Parameters.AddWithValue("@ParentForm", m_AufgerufenVon)
            SqlCmd.Parameters.AddWithValue("@FormTag", m_Tag)
            SqlCmd.Parameters.AddWithValue("@Meldungstext", m_MsgText)
            SqlCmd.Parameters.AddWithValue("@JaText", m_ButtonYesText)
            SqlCmd.Parameters.AddWithValue("@NeinText", m_ButtonNoText)

            SqlCmd.ExecuteNonQuery()

        End If
    End Sub

    ''' <summary>
    ''' Returns MAX(ID) + 1. On an empty table MAX yields NULL, NZ turns it into 0, and the result
    ''' is 1.
    ''' </summary>
    Private Function GetNextId() As Integer

        Dim ds As DataTable
        Dim sqlstr As String
        sqlstr = "SELECT MAX(ID) As NeueId FROM System_Dialog_Antworten"

        ds = DbConnect.SqlConnector.GetData(sqlstr)

        If ds.Rows.Count > 0 Then
            Return Datentypen.UtilString.NZ(ds.Rows(0)("NeueId"), 0) + 1
        Else
            Return 1
        End If

    End Function

    ''' <summary>
    ''' Single quotes in the caller name and tag are doubled so they stay inside the SQL string
    ''' literals. Only the first matching row is used, and a NULL ID also yields -1.
    ''' </summary>
    Private Function GetId() As Integer

        Dim ds As DataTable
        Dim sqlstr As String
        sqlstr = "SELECT ID FROM System_Dialog_Antworten " & _
                        "WHERE ParentForm='" & Replace(m_AufgerufenVon, "'", "''") & "'" & _
                        " AND FormTag='" & Replace(m_Tag, "'", "''") & "'"

        ds = DbConnect.SqlConnector.GetData(sqlstr)

        If ds.Rows.Count > 0 Then
            Return Datentypen.UtilString.NZ(ds.Rows(0)("ID"), -1)
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' Sets the "do not show again" flag and stores the result code. GetAntwort reads both back on
    ''' any workstation that uses the same database.
    ''' </summary>
    Private Sub SpeicherAntwort(ByVal Id As Integer)
        Dim sqlstr As String
        Dim sqlcmd As New SqlCommand

        sqlstr = "UPDATE System_Dialog_Antworten " & _
                    "SET MeldungNichtMehrZeigen=@NichtMelden, DefaultAuswahl=@DefaultAuswahl " & _
                    "WHERE ID=@Id"

        sqlcmd.Connection = DbConnect.SqlConnector.GetSqlCon
        sqlcmd.CommandText = sqlstr
        sqlcmd.Parameters.AddWithValue("@NichtMelden", 1)
        ' m_Result holds the integer result code. GetAntwort returns this same value, and the
        ' constructor then assigns it straight to m_Result.
        sqlcmd.Parameters.AddWithValue("@DefaultAuswahl", m_Result)
        sqlcmd.Parameters.AddWithValue("@Id", Id)

        sqlcmd.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' If the flag column is NULL, it counts as False and the method returns -1. If DefaultAuswahl
    ''' is NULL, the decoded default button value (0 or 1) is returned instead.
    ''' </summary>
    Private Function GetAntwort(ByVal Id As Integer) As Integer
        'gibt EvrovanMsgBoxResult.XXX zurück oder -1 wenn nicht auf >Nicht mehr Anzeigen<
        Dim sqlstr As String
        Dim ds As DataTable
        sqlstr = "SELECT MeldungNichtMehrZeigen, DefaultAuswahl" & _
                    " FROM  System_Dialog_Antworten WHERE ID=" & Id
        ds = DbConnect.SqlConnector.GetData(sqlstr)

        If ds.Rows.Count > 0 Then
            If Datentypen.UtilString.NZ(ds.Rows(0)("MeldungNichtMehrZeigen"), False) = True Then
                Return Datentypen.UtilString.NZ(ds.Rows(0)("DefaultAuswahl"), m_DefaultButton)

            Else
                Return -1
            End If
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Each hidden checkbox row frees 25 pixels. The remaining checkboxes move up by the total and
    ''' the form shrinks by the same amount. For example, EvrovanOptionProgendeVisible hides two
    ''' rows, so it moves and shrinks by 50.
    ''' </summary>
    Private Sub SizeAnpassen()

        Dim moved As Integer

        Select Case m_AnsichtOption
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeAndArbeitsplatzVisible
                moved = moved + 25
                Me.chkAlleArbeitsplätze.Top -= moved
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeVisible
                moved = moved + 50
                Me.chkImmerMerken.Top -= moved
                Me.chkAlleArbeitsplätze.Top -= moved
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible
                ' In the all-options case, the rows are removed only when chkBisProgrammende is
                ' hidden, which is the no-caller-name case. Then all three rows go, for 75 pixels.
                If Not chkBisProgrammende.Visible Then
                    moved = moved + 75
                    Me.chkAlleArbeitsplätze.Top -= moved
                    Me.chkImmerMerken.Top -= moved
                    Me.chkBisProgrammende.Top -= moved
                End If
        End Select

        Me.Height -= moved

    End Sub

    ''' <summary>
    ''' Decodes the style value as decimal digits. Ten-thousands set the picture (1 info, 2
    ''' exclamation, 3 critical), thousands the default button (1 Yes, 2 No), and hundreds the view
    ''' option (1 program end only, 2 plus this workstation, 3 all). Tens set the save option (1 Yes
    ''' only, 2 No only, 3 both), and units the button layout (0 OK, 1 Yes/No, 2 custom OK, 4 custom
    ''' Yes/No). For example, 21314 gives exclamation, Yes default, all options, save Yes only,
    ''' custom Yes/No.
    ''' </summary>
    Private Sub MsgBoxStyleSetzen(ByVal BoxStyle As EvrovanMsgBoxStyle)
        Dim rest, ck As Integer
        Dim num As Double

        rest = CType(BoxStyle, Integer)
        ' The Protokoll flag is removed once so that it does not disturb the digit arithmetic
        ' below.
        If rest >= EvrovanMsgBoxStyle.Protokoll Then rest -= EvrovanMsgBoxStyle.Protokoll

        ' Bis zum 4 stelligen Wert 10000
        num = rest / 10000
        ' Each block takes the leading digit with Floor and subtracts its value, even when that
        ' digit maps to nothing. In the example, 21314 becomes 1314 after this block.
        If num >= 1 Then
            ck = CInt(Math.Floor(num) * 10000)
            If ck = 10000 Then
                m_Picture = EvrovanMsgBoxPicture.EvrovanInformation
            ElseIf ck = 20000 Then
                m_Picture = EvrovanMsgBoxPicture.EvrovanExclamation
            ElseIf ck = 30000 Then
                m_Picture = EvrovanMsgBoxPicture.EvrovanCritical
            End If
            rest = rest - ck
        End If

        ' Bis zum 3 stelligen Wert 1000
        num = rest / 1000
        If num >= 1 Then
            ck = CInt(Math.Floor(num) * 1000)
            If ck = 1000 Then
                m_DefaultButton = EvrovanMsgBoxDefaultButton.EvrovanYes
            ElseIf ck = 2000 Then
                m_DefaultButton = EvrovanMsgBoxDefaultButton.EvrovanNo
            End If
            rest = rest - ck
        End If

        'Bis zum 2 stelligen Wert 100
        num = rest / 100
        If num >= 1 Then
            ck = CInt(Math.Floor(num) * 100)

            If ck = 100 Then
                m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeVisible
            ElseIf ck = 200 Then
                m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeAndArbeitsplatzVisible
            ElseIf ck = 300 Then
                m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible
            End If
            rest = rest - ck
        End If


        num = rest / 10
        If num >= 1 Then
            ck = CInt(Math.Floor(num) * 10)

            If ck = 30 Then
                m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlJaNeinSpeichern
            ElseIf ck = 10 Then
                m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlJaSpeichern
            ElseIf ck = 20 Then
                m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlNeinSpeichern
            End If
            rest = rest - ck
        End If


        ' A units value of 3 or above 4 matches no case, so m_Button keeps its OKOnly default.
        If rest = 0 Then
            m_Button = EvrovanMsgBoxButton.ButtonOKOnly
        ElseIf rest = 2 Then
            m_Button = EvrovanMsgBoxButton.ButtonOKCustom
        ElseIf rest = 1 Then
            m_Button = EvrovanMsgBoxButton.ButtonYesNo
        ElseIf rest = 4 Then
            m_Button = EvrovanMsgBoxButton.ButtonYesNoCustum
        End If

    End Sub

    Private Sub btnJa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJa.Click
        m_Result = EvrovanMsgBoxResult.EvrovanYes
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK reports the same result as Yes, so callers and the save options cannot tell the two
        ' apart.
        m_Result = EvrovanMsgBoxResult.EvrovanYes
        Me.Close()
    End Sub

    Private Sub btnNein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNein.Click
        m_Result = EvrovanMsgBoxResult.EvrovanNo
        Me.Close()
    End Sub

    ''' <summary>
    ''' The all-workstations box appears only after "always remember" is ticked, and only for admins
    ''' in the all-options view. Ticking "always remember" also clears and disables "until program
    ''' end", so those two cannot be combined.
    ''' </summary>
    Private Sub chkImmerMerken_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImmerMerken.CheckedChanged

        If m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible AndAlso AdminRecht() Then _
        Me.chkAlleArbeitsplätze.Visible = Me.chkImmerMerken.Checked

        If Me.chkImmerMerken.Checked = True Then
            Me.chkBisProgrammende.Enabled = False
            Me.chkBisProgrammende.Checked = False
        Else
            Me.chkBisProgrammende.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Builds the registry value name from caller and tag. For example, caller "FormA" and tag
    ''' "Delete" give "KFormA;Delete".
    ''' </summary>
    Private Function GetRegKey() As String

        Return "K" & m_AufgerufenVon & ";" & m_Tag

    End Function

    ''' <summary>
    ''' With no hosting application object, the user counts as admin. Otherwise the result of
    ''' running "Admin" in that application decides, and any exception counts as no admin rights.
    ''' </summary>
    Private Function AdminRecht() As Boolean
        Dim erg As Boolean

        If UtilForm.AccessApplication Is Nothing Then
            erg = True
        Else
            Try
                erg = UtilForm.AccessApplication.Run("Admin")
            Catch ex As Exception
                Debug.Print("#ZugriffRecht.AdminRecht# " & ex.Message)
                erg = False
            End Try
        End If

        Return erg

    End Function

    Public ReadOnly Property Result() As EvrovanMsgBoxResult
        Get
            Return m_Result
        End Get
    End Property

    ''' <summary>
    ''' True when the constructor closed the dialog with a remembered answer, so the Show overloads
    ''' know not to display it.
    ''' </summary>
    Public ReadOnly Property AutoClose() As Boolean
        Get
            Return m_AutoClose
        End Get
    End Property

    ''' <summary>
    ''' The numeric values of these enums are not the style digits. MsgBoxStyleSetzen maps each
    ''' digit to a member explicitly.
    ''' </summary>
    Private Enum EvrovanMsgBoxAnsichtOption As Integer
        EvrovanOptionProgendeVisible = 0
        EvrovanOptionProgendeAndArbeitsplatzVisible = 1
        EvrovanOptionAlleVisible = 2
    End Enum

    Private Enum EvrovanMsgBoxButton As Integer
        ButtonOKOnly = 0
        ButtonYesNo = 1
        ButtonOKCustom = 2
        ButtonYesNoCustum = 4
    End Enum

    ''' <summary>
    ''' These 0/1 values are also what GetAntwort falls back to when DefaultAuswahl is NULL.
    ''' </summary>
    Private Enum EvrovanMsgBoxDefaultButton As Integer
        EvrovanNo = 0
        EvrovanYes = 1
    End Enum

    Private Enum EvrovanMsgBoxPicture As Integer
        EvrovanInformation = 0
        EvrovanExclamation = 1
        EvrovanCritical = 2
    End Enum

    Private Enum EvrovanMsgBoxSpeicherOption As Integer
        EvrovanAuswahlJaSpeichern = 0
        EvrovanAuswahlJaNeinSpeichern = 1
        EvrovanAuswahlNeinSpeichern = 2
    End Enum

End Class
