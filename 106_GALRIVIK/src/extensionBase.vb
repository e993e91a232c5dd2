''' <summary>
''' Gives access to the add-on parts of the program. It opens the AppStore form and hands out the
''' Kasse and Kundenverwaltung extension objects, each created on first read and then reused. The
''' Kasse extension receives this instance's clsUtils.
''' </summary>
Public Class extensionBase
    Protected objUtil As New clsUtils

    Public Sub OpenAppStore()
        Dim frm As New AppStore()
        frm.Show()

    End Sub
    ''' <summary>
    ''' The form is placed relative to ParentForm first. With Dialog True the call blocks until the
    ''' form closes; with False it returns at once.
    ''' </summary>
    Public Sub OpenAppStore(ParentForm As Form, Dialog As Boolean)
        Dim frm As New AppStore()
        objUtil.setlocation(frm, ParentForm)
        If Dialog Then
            frm.ShowDialog()
        Else
            frm.Show()
        End If

    End Sub


    Private m_extension_Kasse As extension_Kasse

    ''' <summary>
    ''' Assigning Nothing makes the next read create a fresh instance.
    ''' </summary>
    Public Property Kasse() As extension_Kasse
        Get
            If m_extension_Kasse Is Nothing Then
                m_extension_Kasse = New extension_Kasse(objUtil)
            End If
            Return m_extension_Kasse
        End Get
        Set(value As extension_Kasse)
            m_extension_Kasse = value
        End Set
    End Property

    Private m_extension_Kundenverwaltung As extension_Kundenverwaltung

    Public Property Kundenverwaltung() As extension_Kundenverwaltung
        Get
            If m_extension_Kundenverwaltung Is Nothing Then
                m_extension_Kundenverwaltung = New extension_Kundenverwaltung
            End If
            Return m_extension_Kundenverwaltung
        End Get
        Set(value As extension_Kundenverwaltung)
            m_extension_Kundenverwaltung = value
        End Set
    End Property

End Class
