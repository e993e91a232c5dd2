Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen

''' <summary>
''' ComboBox that, like EvrovanTextBox, separates any text change from changes made by the user:
''' when the box is left, TextWurdeGeaendert fires for any change since it was last left, and
''' TextDurchEingabeGeaendert only when the user typed, pasted, cut or picked an entry.
''' </summary>
Public Class EvrovanComboBox

    Inherits ComboBox

    Public Event TextWurdeGeaendert(ByVal sender As Object, ByVal e As EventArgs)
    Public Event TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As EventArgs)

    Private m_IsTextChanged As Boolean = False
    ''' <summary>
    ''' Set by printable and editing keys and by picking an entry, never by code setting Text.
    ''' </summary>
    Private m_KeyPressed As Boolean = False

    ''' <summary>
    ''' Fills the list from "value;text;value;text", e.g. "0;leere Ansicht;1;offene Debitoren",
    ''' as read by ComboBoxWert.GetComboBoxDataTable. The values come back as text in
    ''' SelectedValue.
    ''' </summary>
    Public Sub SetWerteliste(ByVal WerteListe As String)
        SetDataSource(ComboBoxWert.GetComboBoxDataTable(WerteListe), ComboBoxWert.DISPLAY_MEMBER, ComboBoxWert.VALUE_MEMBER)
    End Sub

    ''' <summary>
    ''' Binds the table with its first column as shown text and value. The members are set before
    ''' the data source, so the list is filled once.
    ''' </summary>
    Public Sub SetDataSourceFast(ByVal Tabelle As DataTable)
        Dim Spalte As String = ""
        If Tabelle IsNot Nothing AndAlso Tabelle.Columns.Count > 0 Then Spalte = Tabelle.Columns(0).ColumnName
        SetDataSource(Tabelle, Spalte, Spalte)
    End Sub

    ''' <summary>
    ''' Selects the entry with this value. As a bound table finds it on Windows, the value is
    ''' compared in the column's type: 1 selects the entry whose value is the text "1" (Mono's list
    ''' compares the objects themselves and would select none).
    ''' </summary>
    Public Shadows Property SelectedValue As Object
        Get
            Return MyBase.SelectedValue
        End Get
        Set(ByVal value As Object)
            MyBase.SelectedValue = value
            If SelectedIndex >= 0 OrElse value Is Nothing Then Return
            For i As Integer = 0 To Items.Count - 1
                If Convert.ToString(FilterItemOnProperty(Items(i), ValueMember)) = Convert.ToString(value) Then SelectedIndex = i : Return
            Next
        End Set
    End Property

    Private Sub SetDataSource(ByVal Tabelle As DataTable, ByVal Anzeige As String, ByVal Wert As String)
        BeginUpdate()
        Try
            Me.DataSource = Nothing
            Me.DisplayMember = Anzeige
            Me.ValueMember = Wert
            Me.DataSource = Tabelle
        Finally
            EndUpdate()
        End Try
    End Sub

    Protected Overridable Sub OnTextWurdeGeaendert(ByVal sender As Object, ByVal e As EventArgs)
        m_IsTextChanged = False
        RaiseEvent TextWurdeGeaendert(sender, e)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        m_IsTextChanged = True
        MyBase.OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' A new selection is a new text too, also where the runtime raises no TextChanged for it.
    ''' </summary>
    Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
        m_IsTextChanged = True
        MyBase.OnSelectedIndexChanged(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        ' ASCII 32 to 126 are the printable characters, as in EvrovanTextBox.
        If Asc(e.KeyChar) >= 32 And Asc(e.KeyChar) <= 126 Then m_KeyPressed = True
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.OemSemicolon OrElse e.KeyCode = Keys.OemQuotes OrElse e.KeyCode = Keys.Oemtilde OrElse _
            e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back OrElse _
            (e.Control AndAlso (e.KeyCode = Keys.V OrElse e.KeyCode = Keys.X)) Then
            m_KeyPressed = True
        End If
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnSelectionChangeCommitted(ByVal e As EventArgs)
        m_KeyPressed = True
        MyBase.OnSelectionChangeCommitted(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        MyBase.OnLeave(e)
        If m_IsTextChanged Then OnTextWurdeGeaendert(Me, e)
        If m_KeyPressed Then
            m_KeyPressed = False
            RaiseEvent TextDurchEingabeGeaendert(Me, e)
        End If
    End Sub

End Class
