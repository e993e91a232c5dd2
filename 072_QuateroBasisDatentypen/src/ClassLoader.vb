''' <summary>
''' Creates an object of a class that lies in a library loaded at run time, so a part can reach a
''' part above it without a reference. The library is found as DllLoader finds it: by its full
''' name, else by its path.
''' </summary>
Public Class ClassLoader
    Inherits DllLoader

    Private m_ClassName As String

    ''' <summary>
    ''' Without a path and class name, only GetInstanceByName can be used.
    ''' </summary>
    Public Sub New(ByVal sDllFullName As String)
        Me.New(sDllFullName, "", "")
    End Sub

    Public Sub New(ByVal sDllFullName As String, ByVal sDllPath As String, ByVal sClassName As String)
        MyBase.New(sDllFullName, sDllPath)
        m_ClassName = sClassName
    End Sub

    ''' <summary>
    ''' The class named by ClassName, or Nothing when the library does not hold it.
    ''' </summary>
    Public Function GetLoadType() As Type
        Return GetAssembly().GetType(m_ClassName)
    End Function

    ''' <summary>
    ''' A new object of the class; the arguments go to the constructor that fits them.
    ''' </summary>
    Public Function GetInctance(ByVal ParamArray Args() As Object) As Object
        Return Activator.CreateInstance(GetLoadType(), Args)
    End Function

    ''' <summary>
    ''' A new object of the library's class with this name, whatever its namespace; Nothing when
    ''' there is none.
    ''' </summary>
    Public Function GetInstanceByName(ByVal Name As String) As Object
        For Each LoadType As Type In GetAssembly().GetTypes()
            If LoadType.Name = Name Then Return Activator.CreateInstance(LoadType)
        Next
        Return Nothing
    End Function

    Public Property ClassName() As String
        Get
            Return m_ClassName
        End Get
        Set(ByVal Value As String)
            m_ClassName = Value
        End Set
    End Property

End Class
