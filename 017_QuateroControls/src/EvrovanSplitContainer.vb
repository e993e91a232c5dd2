Imports System.Windows.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo
Imports System.Drawing.Drawing2D
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel


''' <summary>
''' Diese Klasse leitet von der .Net-Klasse SplitContainer ab. Neben der Anpassung an das Quatero-Standard-Look&Feel
''' und verschiedenen Speicherfunktionen wird vor allem das Pinselobjekt für den Splitter zur Verfügung gestellt.
''' Wenn man die Eigenschaft EvrovanSplitterLineEnabled auf True setzt, kann man durch Setzen der Linien-Farbe und Linien-Breite
''' den Stil der Splitter-Anzeige beeinflussen. Er entspricht in der Standartausführung einem schattierten Rechteck.
''' </summary>
''' <remarks>Als Bezeichnung wurde einheitlich Splitter (nicht Splitteren) verwendet.</remarks>
Public Class EvrovanSplitContainer

    Inherits SplitContainer

    ' Backing-Fields

    Private m_EvrovanSCSplitterSaveOption As EvrovanSplitContainerSaveOption = EvrovanSplitContainerSaveOption.SaveNone
    ''' <summary>
    ''' Used as the registry value name under RegistrySection.EvrovanSplitterSize. An
    ''' ArgumentException from reading or writing it is reported in a message box that names
    ''' this control.
    ''' </summary>
    Private m_EvrovanSCSplitterRegistryKey As String
    Private m_EvrovanSCFixedPanel As FixedPanel = FixedPanel.Panel1
    Private m_EvrovanSCPanel2MinSize As Integer = 25
    ''' <summary>
    ''' The constructor widens this pen to 2. A pen assigned through EvrovanSplitterLinePen
    ''' replaces it, and the width of the new pen is used as it is.
    ''' </summary>
    Private m_EvrovanSplitterPen As New Drawing.Pen(Color.DarkGray)
    Private m_EvrovanSplitterLineEnabled As Boolean
    ''' <summary>
    ''' Fires once, 50 ms after LoadOptions, to apply the saved distance a second time when the
    ''' first assignment did not take it.
    ''' </summary>
    Private t As New Timer

    Public Sub New()

        MyBase.New()

        m_EvrovanSplitterPen.Width = 2

    End Sub


#Region "Blue Arrows"

    Protected Overrides Sub OnCreateControl()

        MyBase.OnCreateControl()

        ' At design time the registry is never read, so the layout set in the designer stays
        ' as it is.
        If Me.DesignMode = False Then
            LoadOptions()
        End If

    End Sub

#End Region

