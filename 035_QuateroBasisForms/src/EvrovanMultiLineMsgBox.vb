' Shows a modal multi-line message box whose picture, default button, checkbox set, save rule and
' buttons are all packed as decimal digits into one style value. It can also remember the user's
' answer, so that a later call with the same caller name and tag returns that answer without
' showing the dialog. The shared Show functions create the form. The constructor decodes the
' style, then looks for a remembered answer in SessionList, then the System_Dialog_Antworten
' table, then the registry, and sets AutoClose when it finds one. On closing, the ticked checkbox
' decides where the answer goes: the database row, the registry, or SessionList for the rest of
' the program run.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank
''' <summary>
''' The form instance is both the dialog and the record kept in SessionList, so its Result must stay
''' readable after it has closed.
''' </summary>
Public Class EvrovanMultiLineMsgBox

    ''' <summary>
    ''' Parameter defaults matter here: leaving AufgerufenVon at "FormName" switches off every
    ''' stored-answer lookup and hides all three checkboxes.
    ''' </summary>
    Public Sub New(ByVal MsgText As String, ByVal BoxStyle As EvrovanMsgBoxStyle, Optional ByVal ButtonYesText As String = "Yes", Optional ByVal ButtonNoText As String = "No", Optional ByVal Titel As String = "!!! Hinweis !!!", Optional ByVal AufgerufenVon As String = "FormName", Optional ByVal Tag As String = "Tag")

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        MsgBoxStyleSetzen(BoxStyle)

        ' Caller name and tag must be stored before GetId and GetRegKey run below, because
        ' together they identify this dialog in the database, the registry and SessionList.
        m_AufgerufenVon = AufgerufenVon
        m_Tag = Tag

        m_ButtonYesText = ButtonYesText
        m_ButtonNoText = ButtonNoText
        m_MsgText = MsgText


        rtbMsg.Text = MsgText
        MyBase.Text = Titel

        ' m_Picture was set by MsgBoxStyleSetzen, which has to run before this point; a
        ' ten-thousands digit of 0 or above 3 keeps the Information default.
        Select Case m_Picture
            Case EvrovanMsgBoxPicture.EvrovanInformation
                PictureBox1.Image = My.Resources.info
            Case EvrovanMsgBoxPicture.EvrovanExclamation
                PictureBox1.Image = My.Resources.Warning
            Case EvrovanMsgBoxPicture.EvrovanCritical
                PictureBox1.Image = My.Resources.Fehler
        End Select

        Dim id As Integer
        If AufgerufenVon = "FormName" Then
            chkBisProgrammende.Visible = False
            chkImmerMerken.Visible = False
            chkAlleArbeitsplätze.Visible = False
        Else

            ' Remembered answers are looked up only when a database row for this caller and tag
            ' already exists; with id -1 the registry is not read either, even if it holds a
            ' value.
            id = GetId()
            If id <> -1 Then
                ' A form kept here by an earlier FormClosed supplies its Result for the rest of
                ' the run; AutoClose then tells the Show overloads to skip ShowDialog.
                If Not SessionList(id) Is Nothing Then
                    m_Result = SessionList(id).Result
                    m_AutoClose = True
                    MyBase.Close()
                    Exit Sub
                Else
                    Dim SpeicherId As Integer
                    ' GetAntwort returns the stored DefaultAuswahl only when the row is flagged
                    ' MeldungNichtMehrZeigen, otherwise -1.
                    SpeicherId = GetAntwort(id)
                    If SpeicherId <> -1 Then
                        m_Result = SpeicherId
                        m_AutoClose = True
                        MyBase.Close()
                        Exit Sub
                    End If

                    ' The registry key comes from GetRegKey, built from the same caller name and
                    ' tag; -1 is returned when nothing is stored, and a stored 0 is also treated
                    ' as no answer.
                    SpeicherId = CInt(RegistryStr.GetSetting(RegistrySection.DialogAnswers, GetRegKey, -1))
                    If SpeicherId <> -1 And SpeicherId <> 0 Then
                        m_Result = SpeicherId
                        m_AutoClose = True
                        MyBase.Close()
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' The button given TabIndex 0 comes first in tab order, which is how m_DefaultButton takes
        ' effect for the Yes/No variants.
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
            ' For the custom OK variant the OK button shows ButtonYesText, and ButtonNoText goes
            ' unused.
            Case EvrovanMsgBoxButton.ButtonOKCustom
                btnOK.Text = ButtonYesText
                btnOK.Visible = True
                btnOK.TabIndex = 0
            Case EvrovanMsgBoxButton.ButtonYesNoCustum
                btnJa.Text = ButtonYesText
                btnNein.Text = ButtonNoText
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

        ' Users without admin rights never get the all-workstations checkbox, so the full view is
        ' reduced to the session and registry options.
        If AdminRecht = False And m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible Then
            m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeAndArbeitsplatzVisible
        End If
        ' Checkboxes are only hidden here, never shown, so after the FormName branch above all
        ' three stay hidden whatever the view option is.
        Select Case m_AnsichtOption
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeAndArbeitsplatzVisible
                chkAlleArbeitsplätze.Visible = False
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeVisible
                chkImmerMerken.Visible = False
                chkAlleArbeitsplätze.Visible = False
        End Select

    End Sub

    Private Sub EvrovanMultiLineMsgBox_Load( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Saving happens only when the session checkbox is visible, meaning a caller name was given,
    ''' and a button set the result; closing the window any other way leaves m_Result at
    ''' EvrovanCancel, so nothing is stored.
    ''' </summary>
    Private Sub EvrovanMultiLineMsgBox_FormClosed( _
        ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If chkBisProgrammende.Visible And Not m_Result = EvrovanMsgBoxResult.EvrovanCancel Then
            ' With EvrovanAuswahlJaSpeichern only a Yes answer is remembered, and with
            ' EvrovanAuswahlNeinSpeichern only a No; EvrovanAuswahlJaNeinSpeichern lets both
            ' through.
            If m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlJaSpeichern And _
                            m_Result = EvrovanMsgBoxResult.EvrovanNo Then
                Exit Sub
            End If

            If m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlNeinSpeichern And _
                            m_Result = EvrovanMsgBoxResult.EvrovanYes Then
                Exit Sub
            End If

            ' SatzAnlegen makes sure a row exists for this caller and tag, so GetId returns a real
            ' ID here; the row also lets the constructor's lookups run on the next call.
            SatzAnlegen()
            Dim id As Integer = GetId()
            ' Only one store is written, by priority: the database, which also needs its checkbox
            ' visible, then the registry, then SessionList. With nothing ticked, only the empty
            ' row from SatzAnlegen remains.
            If chkAlleArbeitsplätze.Checked And chkAlleArbeitsplätze.Visible Then
                SpeicherAntwort(id)
            ElseIf chkImmerMerken.Checked Then
                RegistryInt.SaveSetting(RegistrySection.DialogAnswers, GetRegKey, CInt(m_Result))
            ElseIf chkBisProgrammende.Checked Then
                ' The form itself is kept, and the constructor reads its Result back on the next
                ' call with this caller and tag.
                SessionList(id) = Me
            End If
        End If
    End Sub


    Private Sub btnJa_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnJa.Click
        m_Result = EvrovanMsgBoxResult.EvrovanYes
        MyBase.Close()
    End Sub

    Private Sub btnOK_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK reports EvrovanYes, the same result as the Yes button, so stored answers cannot tell
        ' the two apart.
        m_Result = EvrovanMsgBoxResult.EvrovanYes
        MyBase.Close()
    End Sub

    Private Sub btnNein_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnNein.Click
        m_Result = EvrovanMsgBoxResult.EvrovanNo
        MyBase.Close()
    End Sub

    Private Sub chkImmerMerken_CheckedChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles chkImmerMerken.CheckedChanged
        ' In the full view, admins see the all-workstations checkbox only while the registry
        ' option is ticked, so it acts as an extension of that option.
        If m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible Then
            If AdminRecht() Then
                chkAlleArbeitsplätze.Visible = chkImmerMerken.Checked
            End If
        End If
        ' Session-only remembering is unticked and locked while the registry option is ticked,
        ' matching FormClosed, which prefers the registry over SessionList anyway.
        If chkImmerMerken.Checked Then
            chkBisProgrammende.Enabled = False
            chkBisProgrammende.Checked = False
        Else
            chkBisProgrammende.Enabled = True
        End If
    End Sub

#Region "Anzeige"

    ''' <summary>
    ''' Shared by all instances for the program run and indexed by the row ID from
    ''' System_Dialog_Antworten, covering IDs 0 to 9999; a filled slot means the answer holds until
    ''' the program ends.
    ''' </summary>
    Private Shared SessionList(9999) As EvrovanMultiLineMsgBox

#Region "Show"

    ''' <summary>
    ''' The overloads without AufgerufenVon always show the dialog, because the default caller name
    ''' disables every stored-answer lookup.
    ''' </summary>
    Public Overloads Shared Function Show(ByVal MsgText As String, ByVal BoxStyle As EvrovanMsgBoxStyle) As EvrovanMsgBoxResult
        Dim Msg As New EvrovanMultiLineMsgBox(MsgText, BoxStyle)
        Msg.ShowDialog()
        Return Msg.Result
    End Function


    Public Overloads Shared Function Show(ByVal MsgText As String, ByVal BoxStyle As EvrovanMsgBoxStyle, ByVal Titel As String) As EvrovanMsgBoxResult
        Dim Msg As New EvrovanMultiLineMsgBox(MsgText, BoxStyle, "Yes", "No", Titel)
        Msg.ShowDialog()
        Return Msg.Result
    End Function

    Public Overloads Shared Function Show( _
                        ByVal MsgText As String, _
                        ByVal BoxStyle As EvrovanMsgBoxStyle, _
                        ByVal ButtonYesText As String, _
                        ByVal ButtonNoText As String _
                        ) As EvrovanMsgBoxResult

        Dim Msg As New EvrovanMultiLineMsgBox(MsgText, BoxStyle, ButtonYesText, ButtonNoText)
        Msg.ShowDialog()
        Return Msg.Result
    End Function

    Public Overloads Shared Function Show( _
                    ByVal MsgText As String, _
                    ByVal BoxStyle As EvrovanMsgBoxStyle, _
                    ByVal ButtonYesText As String, _
                    ByVal ButtonNoText As String, _
                    ByVal Titel As String _
                    ) As EvrovanMsgBoxResult

        Dim Msg As New EvrovanMultiLineMsgBox(MsgText, BoxStyle, ButtonYesText, ButtonNoText, Titel)
        Msg.ShowDialog()
        Return Msg.Result
    End Function


    Public Overloads Shared Function Show( _
                    ByVal MsgText As String, _
                    ByVal BoxStyle As EvrovanMsgBoxStyle, _
                    ByVal ButtonYesText As String, _
                    ByVal ButtonNoText As String, _
                    ByVal AufgerufenVon As String, _
                    ByVal Tag As String _
                    ) As EvrovanMsgBoxResult

        ' The skipped Titel argument falls back to the constructor's default title.
        Dim Msg As New EvrovanMultiLineMsgBox(MsgText, BoxStyle, ButtonYesText, ButtonNoText, , AufgerufenVon, Tag)

        ' When the constructor has already found a remembered answer, the dialog is never shown
        ' and that answer is returned directly.
        If Msg.AutoClose = False Then
            Msg.ShowDialog()
        End If

        Return Msg.Result
    End Function

    Public Overloads Shared Function Show( _
                        ByVal MsgText As String, _
                        ByVal BoxStyle As EvrovanMsgBoxStyle, _
                        ByVal ButtonYesText As String, _
                        ByVal ButtonNoText As String, _
                        ByVal AufgerufenVon As String, _
                        ByVal Tag As String, _
                        ByVal Titel As String _
                        ) As EvrovanMsgBoxResult

        Dim Msg As New EvrovanMultiLineMsgBox(MsgText, BoxStyle, ButtonYesText, ButtonNoText, Titel, AufgerufenVon, Tag)

        If Msg.AutoClose = False Then
            Msg.ShowDialog()
        End If

        Return Msg.Result

    End Function
#End Region


#End Region


#Region "Speichern und Lesen"
    ''' <summary>
    ''' Inserts a row only if GetId finds none. It writes MeldungNichtMehrZeigen and DefaultAuswahl
    ''' as 0, so a new row alone never makes GetAntwort return an answer, and it stores the message
    ''' and button texts with it.
    ''' </summary>
    Private Sub SatzAnlegen()
        Dim id As Integer = GetId()
        Dim Insert As SqlClient.SqlCommand
        If id = -1 Then
            Insert = New SqlClient.SqlCommand
            Insert.Connection = DbConnect.SqlConnector.GetSqlCon
            Insert.CommandText = "INSERT INTO System_Dialog_Antworten (ID, MeldungNichtMehrZeigen, DefaultAuswahl, ParentForm, FormTag, Meldungstext, JaText, NeinText) " & _
            " VALUES(@ID, @MeldungNicht, @DefaultAuswahl, @ParentForm, @FormTag, @Meldungstext, @JaText, @NeinText)"
            Insert.Parameters.AddWithValue("@ID", GetNextId())
            Insert.Parameters.AddWithValue("@MeldungNicht", 0)
            Insert.Parameters.AddWithValue("@DefaultAuswahl", 0)
            Insert.Parameters.AddWithValue("@ParentForm", m_AufgerufenVon)
            Insert.Parameters.AddWithValue("@FormTag", m_Tag)
            Insert.Parameters.AddWithValue("@Meldungstext", m_MsgText)
            Insert.Parameters.AddWithValue("@JaText", m_ButtonYesText)
            Insert.Parameters.AddWithValue("@NeinText", m_ButtonNoText)
            Insert.ExecuteNonQuery()
        End If
    End Sub

    Private Function GetNextId() As Integer
        Dim Table As DataTable
        ' MAX(ID) yields one row even on an empty table, holding NULL, which NZ turns into 0, so
        ' the first ID is 1; with a highest ID of 41 the next one is 42.
        Table = DbConnect.SqlConnector.GetData("SELECT MAX(ID) As NeueId FROM System_Dialog_Antworten")
        If Table.Rows.Count > 0 Then
            Return CDbl(UtilString.NZ(Table.Rows(0)("NeueId"), 0)) + 1
        Else
            Return 1
        End If
    End Function


    ''' <summary>
    ''' Matches on caller name and tag; a Nothing value is sent as an empty string, and when several
    ''' rows match, the first row returned gives the ID.
    ''' </summary>
    Private Function GetId() As Integer
        Dim Table As New DataTable
        Dim Abfrage As New SqlClient.SqlCommand
        Abfrage.Connection = DbConnect.SqlConnector.GetSqlCon
        Abfrage.CommandText = "SELECT ID FROM System_Dialog_Antworten WHERE " & _
            "ParentForm=@ParentForm AND " & _
            "FormTag=@FormTag"
        Abfrage.Parameters.AddWithValue("@ParentForm", If(m_AufgerufenVon, ""))
        Abfrage.Parameters.AddWithValue("@FormTag", If(m_Tag, ""))
        Dim Adapter As New SqlClient.SqlDataAdapter(Abfrage)
        Adapter.Fill(Table)
        If Table.Rows.Count > 0 Then
            Return UtilString.NZ(Table.Rows(0)("ID"), -1)
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Flags the row so that GetAntwort returns m_Result from then on, on every workstation that
    ''' reads this table.
    ''' </summary>
    Private Sub SpeicherAntwort(ByVal Id As Integer)

        Dim Insert As New SqlClient.SqlCommand
        Insert.Connection = DbConnect.SqlConnector.GetSqlCon
        Insert.CommandText = "UPDATE System_Dialog_Antworten SET MeldungNichtMehrZeigen=@NichtMelden, DefaultAuswahl=@DefaultAuswahl WHERE ID=@Id"

        Insert.Parameters.AddWithValue("@NichtMelden", 1)
        Insert.Parameters.AddWithValue("@DefaultAuswahl", m_Result)
        Insert.Parameters.AddWithValue("@Id", Id)

        Insert.ExecuteNonQuery()

    End Sub

    Private Function GetAntwort(ByVal Id As Integer) As Integer
        Dim Table As DataTable
        ' Id is an Integer, so the concatenated WHERE clause only ever contains a number.
        Table = DbConnect.SqlConnector.GetData( _
            "SELECT MeldungNichtMehrZeigen, DefaultAuswahl " & _
            "FROM  System_Dialog_Antworten " & _
            "WHERE ID=" & Id _
            )
        If Table.Rows.Count > 0 Then
            If UtilString.NZ(Table.Rows(0)("MeldungNichtMehrZeigen"), False) Then
                ' If DefaultAuswahl is NULL, the current m_DefaultButton is returned as its
                ' number: 0 for EvrovanNo, 1 for EvrovanYes.
                Return UtilString.NZ(Table.Rows(0)("DefaultAuswahl"), m_DefaultButton)
            Else
                Return -1
            End If
        Else
            Return -1
        End If
    End Function
#End Region

    ''' <summary>
    ''' Moves the remaining checkboxes up 25 per hidden one and shrinks the form by the same amount.
    ''' The shift is 25 when only the all-workstations box is hidden and 50 when two are hidden. In
    ''' the full view it is 75, but only when the session box is hidden.
    ''' </summary>
    Private Sub SizeAnpassen()
        Dim i As Integer
        Select Case m_AnsichtOption
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeAndArbeitsplatzVisible
                i += 25
                chkAlleArbeitsplätze.Top -= i
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeVisible
                i += 50
                chkImmerMerken.Top -= i
                chkAlleArbeitsplätze.Top -= i
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible
                If Not chkBisProgrammende.Visible Then

                    i += 75
                    chkAlleArbeitsplätze.Top -= i
                    chkImmerMerken.Top -= i
                    chkBisProgrammende.Top -= i
                End If
        End Select
        Me.Height -= i
    End Sub


    ''' <summary>
    ''' Peels off one decimal digit per setting, from ten-thousands down to units, and digits not
    ''' listed keep the field defaults. For example 21301 gives Exclamation, then default Yes, then
    ''' the full view, leaves tens at 0 so both answers are remembered, and gets units 1 for YesNo.
    ''' A units digit of 3 or 5 to 9 keeps ButtonOKOnly.
    ''' </summary>
    Private Sub MsgBoxStyleSetzen(ByVal BoxStyle As EvrovanMsgBoxStyle)
        Dim intTemp As Integer = CInt(BoxStyle)
        Dim Div As Double
        Div = CDbl(intTemp) / 10000
        If Div >= 1 Then
            Dim Vielfaches As Double = Math.Floor(Div)
            intTemp -= Vielfaches * 10000
            ' Vielfaches is the digit itself, so only digits 1 to 3 match; a larger digit is still
            ' subtracted but leaves the picture unchanged.
            Select Case Vielfaches * 10000
                Case 10000 : m_Picture = EvrovanMsgBoxPicture.EvrovanInformation
                Case 20000 : m_Picture = EvrovanMsgBoxPicture.EvrovanExclamation
                Case 30000 : m_Picture = EvrovanMsgBoxPicture.EvrovanCritical
            End Select
        End If
        ' m_DefaultButton
        Div = CDbl(intTemp) / 1000
        If Div >= 1 Then
            Dim Vielfaches As Double = Math.Floor(Div)
            intTemp -= Vielfaches * 1000
            Select Case Vielfaches * 1000
                Case 1000 : m_DefaultButton = EvrovanMsgBoxDefaultButton.EvrovanYes
                Case 2000 : m_DefaultButton = EvrovanMsgBoxDefaultButton.EvrovanNo
            End Select
        End If

        ' m_AnsichtOption
        Div = CDbl(intTemp) / 100
        If Div >= 1 Then
            Dim Vielfaches As Double = Math.Floor(Div)
            intTemp -= Vielfaches * 100
            Select Case Vielfaches * 100
                Case 100 : m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeVisible
                Case 200 : m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeAndArbeitsplatzVisible
                Case 300 : m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible
            End Select
        End If

        'm_SpeicherOption
        Div = CDbl(intTemp) / 10
        ' Tens digit 1 remembers only Yes, 2 only No, and 3 both; 0 keeps the default of both.
        If Div >= 1 Then
            Dim Vielfaches As Double = Math.Floor(Div)
            intTemp -= Vielfaches * 10
            Select Case Vielfaches * 10
                Case 30 : m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlJaNeinSpeichern
                Case 10 : m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlJaSpeichern
                Case 20 : m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlNeinSpeichern
            End Select
        End If

        'm_Button
        If intTemp = 0 Then
            m_Button = EvrovanMsgBoxButton.ButtonOKOnly
        ElseIf intTemp = 2 Then
            m_Button = EvrovanMsgBoxButton.ButtonOKCustom
        ElseIf intTemp = 1 Then
            m_Button = EvrovanMsgBoxButton.ButtonYesNo
        ElseIf intTemp = 4 Then
            m_Button = EvrovanMsgBoxButton.ButtonYesNoCustum
        End If
    End Sub

#Region "private key"
    ''' <summary>
    ''' Caller name and tag are joined behind a K with a semicolon, so caller "frmA" with tag "x"
    ''' gives "KfrmA;x".
    ''' </summary>
    Private Function GetRegKey() As String
        Return "K" + m_AufgerufenVon + ";" + m_Tag
    End Function
#End Region

    ''' <summary>
    ''' Without an AccessApplication every user counts as admin; otherwise the result of running
    ''' "Admin" on it decides, and any exception counts as no admin rights.
    ''' </summary>
    Private Function AdminRecht() As Boolean
        If UtilForm.AccessApplication Is Nothing Then
            Return True
        End If
        Try
            Return UtilForm.AccessApplication.Run("Admin")
        Catch ex As Exception
            Debug.Print("#ZugriffRecht.AdminRecht# " & ex.Message)
            Return False
        End Try
    End Function

#Region "Eigenschaften"
    ''' <summary>
    ''' Stays EvrovanCancel unless a button sets it or a remembered answer is loaded, and FormClosed
    ''' stores nothing for that value.
    ''' </summary>
    Private m_Result As EvrovanMsgBoxResult = EvrovanMsgBoxResult.EvrovanCancel
    Public ReadOnly Property Result() As EvrovanMsgBoxResult
        Get
            Return m_Result
        End Get

    End Property

    Private m_AufgerufenVon As String
    Private m_Tag As String
    Private m_ButtonYesText As String
    Private m_ButtonNoText As String
    Private m_MsgText As String

    Private m_DefaultButton As EvrovanMsgBoxDefaultButton = EvrovanMsgBoxDefaultButton.EvrovanYes
    ''' <summary>
    ''' Set by the constructor when a remembered answer was found, and read by the Show overloads to
    ''' skip showing the dialog.
    ''' </summary>
    Private m_AutoClose As Boolean
    Private m_AnsichtOption As EvrovanMsgBoxAnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible
    Private m_SpeicherOption As EvrovanMsgBoxSpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlJaNeinSpeichern
    Private m_Picture As EvrovanMsgBoxPicture = EvrovanMsgBoxPicture.EvrovanInformation
    Private m_Button As EvrovanMsgBoxButton = EvrovanMsgBoxButton.ButtonOKOnly

    Private Enum EvrovanMsgBoxSpeicherOption
        EvrovanAuswahlJaSpeichern
        EvrovanAuswahlJaNeinSpeichern
        EvrovanAuswahlNeinSpeichern
    End Enum

    ''' <summary>
    ''' The numeric values 0 and 1 matter, since GetAntwort returns m_DefaultButton as a number when
    ''' DefaultAuswahl is NULL.
    ''' </summary>
    Private Enum EvrovanMsgBoxDefaultButton
        EvrovanNo
        EvrovanYes
    End Enum

    Private Enum EvrovanMsgBoxPicture
        EvrovanInformation
        EvrovanExclamation
        EvrovanCritical

    End Enum

    Private Enum EvrovanMsgBoxAnsichtOption
        EvrovanOptionProgendeVisible             ' bis Programmende 
        EvrovanOptionProgendeAndArbeitsplatzVisible 'bis ProgrammEnde und ArbeitsplatzKey 
        EvrovanOptionAlleVisible       ' bis ProgrammEnde, Arbeitsplatz und immer
    End Enum

    ''' <summary>
    ''' Values match the units digit that MsgBoxStyleSetzen decodes, which is why 3 is skipped and
    ''' the custom Yes/No variant is 4.
    ''' </summary>
    Private Enum EvrovanMsgBoxButton
        ButtonOKOnly        '0
        ButtonYesNo         '1
        ButtonOKCustom      '2
        ButtonYesNoCustum = 4
    End Enum

    ''' <summary>
    ''' True means the dialog was never shown and Result already holds the remembered answer.
    ''' </summary>
    Public ReadOnly Property AutoClose() As Boolean
        Get
            Return m_AutoClose
        End Get
    End Property

#End Region
End Class
