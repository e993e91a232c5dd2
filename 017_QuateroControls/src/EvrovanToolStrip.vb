Imports System
Imports System.Windows.Forms
Imports Quatero.Basis.IxmeTo
Imports System.ComponentModel

''' <summary>
''' ToolStrip that chooses its RenderMode from the operating system once, at runtime creation.
''' </summary>
Public Class EvrovanToolStrip

    Inherits ToolStrip

    Private m_EvrovanStyleEnabled As Boolean = True

    ''' <summary>
    ''' Legt fest, ob in das ToolStrip-Control das Standarddesign übertragen wird.
    ''' </summary>
    <DefaultValue(GetType(Boolean), "True")> _
    Public Property EvrovanStyleEnabled() As Boolean
        Get
            Return m_EvrovanStyleEnabled
        End Get
        Set(ByVal value As Boolean)
            m_EvrovanStyleEnabled = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal items() As System.Windows.Forms.ToolStripItem)
        MyBase.New(items)
    End Sub

    ''' <summary>
    ''' Unter Windows XP und darunter wird das Professional-Display verwendet. Inkl. der System-Farben. 
    ''' Ab Vista wird die System-Darstellung verwendet. (Blaue Optik, UAC, etc...)
    ''' </summary>
    Private Sub EvrovanStyleSetzen()
        ' When disabled, the RenderMode set in the designer or in code is kept.
        If m_EvrovanStyleEnabled = False Then
            Exit Sub
        End If
        ' Win7 and XP get Professional. Every other value reported by GetBetriebsSystem gets
        ' System.
        Select Case UtilSystem.GetBetriebsSystem
            Case UtilSystem.BetriebsSystem.Windows7_Server2008R2, UtilSystem.BetriebsSystem.WindowsXP
                RenderMode = ToolStripRenderMode.Professional
            Case Else
                RenderMode = ToolStripRenderMode.System
        End Select
    End Sub

#Region "Überschriebene Methode"
    Protected Overrides Sub OnCreateControl()

        MyBase.OnCreateControl()

        If Me.DesignMode = False Then
            EvrovanStyleSetzen()
        End If

    End Sub

#End Region

End Class
