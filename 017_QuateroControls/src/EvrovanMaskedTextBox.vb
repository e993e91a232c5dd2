' Masked text box that signals edits once per focus loss and can copy its text, with spaces
' removed, straight into a bound DataTable. TextChanged sets a flag that LostFocus reads and
' clears, so TextWurdeGeaendert is raised once for a whole run of keystrokes. The Text setter and
' the Validating handler both call the write-back routine, which does nothing unless
' EvrovanDataBoundAutoReplaceBlanks is True. parseInput has the signature of a Binding Parse
' handler and is not subscribed within this class.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen

Public Class EvrovanMaskedTextBox
    Inherits MaskedTextBox

    ''' <summary>
    ''' Raised from LostFocus, not TextChanged, so a handler sees at most one notification per focus
    ''' loss.
    ''' </summary>
    Public Event TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Set by every TextChanged and cleared only after TextWurdeGeaendert is raised.
    ''' </summary>
    Private m_IsTextChanged As Boolean = False
    Private m_TextLeer As Boolean = True

    ''' <summary>
    ''' False after construction; when True, setting Text or validating writes the text into the
    ''' bound table.
    ''' </summary>
    Public Property EvrovanDataBoundAutoReplaceBlanks() As Boolean

    Public Sub New()
        MyBase.New()

        Me.EvrovanDataBoundAutoReplaceBlanks = False
    End Sub

    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
            ' Runs after the base setter, so the write-back reads the text as the base control now
            ' reports it.
            CheckDataBoundAutoReplaceBlanks(Me)
        End Set
    End Property

    Private Sub EvrovanTextBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.TextChanged
        Me.m_IsTextChanged = True
    End Sub

    Private Sub EvrovanTextBox_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Me.LostFocus
        If Me.m_IsTextChanged Then
            RaiseEvent TextWurdeGeaendert(Me, e)
            Me.m_IsTextChanged = False
        End If
    End Sub

    Public Sub parseInput(ByVal sender As Object, ByVal e As ConvertEventArgs)
        ' A value equal to the literal "  .  ." (spaces and the two mask dots, no digits) becomes
        ' DBNull, so the placeholder text is not stored.
        If e.Value = "  .  ." Then
            e.Value = DBNull.Value
        End If
    End Sub

    Private Sub EvrovanTextBox_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Validating
        CheckDataBoundAutoReplaceBlanks(sender)
    End Sub

    Private Sub CheckDataBoundAutoReplaceBlanks(ByVal sender As Object)
        If Me.EvrovanDataBoundAutoReplaceBlanks Then
            Dim This As EvrovanMaskedTextBox = sender
            ' Text present, not read-only, enabled and at least one binding are all required; only
            ' the first binding is used.
            If This.Text IsNot Nothing AndAlso Not This.ReadOnly AndAlso This.Enabled AndAlso This.DataBindings.Count > 0 Then
                Dim bs As BindingSource = TryCast(This.DataBindings(0).DataSource, BindingSource)
                If bs IsNot Nothing Then
                    Dim dt As DataTable = TryCast(bs.DataSource, DataTable)
                    If dt IsNot Nothing Then
                        If dt.Rows.Count > 0 Then
                            Try
                                bs.EndEdit()
                                ' Writes to row 0 regardless of the BindingSource position, in the
                                ' column named by the binding member; "12 34" is stored as "1234".
                                ' Exceptions are caught and only printed to debug output, so
                                ' validation carries on.
                                dt.Rows(0)(This.DataBindings(0).BindingMemberInfo.BindingMember) = UtilString.NZ(This.Text.Replace(" ", ""))
                                bs.EndEdit()
                                Diagnostics.Debug.Print("EvrovanMaskedTextBox.EvrovanTextBox_Validating Neuer Wert:" & UtilString.NZ(dt.Rows(0)(This.DataBindings(0).BindingMemberInfo.BindingMember)))
                            Catch ex As Exception
                                Diagnostics.Debug.Print("EvrovanMaskedTextBox.EvrovanTextBox_Validating: " & This.Name & " " & ex.Message)
                            End Try
                        Else
                            Diagnostics.Debug.Print("EvrovanMaskedTextBox.EvrovanTextBox_Validating: " & This.Name & " DataTable enthält keine Zeilen")
                            ' An empty table or a non-DataTable source ends the routine with just
                            ' a debug message.
                            Exit Sub
                        End If
                    Else
                        Diagnostics.Debug.Print("EvrovanMaskedTextBox.EvrovanTextBox_Validating: " & This.Name & " DataSource von BindingSource ist keine DataTable")
                        Exit Sub
                    End If
                Else
                    Diagnostics.Debug.Print("EvrovanMaskedTextBox.EvrovanTextBox_Validating: " & This.Name & " DataSource ist kein BindingSource")
                End If
            End If
        End If
    End Sub


End Class
