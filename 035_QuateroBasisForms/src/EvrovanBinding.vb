' Wraps the WinForms Binding so a caller can set the data-source null value in the same call that
' creates the binding. Six constructors mirror the base overloads one to one. Each inserts
' dataSourceNullValue as the fourth argument and passes every other argument through unchanged.
' After the base constructor has built the binding, the value is assigned to DataSourceNullValue,
' which Binding writes into the data source when the control's value is null or empty.
Imports System.Windows.Forms

Public Class EvrovanBinding
    Inherits Binding

    Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, ByVal dataSourceNullValue As Object)
        ' Assigning after the base call replaces the base default of DBNull.Value with the
        ' caller's value.
        MyBase.New(propertyName, dataSource, dataMember)
        Me.DataSourceNullValue = dataSourceNullValue
    End Sub

    Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, ByVal dataSourceNullValue As Object, ByVal formattingEnabled As Boolean)
        MyBase.New(propertyName, dataSource, dataMember, formattingEnabled)
        Me.DataSourceNullValue = dataSourceNullValue
    End Sub

    Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, ByVal dataSourceNullValue As Object, ByVal formattingEnabled As Boolean, ByVal dataSourceUpdateMode As System.Windows.Forms.DataSourceUpdateMode)
        MyBase.New(propertyName, dataSource, dataMember, formattingEnabled, dataSourceUpdateMode)
        Me.DataSourceNullValue = dataSourceNullValue
    End Sub

    ''' <summary>
    ''' nullValue and dataSourceNullValue work in opposite directions: nullValue is shown in the
    ''' control when the source holds DBNull, while dataSourceNullValue goes back to the source when
    ''' the control is empty.
    ''' </summary>
    Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, ByVal dataSourceNullValue As Object, ByVal formattingEnabled As Boolean, ByVal dataSourceUpdateMode As System.Windows.Forms.DataSourceUpdateMode, ByVal nullValue As Object)
        MyBase.New(propertyName, dataSource, dataMember, formattingEnabled, dataSourceUpdateMode, nullValue)
        Me.DataSourceNullValue = dataSourceNullValue
    End Sub

    Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, ByVal dataSourceNullValue As Object, ByVal formattingEnabled As Boolean, ByVal dataSourceUpdateMode As System.Windows.Forms.DataSourceUpdateMode, ByVal nullValue As Object, ByVal formatString As String)
        MyBase.New(propertyName, dataSource, dataMember, formattingEnabled, dataSourceUpdateMode, nullValue, formatString)
        Me.DataSourceNullValue = dataSourceNullValue
    End Sub

    Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, ByVal dataSourceNullValue As Object, ByVal formattingEnabled As Boolean, ByVal dataSourceUpdateMode As System.Windows.Forms.DataSourceUpdateMode, ByVal nullValue As Object, ByVal formatString As String, ByVal formatInfo As System.IFormatProvider)
        MyBase.New(propertyName, dataSource, dataMember, formattingEnabled, dataSourceUpdateMode, nullValue, formatString, formatInfo)
        Me.DataSourceNullValue = dataSourceNullValue
    End Sub

End Class
