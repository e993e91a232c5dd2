''' <summary>
''' Loads an assembly by its full name through Assembly.Load and, only when that throws
''' FileNotFoundException, falls back to Assembly.LoadFrom with the stored path. Other load errors
''' propagate unchanged. Both values come from the constructor and can be replaced through the
''' properties before GetAssembly is called.
''' </summary>
Public Class DllLoader

    Private m_DllPath As String
    Private m_DllFullName As String

    Public Sub New(ByVal sDllFullName As String, ByVal sDllPath As String)
        MyBase.New()
        m_DllFullName = sDllFullName
        m_DllPath = sDllPath
    End Sub

    Public Function GetAssembly() As System.Reflection.Assembly
        Try
            Return System.Reflection.Assembly.Load(m_DllFullName)
        Catch ex As IO.FileNotFoundException
            Return System.Reflection.Assembly.LoadFrom(m_DllPath)
        End Try
    End Function


    Public Property DllPath() As String
        Get
            DllPath = m_DllPath
        End Get
        Set(ByVal Value As String)
            m_DllPath = Value
        End Set
    End Property


    Public Property DllFullName() As String
        Get
            DllFullName = m_DllFullName
        End Get
        Set(ByVal Value As String)
            m_DllFullName = Value
        End Set
    End Property

End Class
