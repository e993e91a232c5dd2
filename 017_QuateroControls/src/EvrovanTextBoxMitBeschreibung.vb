' Shows a description wrapped as <<...>> in its own colour while the box is empty and not focused.
' On creation and on leaving, BeschreibungSetzen(True) writes the description if the box is empty
' and EvrovanBeschreibungAnzeigen is set. On entering, any text that starts with << and ends with
' >> is taken for the description and cleared. textInhalt returns an empty string in that case, so
' callers never read the description as input.
Imports Quatero.Basis.Datentypen

Public Class EvrovanTextBoxMitBeschreibung
    Inherits EvrovanTextBox

    Private m_Beschreibung As String = ""

    ''' <summary>
    ''' Fore colour at construction, restored on Enter and whenever the description is removed.
    ''' </summary>
    Private m_MerkeFarbe As Color

    Public Sub New()
        Me.EvrovanBeschreibungAnzeigen = False
        Me.m_MerkeFarbe = Me.ForeColor
    End Sub

    Public Property EvrovanBeschreibung() As String
        Get
            Dim myReturn As String = m_Beschreibung
            Return myReturn
        End Get
        Set(ByVal Wert As String)
            If Not UtilString.IsStringLeer(Wert) Then
                If UtilString.Left(Wert, 2) <> "<<" And _
                   UtilString.Right(Wert, 2) <> ">>" Then

                    ' For example, "Name" is stored as "<<Name>>", the form that
                    ' BeschreibungsTextWirdAngezeigt recognises.
                    m_Beschreibung = "<<" & Wert & ">>"
                Else
                    m_Beschreibung = Wert
                End If
            Else
                m_Beschreibung = ""
                ' An empty description also switches the display off, so a later non-empty one
                ' needs the flag set again.
                Me.EvrovanBeschreibungAnzeigen = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Steuert, ob die Beschreibung angezeigt werden soll oder nicht
    ''' </summary>
    Public Property EvrovanBeschreibungAnzeigen() As Boolean

    Public Property EvrovanBeschreibungFarbe() As Color

    Public ReadOnly Property textInhalt() As String
        Get
            If Me.BeschreibungsTextWirdAngezeigt Then
                Return ""
            Else
                Return Me.Text
            End If
        End Get
    End Property

    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        MyBase.OnLeave(e)
        Me.BeschreibungSetzen(True)
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        MyBase.OnEnter(e)
        Me.ForeColor = Me.m_MerkeFarbe
        If Me.BeschreibungsTextWirdAngezeigt Then
            Me.BeschreibungSetzen(False)
        End If
    End Sub

    ''' <summary>
    ''' Recognises the description by its content alone, so typed text such as "&lt;&lt;x&gt;&gt;"
    ''' also counts and is cleared on the next Enter.
    ''' </summary>
    Private Function BeschreibungsTextWirdAngezeigt() As Boolean
        Dim myReturn As Boolean
        myReturn = (UtilString.Left(UtilString.NZ(Me.Text), 2) = "<<") And _
                             (UtilString.Right(UtilString.NZ(Me.Text), 2) = ">>") 'Beschreibungstext anzeigen?
        Return myReturn
    End Function


    Private Sub BeschreibungSetzen(Optional ByVal Sichtbar As Boolean = False)
        If Sichtbar Then
            ' Writes the description only into an empty box, so text the user entered is kept on
            ' Leave.
            If UtilString.IsStringLeer(Me.Text) And Me.EvrovanBeschreibungAnzeigen Then
                Me.Text = Me.m_Beschreibung
                Me.ForeColor = Me.EvrovanBeschreibungFarbe
            End If
        Else
            Me.Text = ""
            Me.ForeColor = Me.m_MerkeFarbe
        End If
        Me.Refresh()
    End Sub

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        Me.BeschreibungSetzen(True)
    End Sub
End Class
