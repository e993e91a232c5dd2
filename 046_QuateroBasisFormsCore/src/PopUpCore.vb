' Builds a context menu for one control and shows it at the current mouse position. Items appear
' in the order of the calls. The image overloads look up keys in the shared PopUpBilder list, so
' that list must be set before those overloads run. Submenus come from PopUpCoreMenuItem objects.
' When the menu closes, the Closed handler repaints the container and then passes the original
' sender and arguments on to the optional ClosedEvent delegate.
Imports System.Windows.Forms

Public Class PopUpCore
    ''' <summary>
    ''' Shared by every instance and by PopUpCoreMenuItem. While it is Nothing, any overload that
    ''' takes an image key throws NullReferenceException.
    ''' </summary>
    Protected Shared s_PopUpBilder As System.Windows.Forms.ImageList

    Protected WithEvents m_ContextMenuStrip As New ContextMenuStrip
    Protected m_Container As Control
    Protected m_Visible As Boolean
    ''' <summary>
    ''' A plain delegate instead of an event, so each assignment replaces the previous handler.
    ''' </summary>
    Protected m_ClosedEvent As EventHandler

#Region " Constructor "
    Sub New(ByVal container As Control)
        m_Container = container
    End Sub
#End Region

#Region " Wartungsfunktionen "


    ''' <summary>
    ''' The handler is wired to the item's Click, and the item has no image.
    ''' </summary>
    Sub AddItem(ByVal text As String, ByVal e As EventHandler)
        m_ContextMenuStrip.Items.Add(text, Nothing, e)
    End Sub

    Sub AddItem(ByVal text As String, ByVal e As EventHandler, ByVal Enabled As Boolean)
        Dim item As ToolStripItem = m_ContextMenuStrip.Items.Add(text, Nothing, e)
        item.Enabled = Enabled
    End Sub

    ''' <summary>
    ''' An unknown image key yields Nothing, so the item appears without an icon instead of failing.
    ''' </summary>
    Sub AddItem(ByVal text As String, ByVal image As String, ByVal e As EventHandler)
        m_ContextMenuStrip.Items.Add(text, s_PopUpBilder.Images(image), e)
    End Sub

    Sub AddItem(ByVal text As String, ByVal image As String, ByVal e As EventHandler, ByVal Enabled As Boolean)
        Dim item As ToolStripItem = m_ContextMenuStrip.Items.Add(text, s_PopUpBilder.Images(image), e)
        item.Enabled = Enabled
    End Sub

    ''' <summary>
    ''' The Tag lets one shared handler tell items apart through the sender it receives.
    ''' </summary>
    Sub AddItem(ByVal text As String, ByVal image As String, ByVal e As EventHandler, ByVal Enabled As Boolean, ByVal Tag As String)
        Dim item As ToolStripItem = m_ContextMenuStrip.Items.Add(text, s_PopUpBilder.Images(image), e)
        item.Enabled = Enabled
        item.Tag = Tag
    End Sub
    Sub AddItemSeperator()
        m_ContextMenuStrip.Items.Add(New ToolStripSeparator)
    End Sub

    ''' <summary>
    ''' The caller's own instance goes into the menu, so the caller can read the text the user
    ''' typed.
    ''' </summary>
    Sub AddItemTextBox(ByRef textBox As ToolStripTextBox)
        m_ContextMenuStrip.Items.Add(textBox)
    End Sub

    Sub AddItemCombobox(ByRef cmbBox As ToolStripComboBox)
        m_ContextMenuStrip.Items.Add(cmbBox)
    End Sub

    ''' <summary>
    ''' Adds the wrapped ToolStripMenuItem, and its drop-down items then show as a submenu.
    ''' </summary>
    Sub AddItemMenue(ByRef menuItem As PopUpCoreMenuItem)
        m_ContextMenuStrip.Items.Add(menuItem.GetToolStripMenuItem)
    End Sub

    Sub Clear()
        m_ContextMenuStrip.Items.Clear()
    End Sub

    Sub Show()
        ' Control.MousePosition is in screen coordinates. PointToClient turns it into the
        ' container-relative point that Show(control, point) expects, so m_Container must not be
        ' Nothing here.
        m_ContextMenuStrip.Show(m_Container, m_Container.PointToClient(Control.MousePosition))
    End Sub

    Private Sub m_ContextMenuStrip_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles m_ContextMenuStrip.Closed
        If Not (m_Container Is Nothing) Then
            ' Repaints the area the menu covered.
            m_Container.Refresh()
        End If
        If Not m_ClosedEvent Is Nothing Then
            m_ClosedEvent.Invoke(sender, e)
        End If
    End Sub

#End Region


#Region " Properties "

    Public Shared Property PopUpBilder() As System.Windows.Forms.ImageList
        Get
            Return s_PopUpBilder
        End Get
        Set(ByVal Value As System.Windows.Forms.ImageList)
            s_PopUpBilder = Value
        End Set
    End Property

    Public Property ClosedEvent() As EventHandler
        Get
            Return m_ClosedEvent
        End Get
        Set(ByVal Value As EventHandler)
            m_ClosedEvent = Value
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return m_ContextMenuStrip.Visible
        End Get
        Set(ByVal Value As Boolean)
            m_ContextMenuStrip.Visible = Value
        End Set
    End Property

    Public Property ContextMenuStrip() As ContextMenuStrip
        Get
            Return m_ContextMenuStrip
        End Get
        Set(ByVal Value As ContextMenuStrip)
            ' With WithEvents, the Closed handler moves to the new strip. Items added before the
            ' swap stay on the old strip.
            m_ContextMenuStrip = Value
        End Set
    End Property

#End Region
End Class
