' Provides a base form with a pin button and properties for linking it to a parent window, a
' parent PinForm, an Office ribbon and a PinFormType. On Load it moves the button to the top right
' corner, shows or hides it according to PinFormButtonVisible, and brings it to the front. The
' setters only store their values.
Imports Microsoft.Office.Tools.Ribbon
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datenbank
Partial Public Class PinForm
    Inherits EvrovanForm

#Region "Beziehung"
    Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.


    End Sub

    ''' <summary>
    ''' With a form 400 pixels wide and a 24 pixel button, Left becomes 400 − 32 = 368, which leaves
    ''' 8 pixels to the outer edge. PinFormButtonVisible has to be set before Load, because nothing
    ''' here applies a later change.
    ''' </summary>
    Private Sub PinForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Button Pin aktivieren 

        '' Button Pin passe nach oben rechts im Formular an

        btnPin.Left = Me.Width - (btnPin.Width + 8)

        ' PinButton visible/invisible
        btnPin.Visible = Me.PinFormButtonVisible

        ' Keeps the button above any other control that covers the same area.
        btnPin.BringToFront()

    End Sub

    Private Sub PinForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub btnPin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPin.Click

    End Sub
#End Region

#Region "Funktionen"

#End Region

#Region "Properties"
    ''' <summary>
    ''' Stored exactly as passed in, with no check that the handle belongs to a real window.
    ''' </summary>
    Private m_ParentHandle As IntPtr
    Public Property ParentHandle() As IntPtr
        Get
            Return Me.m_ParentHandle
        End Get
        Set(ByVal value As IntPtr)
            Me.m_ParentHandle = value
        End Set
    End Property

    Private m_PinFormType As PinFormType
    Public Property PinFormType() As PinFormType
        Get
            Return m_PinFormType
        End Get
        Set(ByVal value As PinFormType)
            m_PinFormType = value
        End Set
    End Property

    Private m_PinFormParent As PinForm
    Public Property PinFormParent() As PinForm
        Get
            Return m_PinFormParent
        End Get
        Set(ByVal value As PinForm)
            m_PinFormParent = value
        End Set
    End Property

    Private m_PinFormOfficeRibbon As Microsoft.Office.Tools.Ribbon.OfficeRibbon = Nothing
    Public Property PinFormOfficeRibbon() As Microsoft.Office.Tools.Ribbon.OfficeRibbon
        Get
            Return m_PinFormOfficeRibbon
        End Get
        Set(ByVal value As Microsoft.Office.Tools.Ribbon.OfficeRibbon)
            m_PinFormOfficeRibbon = value
        End Set
    End Property

    Private m_PinFormButtonVisible As Boolean
    Public Property PinFormButtonVisible() As Boolean
        Get
            Return m_PinFormButtonVisible
        End Get
        Set(ByVal value As Boolean)
            m_PinFormButtonVisible = value
        End Set
    End Property

#End Region

End Class
