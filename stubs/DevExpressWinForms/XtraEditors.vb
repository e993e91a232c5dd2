' STAND-IN: the DevExpress WinForms editors the time recording's forms use (DateEdit, CalendarControl,
' ToggleSwitch), not to be had here. Each one is a plain Windows Forms control with the members the
' forms set and read: DateEdit is a DateTimePicker showing Properties.DisplayFormat, CalendarControl a
' MonthCalendar, ToggleSwitch a CheckBox showing OnText/OffText. Looks (skins, Vista views) are kept
' but have no effect.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Global.DevExpress.Utils
    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class
End Namespace

Namespace Global.DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Combo
    End Enum

    Public Enum DateEditCalendarViewType
        MonthInfo
        YearInfo
        YearsInfo
        YearsGroupInfo
    End Enum

    Public Class EditorButton
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public Property Kind As ButtonPredefines
    End Class

    Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)
        Public Sub AddRange(buttons As EditorButton())
            For Each b In buttons : Add(b) : Next
        End Sub
    End Class

    ''' <summary>A month calendar; DateTimeCommit is raised when the user picks a day.</summary>
    Public Class CalendarControl
        Inherits MonthCalendar
        Public Event DateTimeCommit As EventHandler
        Public ReadOnly Property CalendarTimeProperties As New Repository.RepositoryItemDateEdit
        Public ReadOnly Property View As DateEditCalendarViewType = DateEditCalendarViewType.MonthInfo
        Public Property EditValue As Object
            Get
                Return SelectionStart
            End Get
            Set(value As Object)
                If TypeOf value Is Date Then SetDate(CDate(value))
            End Set
        End Property
        Protected Overrides Sub OnDateSelected(e As DateRangeEventArgs)
            MyBase.OnDateSelected(e)
            RaiseEvent DateTimeCommit(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace

Namespace Global.DevExpress.XtraEditors.Repository
    Public Class MaskProperties
        Public Property EditMask As String = ""
    End Class

    Public Class LookAndFeel
        Public Property SkinMaskColor As System.Drawing.Color
        Public Property SkinMaskColor2 As System.Drawing.Color
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

    Public Class RepositoryItem
        Implements ISupportInitialize
        Public ReadOnly Property LookAndFeel As New LookAndFeel
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItem
        Public Property AllowNullInput As Utils.DefaultBoolean = Utils.DefaultBoolean.Default
        Public Property CalendarTimeEditing As Utils.DefaultBoolean = Utils.DefaultBoolean.Default
        Public ReadOnly Property Buttons As New Controls.EditorButtonCollection
        Public ReadOnly Property DisplayFormat As New Utils.FormatInfo
        Public ReadOnly Property EditFormat As New Utils.FormatInfo
        Public ReadOnly Property Mask As New MaskProperties
        Public Property VistaCalendarInitialViewStyle As VistaCalendarInitialViewStyle
        Public Property VistaCalendarViewStyle As VistaCalendarViewStyle
        Private _CalendarTimeProperties As RepositoryItemDateEdit
        Public ReadOnly Property CalendarTimeProperties As RepositoryItemDateEdit
            Get
                If _CalendarTimeProperties Is Nothing Then _CalendarTimeProperties = New RepositoryItemDateEdit
                Return _CalendarTimeProperties
            End Get
        End Property
    End Class

    Public Class RepositoryItemToggleSwitch
        Inherits RepositoryItem
        Public Property OnText As String = "On"
        Public Property OffText As String = "Off"
    End Class
End Namespace

Namespace Global.DevExpress.XtraEditors
    Public Enum VistaCalendarInitialViewStyle
        MonthView
        YearView
        YearsGroupView
    End Enum

    Public Enum VistaCalendarViewStyle
        [Default]
        MonthView
        YearView
        YearsGroupView
    End Enum

    ''' <summary>A date box; EditValue is Nothing while empty, DateTime falls back to DateTime.MinValue.</summary>
    Public Class DateEdit
        Inherits DateTimePicker
        Public Event EditValueChanged As EventHandler
        Public ReadOnly Property Properties As New Repository.RepositoryItemDateEdit
        Private _leer As Boolean = True

        Public Property EditValue As Object
            Get
                Return If(_leer, Nothing, CObj(Value))
            End Get
            Set(value As Object)
                _leer = value Is Nothing OrElse TypeOf value Is DBNull
                ' Clearing only marks the box as empty. The underlying DateTimePicker still shows
                ' its last date, whereas a DevExpress DateEdit shows an empty box.
                If Not _leer Then Me.Value = CDate(value) Else OnValueChanged(EventArgs.Empty)
            End Set
        End Property

        Public Property DateTime As Date
            Get
                Return If(_leer, Date.MinValue, Value)
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return If(_leer, "", Value.ToString(If(Properties.DisplayFormat.FormatString = "", "d", Properties.DisplayFormat.FormatString)))
            End Get
            Set(value As String)
                Dim d As Date
                EditValue = If(Date.TryParse(value, d), CObj(d), Nothing)
            End Set
        End Property

        ''' <summary>
        ''' Does nothing in this stub, whereas DevExpress selects the editor's whole text.
        ''' </summary>
        Public Sub SelectAll()
        End Sub

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ' The display format is applied once, when the control is created, so a FormatString
            ' set later is not shown; DevExpress applies it at any time. Mask and EditFormat are
            ' never read.
            If Properties.DisplayFormat.FormatString <> "" Then
                Format = DateTimePickerFormat.Custom
                CustomFormat = Properties.DisplayFormat.FormatString
            End If
        End Sub
    End Class

    ''' <summary>An on/off switch: a check box that shows OnText or OffText.</summary>
    Public Class ToggleSwitch
        Inherits CheckBox
        Public Event EditValueChanged As EventHandler
        Public ReadOnly Property Properties As New Repository.RepositoryItemToggleSwitch
        Public Property IsOn As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            ' The caption is set only when the state changes, so it stays empty until then,
            ' whereas DevExpress shows OffText from the start.
            Text = If(Checked, Properties.OnText, Properties.OffText)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
    End Class
End Namespace
