' Gathers small support types for the grid and form controls. These are keyed collections of
' filter entries, a designer-editable description of a default grid column with its collection, a
' six-field list item, a button that resets a grid's saved column layout, and a date picker. The
' keyed collections take each key from the item itself, so keys must be unique within a
' collection. The reset button stores an empty entry under the grid's EvrovanDGVRegistryKey and
' then calls the grid's LoadOptions. The date picker sets its custom format when it is first
' created and hands value changes to an optional callback later, through the message queue.
Option Strict On
Option Explicit On 

Imports System.Windows.Forms
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry

Public Class evrovanDataGridFilterFeldCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of Integer, evrovanDataGridFilterFeld)

    ''' <summary>
    ''' The key is the item's ColumnIndex, so adding a second item with an index already present
    ''' throws ArgumentException. Changing an item's ColumnIndex after adding it does not update the
    ''' lookup.
    ''' </summary>
    Protected Overrides Function GetKeyForItem(ByVal item As evrovanDataGridFilterFeld) As Integer
        Return item.ColumnIndex
    End Function
End Class

Public Class EvrovanDataGridViewDefaultColumn
    Private m_Name As String = "ColumnName0"
    Private m_DisplayIndex As Integer = 0
    Private m_Visible As Boolean = True
    Private m_Width As Integer = 100

    ''' <summary>
    ''' Lets lists show the column by Name. When Name counts as empty to UtilString.IsStringLeer,
    ''' the full type name is returned instead.
    ''' </summary>
    Public Overrides Function ToString() As String
        If UtilString.IsStringLeer(m_Name) Then
            Return MyBase.ToString()
        Else
            Return m_Name
        End If
    End Function

    ''' <summary>
    ''' Each DefaultValue matches its field's initial value, so a designer writes the property into
    ''' code only when it differs. The other two attributes repaint the property grid and mark the
    ''' parent property as changed.
    ''' </summary>
    <RefreshPropertiesAttribute(RefreshProperties.Repaint)> _
    <NotifyParentProperty(True)> _
    <DefaultValue(GetType(String), "ColumnName0")> _
    Public Property Name() As String
        Get
            Return m_Name
        End Get
        Set(ByVal value As String)
            m_Name = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid but still read and written in code.
    ''' </summary>
    <Browsable(False)> _
    Public Property DisplayIndex() As Integer
        Get
            Return m_DisplayIndex
        End Get
        Set(ByVal value As Integer)
            m_DisplayIndex = value
        End Set
    End Property

    <RefreshPropertiesAttribute(RefreshProperties.Repaint)> _
    <NotifyParentProperty(True)> _
    <DefaultValue(GetType(Boolean), "True")> _
    Public Property Visible() As Boolean
        Get
            Return m_Visible
        End Get
        Set(ByVal value As Boolean)
            m_Visible = value
        End Set
    End Property

    <RefreshPropertiesAttribute(RefreshProperties.Repaint)> _
    <NotifyParentProperty(True)> _
    <DefaultValue(GetType(Integer), "100")> _
    Public Property Width() As Integer
        Get
            Return m_Width
        End Get
        Set(ByVal value As Integer)
            m_Width = value
        End Set
    End Property
End Class

Public Class EvrovanDataGridViewDefaultColumnCollection
    Inherits System.Collections.ObjectModel.Collection(Of EvrovanDataGridViewDefaultColumn)
End Class

''' <summary>
''' Holds six text fields, of which Feld1 also serves as DisplayValue.
''' </summary>
Public Class DataGridViewMCItem
    Implements IDataGridViewMCItem

    Private m_Feld1 As String
    Private m_Feld2 As String
    Private m_Feld3 As String
    Private m_Feld4 As String
    Private m_Feld5 As String
    Private m_Feld6 As String

    ''' <summary>
    ''' Copies the six strings into a new item; because strings are immutable, later changes to
    ''' either item do not reach the other.
    ''' </summary>
    Public Function CopyObject() As IDataGridViewMCItem Implements IDataGridViewMCItem.CopyObject
        Return New DataGridViewMCItem With {.Feld1 = m_Feld1, .Feld2 = m_Feld2, .Feld3 = m_Feld3, .Feld4 = m_Feld4, .Feld5 = m_Feld5, .Feld6 = m_Feld6}
    End Function

    Public Property DisplayValue() As String Implements IDataGridViewMCItem.DisplayValue
        Get
            Return m_Feld1
        End Get
        Set(ByVal value As String)
            ' Writes through Feld1, the same field the getter reads.
            Feld1 = value
        End Set
    End Property

    ''' <summary>
    ''' Needs columns named Feld1 to Feld6. A missing column raises ArgumentException, which stops
    ''' loading silently: with only Feld1 and Feld2 present, those two are taken and Feld3 to Feld6
    ''' keep their previous values. Nothing, or a row without columns, changes nothing.
    ''' </summary>
    Public Sub SetValues(ByVal dr As DataRow) Implements IDataGridViewMCItem.SetValues
        If dr IsNot Nothing AndAlso dr.ItemArray.Count > 0 Then
            Try
                m_Feld1 = UtilString.NZ(dr("Feld1"))
                m_Feld2 = UtilString.NZ(dr("Feld2"))
                m_Feld3 = UtilString.NZ(dr("Feld3"))
                m_Feld4 = UtilString.NZ(dr("Feld4"))
                m_Feld5 = UtilString.NZ(dr("Feld5"))
                m_Feld6 = UtilString.NZ(dr("Feld6"))
            Catch ex As ArgumentException

            End Try
        End If
    End Sub

    Public Property Feld1() As String
        Get
            Return m_Feld1
        End Get
        Set(ByVal value As String)
            m_Feld1 = value
        End Set
    End Property
    Public Property Feld2() As String
        Get
            Return m_Feld2
        End Get
        Set(ByVal value As String)
            m_Feld2 = value
        End Set
    End Property
    Public Property Feld3() As String
        Get
            Return m_Feld3
        End Get
        Set(ByVal value As String)
            m_Feld3 = value
        End Set
    End Property
    Public Property Feld4() As String
        Get
            Return m_Feld4
        End Get
        Set(ByVal value As String)
            m_Feld4 = value
        End Set
    End Property
    Public Property Feld5() As String
        Get
            Return m_Feld5
        End Get
        Set(ByVal value As String)
            m_Feld5 = value
        End Set
    End Property
    Public Property Feld6() As String
        Get
            Return m_Feld6
        End Get
        Set(ByVal value As String)
            m_Feld6 = value
        End Set
    End Property
End Class

Public Class EvrovanDataGridSqlFilterCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of String, EvrovanDataGridSqlFilter)

    ''' <summary>
    ''' The column name is the key, so two filters on the same FilterColumn cannot be held at once;
    ''' the second Add throws ArgumentException.
    ''' </summary>
    Protected Overrides Function GetKeyForItem(ByVal item As EvrovanDataGridSqlFilter) As String
        Return item.FilterColumn
    End Function
End Class

Public Class EvrovanDataGridSqlFilter
    Private _FilterColumn As String
    Public Property FilterColumn() As String
        Get
            Return _FilterColumn
        End Get
        Set(ByVal value As String)
            _FilterColumn = value
        End Set
    End Property
    Private _Filter As String
    Public Property Filter() As String
        Get
            Return _Filter
        End Get
        Set(ByVal value As String)
            _Filter = value
        End Set
    End Property
    Private _FilterSQL As String
    Public Property FilterSQL() As String
        Get
            Return _FilterSQL
        End Get
        Set(ByVal value As String)
            _FilterSQL = value
        End Set
    End Property

End Class

Public Class EvrovanDataGridViewResetButton
    Inherits EvrovanButton

    Private m_ReferedDataGridView As EvrovanDataGridView
    Public Sub New()
        MyBase.New()

        EvrovanButtonSize = EvrovanButtonSizeOption.KleinerButton
        EvrovanImageKey = "TabellenGrid"
    End Sub
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()

        ' Any Text assigned before the control is first created is cleared here.
        Me.Text = ""
    End Sub
    Private Sub EvrovanDataGridViewResetButton_Click(sender As Object, e As EventArgs) Handles Me.Click
        ' Without a ReferedDataGridView the click does nothing, because the shared method ignores
        ' Nothing.
        ResetDataGridViewColumnsLayout(m_ReferedDataGridView)
    End Sub
    ''' <summary>
    ''' With an empty EvrovanDGVRegistryKey the user gets a warning and nothing is stored.
    ''' Otherwise the saved entry is overwritten with an empty string before LoadOptions is
    ''' called, so the reload follows the cleared entry. Passing Nothing does nothing.
    ''' </summary>
    Public Shared Sub ResetDataGridViewColumnsLayout(ByVal evrovanDataGridView As EvrovanDataGridView)
        If evrovanDataGridView IsNot Nothing Then
            If UtilString.IsStringLeer(evrovanDataGridView.EvrovanDGVRegistryKey) Then
                MsgBox("Der EvrovanDGVRegistryKey für " & evrovanDataGridView.Name & " ist leer!", MsgBoxStyle.Exclamation)
            Else
                RegistryStr.SaveSetting(RegistrySection.EvrovanDataGridViewOptions, evrovanDataGridView.EvrovanDGVRegistryKey, "")
                evrovanDataGridView.LoadOptions()
            End If
        End If
    End Sub

    Public Property ReferedDataGridView() As EvrovanDataGridView
        Get
            Return m_ReferedDataGridView
        End Get
        Set(ByVal value As EvrovanDataGridView)
            m_ReferedDataGridView = value
        End Set
    End Property
