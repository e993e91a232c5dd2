' Shows a modal message dialog and returns which button was pressed. One packed integer style sets
' the icon, the button set, the default button, which "remember" checkboxes appear and which
' answers may be remembered. The shared Show overloads build the form, show it unless the
' constructor already found a remembered answer, and then read Result. When a caller name and tag
' are given and a database row exists for them, the constructor looks for an earlier answer in
' this order: the shared SessionList, the System_Dialog_Antworten table, then the registry.
' FormClosed writes the new answer to one of those stores, chosen by the ticked checkbox.
Imports System.Windows.Forms
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.FormsCore.DbConnect
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry

Partial Public Class EvrovanMsgBoxCore
    Inherits EvrovanFormCore

#Region "Private Variables und Enums"
    ''' <summary>
    ''' Stays Cancel when the form is closed without a button, and FormClosed saves nothing for a
    ''' Cancel result.
    ''' </summary>
    Private m_Result As EvrovanMsgBoxCoreResult = EvrovanMsgBoxCoreResult.EvrovanCancel
    ''' <summary>
    ''' Caller name and tag together form the lookup key, both as ParentForm/FormTag in the table
    ''' and inside GetRegKey; the default "FormName" turns remembering off.
    ''' </summary>
    Private m_AufgerufenVon As String
    Private m_Tag As String
    Private m_ButtonYesText As String
    Private m_ButtonNoText As String
    Private m_MsgText As String
    Private m_DefaultButton As EvrovanMsgBoxDefaultButton = EvrovanMsgBoxDefaultButton.EvrovanYes
    ''' <summary>
    ''' Set in the constructor when a remembered answer was found; the Show overloads that take a
    ''' caller and tag then skip ShowDialog.
    ''' </summary>
    Private m_AutoClose As Boolean
    Private m_AnsichtOption As EvrovanMsgBoxAnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible
    Private m_SpeicherOption As EvrovanMsgBoxSpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlJaNeinSpeichern
    Private m_Picture As EvrovanMsgBoxPicture = EvrovanMsgBoxPicture.EvrovanInformation
    Private m_Button As EvrovanMsgBoxButton = EvrovanMsgBoxButton.ButtonOKOnly
    ''' <summary>
    ''' Indexed by the row ID from System_Dialog_Antworten, with slots 0 to 9999; holds the closed
    ''' form itself so its Result can be reused for the rest of the process.
    ''' </summary>
    Private Shared SessionList(9999) As EvrovanMsgBoxCore

    Private Enum EvrovanMsgBoxPicture
        EvrovanInformation = 0
        EvrovanExclamation = 1
        EvrovanCritical = 2
    End Enum

    ''' <summary>
    ''' Values 0, 1, 2 and 4 match the ones digit decoded in MsgBoxStyleSetzen; the custom variants
    ''' take their captions from ButtonYesText and ButtonNoText.
    ''' </summary>
    Private Enum EvrovanMsgBoxButton
        ButtonOKOnly = 0
        ButtonYesNo = 1
        ButtonOKCustom = 2
        ButtonYesNoCustum = 4
    End Enum

    Private Enum EvrovanMsgBoxDefaultButton
        EvrovanNo = 0
        EvrovanYes = 1
    End Enum

    ''' <summary>
    ''' Selects which of the three remember checkboxes stay visible; SizeAnpassen shrinks the form
    ''' to match.
    ''' </summary>
    Private Enum EvrovanMsgBoxAnsichtOption
        EvrovanOptionProgendeVisible = 0
        EvrovanOptionProgendeAndArbeitsplatzVisible = 1
        EvrovanOptionAlleVisible = 2
    End Enum

    ''' <summary>
    ''' Limits which answers FormClosed may remember; JaNein allows both Yes and No.
    ''' </summary>
    Private Enum EvrovanMsgBoxSpeicherOption
        EvrovanAuswahlJaSpeichern = 0
        EvrovanAuswahlJaNeinSpeichern = 1
        EvrovanAuswahlNeinSpeichern = 2
    End Enum
#End Region

#Region "Constructors und Events"
    ''' <summary>
    ''' The style must be decoded first, because every later step reads the m_ fields it sets. A
    ''' remembered answer closes the form early and skips the button and checkbox setup below.
    ''' </summary>
    Public Sub New(ByVal MsgText As String, ByVal BoxStyle As EvrovanMsgBoxCoreStyle, _
                   Optional ByVal ButtonYesText As String = "Yes", _
                   Optional ByVal ButtonNoText As String = "No", _
                   Optional ByVal Titel As String = "!!! Hinweis !!!", _
                   Optional ByVal AufgerufenVon As String = "FormName", _
                   Optional ByVal Tag As String = "Tag")

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Style aufschlüsseln und setzen
        MsgBoxStyleSetzen(BoxStyle)

        m_AufgerufenVon = AufgerufenVon
        m_Tag = Tag
        m_ButtonYesText = ButtonYesText
        m_ButtonNoText = ButtonNoText
        m_MsgText = MsgText
        LabelText.Text = MsgText
        Me.Text = Titel

        ' The icon comes from the ten-thousands digit of the style; with no such digit it stays
        ' Information.
        Select Case m_Picture
            Case EvrovanMsgBoxPicture.EvrovanInformation
                PictureBox1.Image = My.Resources.info
            Case EvrovanMsgBoxPicture.EvrovanExclamation
                PictureBox1.Image = My.Resources.Warning
            Case EvrovanMsgBoxPicture.EvrovanCritical
                PictureBox1.Image = My.Resources.Fehler
        End Select

        ' With the default caller name there is no usable key, so all three checkboxes are hidden;
        ' FormClosed tests chkBisProgrammende.Visible and therefore saves nothing.
        If AufgerufenVon = "FormName" Then
            chkBisProgrammende.Visible = False
            chkImmerMerken.Visible = False
            chkAlleArbeitsplätze.Visible = False
        Else
            Dim Id As Integer
            ' GetId returns -1 until SatzAnlegen has stored a row for this caller and tag, so the
            ' first showing never auto-closes.
            Id = GetId()
            If Not Id = -1 Then
                ' The session cache is checked first and wins over stored answers; its entry is
                ' the earlier form, whose Result is copied.
                If Not SessionList(Id) Is Nothing Then
                    m_Result = SessionList(Id).Result
                    m_AutoClose = True
                    Me.Close()
                    Exit Sub
                End If
                Dim Antwort As Integer
                ' Returns a value only when the row is flagged "do not show again" for all
                ' workstations.
                Antwort = GetAntwort(Id)
                If Not Antwort = -1 Then
                    m_Result = Antwort
                    m_AutoClose = True
                    Me.Close()
                    Exit Sub
                Else
                    Dim ar As Integer
                    ' -1 is the fallback when no registry value exists; 0 is also skipped, so
                    ' neither counts as a remembered answer.
                    ar = RegistryStr.GetSetting(RegistrySection.ecMsgBoxAntworten, GetRegKey(), -1)
                    If Not ar = -1 And Not ar = 0 Then
                        m_Result = ar
                        m_AutoClose = True
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' The button given TabIndex 0 is the one the default-button setting favours; this matters
        ' only for the Yes/No sets.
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

        ' Without admin rights the all-workstations choice is downgraded, which hides
        ' chkAlleArbeitsplätze in the Select below.
        If Not AdminRecht() And m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible Then
            m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeAndArbeitsplatzVisible
        End If

        ' AlleVisible hides nothing here; chkAlleArbeitsplätze is then shown or hidden together
        ' with chkImmerMerken in its CheckedChanged handler.
        Select Case m_AnsichtOption
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeAndArbeitsplatzVisible
                chkAlleArbeitsplätze.Visible = False
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeVisible
                chkImmerMerken.Visible = False
                chkAlleArbeitsplätze.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Runs after the constructor has fixed the checkbox visibility that SizeAnpassen depends on.
    ''' </summary>
    Private Sub EvrovanMsgBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SizeAnpassen()
    End Sub

    Private Sub EvrovanMsgBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saving happens only when the remember boxes were offered and a button was actually
        ' pressed.
        If chkBisProgrammende.Visible And Not m_Result = EvrovanMsgBoxCoreResult.EvrovanCancel Then

            ' Example: with option JaSpeichern (style tens digit 1), a No answer leaves here
            ' unsaved, while a Yes answer is stored.
            If (m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlJaSpeichern And m_Result = EvrovanMsgBoxCoreResult.EvrovanNo) Then
                Exit Sub
            ElseIf (m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlNeinSpeichern And m_Result = EvrovanMsgBoxCoreResult.EvrovanYes) Then
                Exit Sub
            End If

            ' Makes sure a row exists, so the GetId call below returns a real ID even on the first
            ' showing.
            SatzAnlegen()
            Dim Id As Integer
            Id = GetId()
            ' Only one store is written, in priority order: all workstations in the database, then
            ' "always" in the registry, then "until program end" in the session cache.
            If chkAlleArbeitsplätze.Checked And chkAlleArbeitsplätze.Visible = True Then
                SpeicherAntwort(Id)
            ElseIf chkImmerMerken.Checked = True Then
                RegistryInt.SaveSetting(RegistrySection.ecMsgBoxAntworten, GetRegKey, m_Result)
            ElseIf chkBisProgrammende.Checked = True Then
                ' The form instance itself is cached; a later constructor with the same caller and
                ' tag reads its Result.
                SessionList(Id) = Me
            End If
        End If
    End Sub

    Private Sub btnJa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJa.Click
        m_Result = EvrovanMsgBoxCoreResult.EvrovanYes
        Me.Close()
    End Sub

    ''' <summary>
    ''' OK counts as Yes, so callers test a single result value for both button sets.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        m_Result = EvrovanMsgBoxCoreResult.EvrovanYes
        Me.Close()
    End Sub

    Private Sub btnNein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNein.Click
        m_Result = EvrovanMsgBoxCoreResult.EvrovanNo
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ticking "always remember" shows the all-workstations box only for admins and only under
    ''' AlleVisible. It also unticks and locks "until program end", because FormClosed would
    ''' otherwise prefer the registry branch anyway.
    ''' </summary>
    Private Sub chkImmerMerken_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImmerMerken.CheckedChanged
        If m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible Then
            If AdminRecht() Then
                chkAlleArbeitsplätze.Visible = chkImmerMerken.Checked
            End If
        End If
        If chkImmerMerken.Checked Then
            chkBisProgrammende.Enabled = False
            chkBisProgrammende.Checked = False
        Else
            chkBisProgrammende.Enabled = True
        End If
    End Sub
#End Region

#Region "Functions & Subs"
    ''' <summary>
    ''' The overloads without a caller and tag keep the default "FormName", so no lookup or saving
    ''' happens and the dialog is always shown.
    ''' </summary>
    Public Shared Function Show(ByVal MsgText As String, ByVal BoxStyle As EvrovanMsgBoxCoreStyle) As EvrovanMsgBoxCoreResult
        Dim Msg As EvrovanMsgBoxCore
        Msg = New EvrovanMsgBoxCore(MsgText, BoxStyle)
        Msg.ShowDialog()
        Return Msg.Result
    End Function

    Public Shared Function Show(ByVal MsgText As String, ByVal BoxStyle As EvrovanMsgBoxCoreStyle, ByVal Titel As String) As EvrovanMsgBoxCoreResult
        Dim Msg As EvrovanMsgBoxCore
        Msg = New EvrovanMsgBoxCore(MsgText, BoxStyle, , , Titel)
        Msg.ShowDialog()
        Return Msg.Result
    End Function

    Public Shared Function Show(ByVal MsgText As String, ByVal BoxStyle As EvrovanMsgBoxCoreStyle, ByVal ButtonYesText As String, ByVal ButtonNoText As String) As EvrovanMsgBoxCoreResult
        Dim Msg As EvrovanMsgBoxCore
        Msg = New EvrovanMsgBoxCore(MsgText, BoxStyle, ButtonYesText, ButtonNoText)
        Msg.ShowDialog()
        Return Msg.Result
    End Function

    Public Shared Function Show(ByVal MsgText As String, ByVal BoxStyle As EvrovanMsgBoxCoreStyle, ByVal ButtonYesText As String, ByVal ButtonNoText As String, ByVal Titel As String) As EvrovanMsgBoxCoreResult
        Dim Msg As EvrovanMsgBoxCore
        Msg = New EvrovanMsgBoxCore(MsgText, BoxStyle, ButtonYesText, ButtonNoText, Titel)
        Msg.ShowDialog()
        Return Msg.Result
    End Function

    ''' <summary>
    ''' The result may come straight from a remembered answer without the dialog appearing;
    ''' ShowDialog runs only when AutoClose is False.
    ''' </summary>
    Public Shared Function Show(ByVal MsgText As String, ByVal BoxStyle As EvrovanMsgBoxCoreStyle, ByVal ButtonYesText As String, ByVal ButtonNoText As String, ByVal AufgerufenVon As String, ByVal Tag As String) As EvrovanMsgBoxCoreResult
        Dim Msg As EvrovanMsgBoxCore
        Msg = New EvrovanMsgBoxCore(MsgText, BoxStyle, ButtonYesText, ButtonNoText, , AufgerufenVon, Tag)
        If Msg.AutoClose = False Then Msg.ShowDialog()
        Return Msg.Result
    End Function

    Public Shared Function Show(ByVal MsgText As String, ByVal BoxStyle As EvrovanMsgBoxCoreStyle, ByVal ButtonYesText As String, ByVal ButtonNoText As String, ByVal AufgerufenVon As String, ByVal Tag As String, ByVal Titel As String) As EvrovanMsgBoxCoreResult
        Dim Msg As EvrovanMsgBoxCore
        ' Titel is passed in the fifth position, matching the constructor's parameter order rather
        ' than this overload's order.
        Msg = New EvrovanMsgBoxCore(MsgText, BoxStyle, ButtonYesText, ButtonNoText, Titel, AufgerufenVon, Tag)
        If Msg.AutoClose = False Then Msg.ShowDialog()
        Return Msg.Result
    End Function

    ''' <summary>
    ''' Inserts a row with both flags 0 only when none exists for this caller and tag, so repeated
    ''' closes do not add duplicates.
    ''' </summary>
    Private Sub SatzAnlegen()
        If GetId() = -1 Then
            Dim com As New SqlClient.SqlCommand
            com.Connection = DbConnect.SqlConnector.GetSqlCon
            com.CommandText = "INSERT INTO System_Dialog_Antworten (ID, MeldungNichtMehrZeigen, DefaultAuswahl, ParentForm, FormTag, Meldungstext, JaText, NeinText) " & _
            " VALUES(@ID, @MeldungNicht, @DefaultAuswahl, @ParentForm, @FormTag, @Meldungstext, @JaText, @NeinText)"
            com.Parameters.AddWithValue("@ID", GetNextId())
            com.Parameters.AddWithValue("@MeldungNicht", 0)
            com.Parameters.AddWithValue("@DefaultAuswahl", 0)
            com.Parameters.AddWithValue("@ParentForm", m_AufgerufenVon)
            com.Parameters.AddWithValue("@FormTag", m_Tag)
            com.Parameters.AddWithValue("@Meldungstext", m_MsgText)
            com.Parameters.AddWithValue("@JaText", m_ButtonYesText)
            com.Parameters.AddWithValue("@NeinText", m_ButtonNoText)
            com.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' MAX over an empty table returns one row holding NULL; NZ turns that into 0, which gives ID
    ''' 1. With a highest ID of 41, the next ID is 42.
    ''' </summary>
    Private Function GetNextId() As Integer
        Dim dt As DataTable
        dt = SqlConnector.GetData("SELECT MAX(ID) As NeueId FROM System_Dialog_Antworten")
        If dt.Rows.Count > 0 Then
            Return CDbl(UtilString.NZ(dt.Rows(0).Item("NeueId"), 0)) + 1
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Null caller or tag values are sent as empty strings. Only the first matching row's ID is
    ''' used, and a NULL ID maps to -1.
    ''' </summary>
    Private Function GetId() As Integer
        Dim dt As New DataTable
        Dim com As New SqlClient.SqlCommand
        com.Connection = DbConnect.SqlConnector.GetSqlCon
        com.CommandText = "SELECT ID FROM System_Dialog_Antworten " & _
                  "WHERE ParentForm=@ParentForm AND FormTag=@FormTag"
        com.Parameters.AddWithValue("@ParentForm", If(m_AufgerufenVon, String.Empty))
        com.Parameters.AddWithValue("@FormTag", If(m_Tag, String.Empty))
        Dim da As New SqlClient.SqlDataAdapter(com)
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return UtilString.NZ(dt.Rows(0).Item("ID"), -1)
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Marks the row "do not show again" and stores m_Result as the answer that every workstation
    ''' then receives through GetAntwort.
    ''' </summary>
    Private Sub SpeicherAntwort(ByVal Id As Integer)
        Dim com As New SqlClient.SqlCommand
        com.Connection = DbConnect.SqlConnector.GetSqlCon
        com.CommandText = "UPDATE System_Dialog_Antworten SET MeldungNichtMehrZeigen=@NichtMelden, " & _
        "DefaultAuswahl=@DefaultAuswahl WHERE ID=@Id"
        com.Parameters.AddWithValue("@NichtMelden", 1)
        com.Parameters.AddWithValue("@DefaultAuswahl", m_Result)
        com.Parameters.AddWithValue("@Id", Id)
        com.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' A NULL DefaultAuswahl falls back to the m_DefaultButton value (0 for No, 1 for Yes). -1
    ''' means the flag is not set or the row is missing.
    ''' </summary>
    Private Function GetAntwort(ByVal Id As Integer) As Integer
        Dim dt As DataTable
        dt = SqlConnector.GetData("SELECT MeldungNichtMehrZeigen, DefaultAuswahl FROM  System_Dialog_Antworten WHERE ID=" & Id)
        If dt.Rows.Count > 0 Then
            If UtilString.NZ(dt.Rows(0).Item("MeldungNichtMehrZeigen"), False) Then
                Return UtilString.NZ(dt.Rows(0).Item("DefaultAuswahl"), m_DefaultButton)
            Else
                Return -1
            End If
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Each hidden checkbox row removes 25 pixels and moves the remaining boxes up. Example:
    ''' ProgendeVisible hides two rows, so the form is 50 pixels shorter. Under AlleVisible, space
    ''' is removed only when chkBisProgrammende is hidden (caller "FormName"), and then all three
    ''' rows go, giving 75.
    ''' </summary>
    Private Sub SizeAnpassen()
        Dim Abziehen As Integer
        Select Case m_AnsichtOption
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeAndArbeitsplatzVisible
                Abziehen += 25
                chkAlleArbeitsplätze.Top -= Abziehen
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeVisible
                Abziehen += 50
                chkImmerMerken.Top -= Abziehen
                chkAlleArbeitsplätze.Top -= Abziehen
            Case EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible
                If chkBisProgrammende.Visible = False Then
                    Abziehen += 75
                    chkAlleArbeitsplätze.Top -= Abziehen
                    chkImmerMerken.Top -= Abziehen
                    chkBisProgrammende.Top -= Abziehen
                End If
        End Select
        Me.Height -= Abziehen
    End Sub

    ''' <summary>
    ''' The style is read digit by digit, from ten-thousands (picture) down to the ones digit
    ''' (button set). Example: 21312 gives 2.1312, so 20000 means Exclamation and 1312 remains. Then
    ''' 1000 means default Yes and 312 remains; 300 means AlleVisible and 12 remains; 10 means
    ''' JaSpeichern and 2 remains, which is ButtonOKCustom. A digit without a matching case is still
    ''' subtracted, and that field keeps its default.
    ''' </summary>
    Private Sub MsgBoxStyleSetzen(ByVal BoxStyle As EvrovanMsgBoxCoreStyle)
        Dim Style As Integer = BoxStyle
        Dim VbRest As Double = Style / 10000
        If VbRest > 1 Then
            Dim bt As Integer = Math.Floor(VbRest) * 10000
            Select Case bt
                Case 10000
                    m_Picture = EvrovanMsgBoxPicture.EvrovanInformation
                Case 20000
                    m_Picture = EvrovanMsgBoxPicture.EvrovanExclamation
                Case 30000
                    m_Picture = EvrovanMsgBoxPicture.EvrovanCritical
            End Select
            Style -= bt
        End If
        VbRest = Style / 1000
        If VbRest > 1 Then
            Dim bt As Integer = Math.Floor(VbRest) * 1000
            Select Case bt
                Case 1000
                    m_DefaultButton = EvrovanMsgBoxDefaultButton.EvrovanYes
                Case 2000
                    m_DefaultButton = EvrovanMsgBoxDefaultButton.EvrovanNo
            End Select
            Style -= bt
        End If
        VbRest = Style / 100
        If VbRest > 1 Then
            Dim bt As Integer = Math.Floor(VbRest) * 100
            Select Case bt
                Case 100
                    m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeVisible
                Case 200
                    m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionProgendeAndArbeitsplatzVisible
                Case 300
                    m_AnsichtOption = EvrovanMsgBoxAnsichtOption.EvrovanOptionAlleVisible
            End Select
            Style -= bt
        End If
        VbRest = Style / 10
        If VbRest > 1 Then
            Dim bt As Integer = Math.Floor(VbRest) * 10
            Select Case bt
                Case 30
                    m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlJaNeinSpeichern
                Case 10
                    m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlJaSpeichern
                Case 20
                    m_SpeicherOption = EvrovanMsgBoxSpeicherOption.EvrovanAuswahlNeinSpeichern
            End Select
            Style -= bt
        End If
        ' Any ones digit other than 0, 1, 2 or 4 leaves m_Button at its default, ButtonOKOnly.
        If Style = 0 Then
            m_Button = EvrovanMsgBoxButton.ButtonOKOnly
        ElseIf Style = 2 Then
            m_Button = EvrovanMsgBoxButton.ButtonOKCustom
        ElseIf Style = 1 Then
            m_Button = EvrovanMsgBoxButton.ButtonYesNo
        ElseIf Style = 4 Then
            m_Button = EvrovanMsgBoxButton.ButtonYesNoCustum
        End If
    End Sub

    ''' <summary>
    ''' Example: caller "Auftrag" and tag "Loeschen" give the key "KAuftrag;Loeschen".
    ''' </summary>
    Private Function GetRegKey() As String
        Return "K" & m_AufgerufenVon & ";" & m_Tag
    End Function

    ''' <summary>
    ''' With no host application object every user counts as admin. Otherwise the host's "Admin"
    ''' routine decides, and any exception it throws counts as no admin right.
    ''' </summary>
    Private Function AdminRecht() As Boolean
        If UtilDienst.AccessApplication Is Nothing Then
            Return True
        Else
            Try
                Return UtilDienst.AccessApplication.Run("Admin")
            Catch ex As Exception
                Debug.Print("#ZugriffRecht.AdminRecht# " & ex.Message)
                Return False
            End Try
        End If
    End Function
#End Region

#Region "Properties"
    ''' <summary>
    ''' Read by the Show overloads after the dialog closes or after an early auto-close in the
    ''' constructor.
    ''' </summary>
    Public ReadOnly Property Result() As EvrovanMsgBoxCoreResult
        Get
            Return m_Result
        End Get
    End Property

    Public ReadOnly Property AutoClose() As Boolean
        Get
            Return m_AutoClose
        End Get
    End Property
#End Region

End Class
