' Designer-generated partial form class built on a shared base form. It declares a toolbar button
' with its separator and eight table layout panels, plus private form-level state: five
' SqlConnectResult holders, three row indices, a model collection, a model ID, a form reference
' and four Boolean flags. The constructor builds the controls, and Dispose releases the component
' container before handing off to the base class.
Imports Quatero.Basis.Datenbank
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ZeitErfArbeitszeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tssFlexModell As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnFlexModell As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel

    ''' <summary>
    ''' Fields declared with Dim are private to the form instance; the Boolean flags below start as
    ''' False.
    ''' </summary>
    Dim SqlRe As SqlConnectResult
    Dim SqlReKat As SqlConnectResult
    Dim SqlReMA As SqlConnectResult
    Dim SqlReIntervall As SqlConnectResult
    Dim SqlReIntervall2 As SqlConnectResult
    Dim rowIndex As Integer
    Dim rowIndexKat As Integer
    Dim rowIndexTI As Integer
    Dim ModellCollection As ZeitErfWochenModellCollection
    Dim ModellID As Integer
    Dim isClicked As Boolean = False
    Dim NewIntervall As Boolean = False
    Dim NewTIntervall As Boolean = False
    Dim gebundenTI As Boolean = False
    Dim objZFWochenmodell As ZeitErfWochenModellForm

    ''' <summary>
    ''' Calling InitializeComponent builds the designer controls; until then the WithEvents fields
    ''' stay Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Nothing check covers a form without designer components; base Dispose runs either
        ' way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