End Class

Public Class EvrovanDateTimePicker
    Inherits DateTimePicker

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' A text sets the date, read in the current culture, as the Windows control does (Mono's control
    ''' reads only its own display format and throws on any other, e.g. on Text = Date.Today).
    ''' </summary>
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            ' Nothing or an empty string goes to the base unchanged. Any other text must parse as
            ' a date in the current culture, or Date.Parse throws FormatException; otherwise the
            ' value, not the text, is set.
            If String.IsNullOrEmpty(value) Then MyBase.Text = value Else Me.Value = Date.Parse(value, Globalization.CultureInfo.CurrentCulture)
        End Set
    End Property

    ''' <summary>
    ''' Standard keeps the picker's own format. Tag shows day, month name and year; Monat shows
    ''' month name and year; Jahr shows only the year.
    ''' </summary>
    Public Enum EvrovanDateTimeLevel As Integer
        Standard
        Tag
        Monat
        Jahr
    End Enum

    ''' <summary>
    ''' The level is read only here, when the control is created. Changing
    ''' EvrovanDateTimePickerLevel afterwards leaves the format as it is. Standard keeps
    ''' whatever Format and CustomFormat were already set.
    ''' </summary>
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        If m_EvrovanDateTimeLevel <> EvrovanDateTimeLevel.Standard Then
            ' CustomFormat only applies while Format is Custom, so both are set together.
            MyBase.Format = DateTimePickerFormat.Custom
            Select Case m_EvrovanDateTimeLevel
                Case EvrovanDateTimeLevel.Tag
                    MyBase.CustomFormat = "dd. MMMM yyyy"
                Case EvrovanDateTimeLevel.Monat
                    MyBase.CustomFormat = "MMMM yyyy"
                Case EvrovanDateTimeLevel.Jahr
                    MyBase.CustomFormat = "yyyy"
            End Select
        End If
    End Sub


    ''' <summary>
    ''' DateChangedCalled is true only while BeginInvoke is being called. Each value change clears
    ''' MethodeCalled, and the first queued call that runs sets it. So several changes queued before
    ''' the message loop reaches them produce one callback, with the first change's arguments, and a
    ''' later change arms it again.
    ''' </summary>
    Private DateChangedCalled As Boolean
    Private MethodeCalled As Boolean
    Private m_ValueChangedCallback As EvrovanDateTimePicker_ValueChanged
    Private Sub EvrovanDateTimePicker_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        If Not DateChangedCalled And m_ValueChangedCallback IsNot Nothing Then
            DateChangedCalled = True
            MethodeCalled = False
            Try
                ' BeginInvoke defers the callback to the control's message loop, after the current
                ' change has finished. Without a window handle it throws
                ' InvalidOperationException, and that change is not forwarded; with no callback
                ' set, nothing is queued.
                BeginInvoke(New EvrovanDateTimePicker_ValueChanged(AddressOf Methode), New Object() {sender, e})
            Catch ex As InvalidOperationException
                Exit Sub
            Finally
                DateChangedCalled = False
            End Try
        End If
    End Sub
    Private Sub Methode(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not MethodeCalled Then
            MethodeCalled = True
            m_ValueChangedCallback.Invoke(sender, e)
        End If
    End Sub

    Public Property ValueChangedCallback() As EvrovanDateTimePicker_ValueChanged
        Get
            Return m_ValueChangedCallback
        End Get
        Set(ByVal value As EvrovanDateTimePicker_ValueChanged)
            m_ValueChangedCallback = value
        End Set
    End Property

    Private m_EvrovanDateTimeLevel As EvrovanDateTimeLevel = EvrovanDateTimeLevel.Standard
    Public Property EvrovanDateTimePickerLevel() As EvrovanDateTimeLevel
        Get
            Return m_EvrovanDateTimeLevel
        End Get
        Set(ByVal value As EvrovanDateTimeLevel)
            m_EvrovanDateTimeLevel = value
        End Set
    End Property
End Class
