' Declares two contracts: a tree provider that receives a TreeView, its main node and a host form,
' and the host form surface that the provider uses. Through that surface the provider reaches
' cursor, position, detail holder, search-cancel flag, help context and address navigator
' controls.
Option Strict Off

Imports System.Windows.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls
Imports Quatero.Adressen.Allgemein

Public Interface IKDBaumProvider
    Sub Init()
    ''' <summary>
    ''' Passes tree, root node and host form in one call.
    ''' </summary>
    Sub SetProviderParameters(ByVal Baum As TreeView, ByVal MainNode As TreeNode, ByVal MainForm As IBaumMainForm)
    Sub ShowAdresse(ByVal SuchAdr As Adresse)
    Sub CreatePopUpMenueBaum()
    Property BearbeitenStatus() As Boolean
    Sub LoadVorgabewerte()
    Sub OpenEinstellungenKundendienst()
    Sub Dispose()
End Interface

#Region " Parameter-Interface "

Public Interface IBaumMainForm
    Property Cursor() As System.Windows.Forms.Cursor
    Property Location() As System.Drawing.Point
    Property DetailFormHolder() As SubFormHolder
    Property MDIParent() As Form
    ''' <summary>
    ''' Readable and writable, so a provider can both check and reset the cancel request.
    ''' </summary>
    Property SucheAbbrechenClicked() As Boolean
    Property EvrovanFormHilfeKontext() As EvrovanHilfeKontextIDs

    Property BindingNavigatorAdressen() As System.Windows.Forms.BindingNavigator
    Property BindingNavigatorAdressenCountLabel() As System.Windows.Forms.ToolStripLabel
    Property BindingNavigatorAdressenSucheAbbrechenButton() As System.Windows.Forms.ToolStripButton
End Interface

#End Region
