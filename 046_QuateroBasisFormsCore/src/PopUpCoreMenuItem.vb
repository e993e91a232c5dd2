' Wraps one ToolStripMenuItem so a submenu can be filled with the same calls PopUpCore offers,
' which here add to DropDownItems. Image keys resolve through PopUpCore.PopUpBilder, so that
' shared list must be set before any constructor or overload that takes an image runs.
' AddItemMenue nests another wrapper's item, and GetToolStripMenuItem passes the built item on to
' PopUpCore.AddItemMenue.
Imports System.Windows.Forms

Public Class PopUpCoreMenuItem
    Protected m_MenuItem As ToolStripMenuItem

    Public Sub New(ByVal text As String)
        m_MenuItem = New ToolStripMenuItem(text)
    End Sub

    Public Sub New(ByVal text As String, ByVal image As String)
        ' An unknown key yields Nothing, so the item has no icon.
        m_MenuItem = New ToolStripMenuItem(text, PopUpCore.PopUpBilder.Images(image))
    End Sub
    Public Sub New(ByVal text As String, ByVal image As String, ByVal Enabled As Boolean)
        m_MenuItem = New ToolStripMenuItem(text, PopUpCore.PopUpBilder.Images(image))
        ' A disabled parent item cannot open its drop-down, so none of its children can be
        ' reached.
        m_MenuItem.Enabled = Enabled
    End Sub

    Sub AddItem(ByVal text As String, ByVal e As EventHandler)
        m_MenuItem.DropDownItems.Add(text, Nothing, e)
    End Sub

    Sub AddItem(ByVal text As String, ByVal image As String, ByVal e As EventHandler)
        m_MenuItem.DropDownItems.Add(text, PopUpCore.PopUpBilder.Images(image), e)
    End Sub

    Sub AddItem(ByVal text As String, ByVal image As String, ByVal e As EventHandler, ByVal Enabled As Boolean)
        Dim item As ToolStripItem = m_MenuItem.DropDownItems.Add(text, PopUpCore.PopUpBilder.Images(image), e)
        item.Enabled = Enabled
    End Sub

    Sub AddItem(ByVal text As String, ByVal image As String, ByVal e As EventHandler, ByVal Enabled As Boolean, ByVal Tag As String)
        Dim item As ToolStripItem = m_MenuItem.DropDownItems.Add(text, PopUpCore.PopUpBilder.Images(image), e)
        item.Enabled = Enabled
        ' The Tag lets a shared handler tell items apart through its sender.
        item.Tag = Tag
    End Sub
    Sub AddItemSeperator()
        m_MenuItem.DropDownItems.Add(New ToolStripSeparator)
    End Sub

    Sub AddItemTextBox(ByRef textBox As ToolStripTextBox)
        m_MenuItem.DropDownItems.Add(textBox)
    End Sub

    Sub AddItemCombobox(ByRef cmbBox As ToolStripComboBox)
        m_MenuItem.DropDownItems.Add(cmbBox)
    End Sub

    Sub AddItemMenue(ByRef menuItem As PopUpCoreMenuItem)
        m_MenuItem.DropDownItems.Add(menuItem.GetToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Returns the live item, so entries added after it has been handed to a menu still appear
    ''' there.
    ''' </summary>
    Function GetToolStripMenuItem() As ToolStripMenuItem
        Return m_MenuItem
    End Function
End Class
