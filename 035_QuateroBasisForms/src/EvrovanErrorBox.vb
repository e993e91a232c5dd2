' Shows an error message box headed by the class and function where the error occurred. The shared
' Show overloads build an instance and call its parameterless Show, which formats the text and
' calls MsgBox. The exception overload first turns the exception into text. The style defaults to
' Critical, and the box title is always "Fehlermeldung".
Imports System.Windows.Forms

Public Class EvrovanErrorBox

#Region " Private Variablen "

    Private m_ClassName As String
    Private m_FunctionName As String
    Private m_Message As String
    ''' <summary>
    ''' This initial value is overwritten by the constructor in every case; the shared paths pass
    ''' Critical unless a style is given.
    ''' </summary>
    Private m_Style As MsgBoxStyle = MsgBoxStyle.Critical


#End Region

#Region " Kontruktoren, Destruktoren "

    Sub New(ByVal ClassName As String, ByVal FunctionName As String, ByVal Message As String, ByVal Style As MsgBoxStyle)

        m_ClassName = ClassName
        m_FunctionName = FunctionName
        m_Message = Message
        m_Style = Style

    End Sub

#End Region

#Region " Public Sub "

    Public Sub Show()
        ' For example, ClassName "Kunde", FunctionName "Laden" and Message "Fehler" give the first
        ' line "#Kunde.Laden#" and "Fehler" on the next line.
        MsgBox("#" & m_ClassName & "." & m_FunctionName & "#" & vbCrLf & m_Message, m_Style, "Fehlermeldung")
    End Sub

    Public Shared Sub Show(ByVal ClassName As String, ByVal FunctionName As String, ByVal Message As String)
        Show(ClassName, FunctionName, Message, MsgBoxStyle.Critical)
    End Sub

    Public Shared Sub Show(ByVal ClassName As String, ByVal FunctionName As String, ByVal Message As String, ByVal Style As MsgBoxStyle)
        Dim neueErrorDlg As New EvrovanErrorBox(ClassName, FunctionName, Message, Style)
        neueErrorDlg.Show()
    End Sub

    Public Shared Sub Show(ByVal ClassName As String, ByVal FunctionName As String, ByVal ex As Exception)
        Dim Message As String
        ' Message and stack trace are joined by a line break; only the first inner exception is
        ' appended, and any deeper chain is left out.
        Message = ex.Message & vbCrLf & ex.StackTrace

        If (Not ex.InnerException Is Nothing) Then
            Message = Message & vbCrLf & vbCrLf & "InnerException:" & vbCrLf
            Message = Message & ex.InnerException.Message & vbCrLf & vbCrLf & ex.InnerException.StackTrace
        End If

        Dim neueErrorDlg As New EvrovanErrorBox(ClassName, FunctionName, Message, MsgBoxStyle.Critical)
        neueErrorDlg.Show()
    End Sub

#End Region

#Region " Public Property "

    Public Property ClassName() As String
        Get
            Return m_ClassName
        End Get
        Set(ByVal ClassName As String)
            m_ClassName = ClassName
        End Set
    End Property

    Public Property FunctionName() As String
        Get
            Return m_FunctionName
        End Get
        Set(ByVal FunctionName As String)
            m_FunctionName = FunctionName
        End Set
    End Property

    Public Property Message() As String
        Get
            Return m_Message
        End Get
        Set(ByVal Message As String)
            m_Message = Message
        End Set
    End Property


    Public Property Style() As MsgBoxStyle
        Get
            Return m_Style
        End Get
        Set(ByVal Style As MsgBoxStyle)
            m_Style = Style
        End Set
    End Property


#End Region

End Class