#Region "OnPaint"

    ''' <summary>
    ''' Falls die Eigenschaft "SplitterLineEnabled=True" wird der Splitter mit einer Linie versehen.
    ''' Als Verlauf/Stärke/Farbe wird die Eigenschaft "SplitterLinePen" verwendet.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        ' Den Event der Basisklasse aufrufen
        MyBase.OnPaint(e)

        ' Nur falls "SplitterLineEnabled = True"
        If m_EvrovanSplitterLineEnabled Then

            ' Drawing errors go only to debug output, so the rest of the paint still
            ' completes.
            Try

                ' Vertikale Ausrichtung
                If Me.Orientation = Orientation.Vertical Then
                    ' Eine vertikale Linie in der Mitte des Splitters zeichnen
                    Dim p1 As New Point(Me.SplitterRectangle.Left + 2, Me.SplitterRectangle.Top + 8)
                    ' The line sits 2 px in from the splitter's left edge and is inset 8 px at
                    ' each end. For example, Left=100, Top=0, Height=300 gives a line from
                    ' (102,8) to (102,292).
                    Dim p2 As New Point(Me.SplitterRectangle.Left + 2, Me.SplitterRectangle.Top + Me.SplitterRectangle.Height - 8)
                    e.Graphics.DrawLine(m_EvrovanSplitterPen, p1, p2)
                Else
                    ' Eine horizontale Linie in der Mitte des Splitters zeichnen
                    Dim p1 As New Point(Me.SplitterRectangle.Left + 8, Me.SplitterRectangle.Top + 2)
                    Dim p2 As New Point(Me.SplitterRectangle.Left + Me.SplitterRectangle.Width - 8, Me.SplitterRectangle.Top + 2)
                    e.Graphics.DrawLine(m_EvrovanSplitterPen, p1, p2)
                End If

            Catch ex As Exception
                Debug.Print("#EvrovanSplitContainer.OnPaint()#: " & ex.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Sorgt dafür, dass die Linie (Splittereigenschaft "SplitterLineEnabled=True") immer in die Mitte des Splitters gezeichnet wird.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub EvrovanSplitContainer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' The whole control is repainted on resize only while the line is enabled, so the line
        ' follows the splitter's new position.
        If m_EvrovanSplitterLineEnabled Then
            ' Hierdurch wird beim Verschieben des Splitters die Linie jeweils in die Mitte des Splitters gezeichnet
            Me.Refresh()
        End If

    End Sub

#End Region

#Region "Registry"


    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Saving comes before the base Dispose, while SplitterDistance still holds the user's
        ' value. At design time nothing is written.
        If Me.DesignMode = False Then
            SaveOptions()
        End If
        MyBase.Dispose(disposing)
    End Sub


    Private Sub TimerEventProcessor(ByVal myObject As Object, ByVal myEventArgs As EventArgs)

        ' Stopping first makes this a single retry.
        t.Stop()
        ' The value is read again from the registry rather than cached, because layout may
        ' have changed it since LoadOptions.
        SplitterDistance = GetSize()
        Me.Refresh()

    End Sub


    Private Sub LoadOptions()

        ' Holding Shift while the control is created skips the restore and keeps the layout
        ' from the designer.
        If m_EvrovanSCSplitterSaveOption = EvrovanSplitContainerSaveOption.SaveSplitterWidht AndAlso _
                                                                       Not UtilDienst.IsShiftPressed Then

            ' FixedPanel and Panel2MinSize are applied only on this restore path. With
            ' SaveNone the base values stay.
            FixedPanel = m_EvrovanSCFixedPanel

            Dim savedSize As Integer = GetSize()
            SplitterDistance = savedSize
            Panel2MinSize = m_EvrovanSCPanel2MinSize

            ' If the control did not keep the saved value, it is set again from the timer once
            ' layout has had 50 ms to settle.
            If savedSize <> SplitterDistance Then
                AddHandler t.Tick, AddressOf TimerEventProcessor
                t.Interval = 50
                t.Start()
            End If

        End If

    End Sub

    Sub SaveOptions()

        If m_EvrovanSCSplitterSaveOption = EvrovanSplitContainerSaveOption.SaveSplitterWidht Then

            Try
                RegistryInt.SaveSetting(RegistrySection.EvrovanSplitterSize, EvrovanSCSplitterRegistryKey, MyBase.SplitterDistance)
            Catch ex As ArgumentException
                MsgBox("Die EvrovanSCSplitterRegistryKey Eigenschaft wurde im Control " & Name & " nicht festgelegt!", MsgBoxStyle.Critical)
            End Try

        End If

    End Sub

    Private Function GetSize() As Integer

        Try
            ' When nothing is stored yet, the current distance is returned. After the error
            ' message the function ends without a Return, so it yields 0.
            Return RegistryInt.GetSetting(RegistrySection.EvrovanSplitterSize, EvrovanSCSplitterRegistryKey, MyBase.SplitterDistance)
        Catch ex As ArgumentException
            MsgBox("Die EvrovanSCSplitterRegistryKey Eigenschaft wurde im Control " & Name & " nicht festgelegt!", MsgBoxStyle.Critical)
        End Try

    End Function


#End Region


#Region "Properties"

    ''' <summary>
    ''' Only SaveSplitterWidht turns on loading and saving. The default, SaveNone, does neither.
    ''' </summary>
    Public Property EvrovanSCSplitterSaveOption() As EvrovanSplitContainerSaveOption
        Get
            Return m_EvrovanSCSplitterSaveOption
        End Get
        Set(ByVal Value As EvrovanSplitContainerSaveOption)
            m_EvrovanSCSplitterSaveOption = Value
        End Set
    End Property


    Public Property EvrovanSCSplitterRegistryKey() As String
        Get
            Return m_EvrovanSCSplitterRegistryKey
        End Get
        Set(ByVal Value As String)
            m_EvrovanSCSplitterRegistryKey = Value
        End Set
    End Property


    Public Property EvrovanSCFixedPanel() As FixedPanel
        Get
            Return m_EvrovanSCFixedPanel
        End Get
        Set(ByVal Value As FixedPanel)
            m_EvrovanSCFixedPanel = Value
        End Set
    End Property


    Public Property EvrovanSCPanel2MinSize() As Integer
        Get
            Return m_EvrovanSCPanel2MinSize
        End Get
        Set(ByVal Value As Integer)
            m_EvrovanSCPanel2MinSize = Value
        End Set
    End Property

    ''' <summary>
    ''' Legt fest, ob in den Splittern eine Strich-Linie gezeichnet wird.
    ''' Die Eigenschaften "EvrovanSplitterLinePen" legt die Einstellungen für das zu verwendende Pen-Objekt fest.
    ''' </summary>
    ''' <remarks>Standardmäßig wird eine Grauschattierte Linie - ähnlich der Form.Splitter-Linie unter Office 2007 verwendet.</remarks>
    <DefaultValue(GetType(Boolean), "False")> _
    Public Property EvrovanSplitterLineEnabled() As Boolean
        Get
            Return m_EvrovanSplitterLineEnabled
        End Get
        Set(ByVal value As Boolean)
            m_EvrovanSplitterLineEnabled = value
        End Set
    End Property


    ''' <summary>
    ''' Die Pen-Eigenschaft kann zur Anpassung der Farbe und Breite der Splitter-Linie verwendet werden.
    ''' Hierfür müssen die Eigenschaft "SplitterLineEnabled" auf True und der "SplitterLineColor" entsprechende Wert(e) gesetzt sein. 
    ''' </summary>
    ''' <value>Ein Pen-Objekt</value>
    ''' <remarks>Wird für Panel 2 (der "Partner"-Panel) eine MinSize kleiner 25 vergeben, kann diese beim Neustart wieder erhöht werden. TypVorschlag: 25 Pixel, ausser NULL</remarks>
    Public Property EvrovanSplitterLinePen() As Pen
        Get
            Return m_EvrovanSplitterPen
        End Get
        Set(ByVal Value As Pen)
            ' Assigning a pen does not repaint. The new pen is used at the next paint.
            m_EvrovanSplitterPen = Value
        End Set
    End Property


#End Region


End Class
