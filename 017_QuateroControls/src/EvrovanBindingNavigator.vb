''' <summary>
''' Extends the standard BindingNavigator so its record counter reads in singular or plural German
''' wording. On each RefreshItems event the count format is switched between the one-record and
''' many-record text, but only while the format is already one of those two strings, so any other
''' format is left alone. SetRecordCountWithoutBindingSource writes the counter text directly, for
''' callers that have no BindingSource.
''' </summary>
Public Class EvrovanBindingNavigator
    Inherits BindingNavigator

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyBase.New(container)
    End Sub
    Public Sub New(ByVal bindingSource As System.Windows.Forms.BindingSource)
        MyBase.New(bindingSource)
    End Sub
    Public Sub New(ByVal addStandardItems As Boolean)
        MyBase.New(addStandardItems)
    End Sub


    Private Sub EvrovanBindingNavigator_RefreshItems(ByVal sender As Object,
                                                   ByVal e As System.EventArgs) Handles MyBase.RefreshItems
        Try
            If Me.BindingSource IsNot Nothing Then
                If Me.BindingSource.DataSource IsNot Nothing Then
                    If Me.CountItemFormat = "{0} Sätze" Or _
                       Me.CountItemFormat = "{0} Satz" Then
                        ' The bound table's row count picks the form: 1 row gives "{0} Satz",
                        ' while 0 or 2 rows give "{0} Sätze". A DataSource that is not a DataTable
                        ' makes this cast throw, which lands in the Catch and is only printed to
                        ' the debug output.
                        If CType(Me.BindingSource.DataSource,
                                 DataTable).Rows.Count = 1 Then
                            Me.CountItemFormat = "{0} Satz"
                        Else
                            Me.CountItemFormat = "{0} Sätze"
                        End If
                    Else
                        'Uns intessieren nur Ereignisse, die "{0} Satz" oder "{0} Sätze" beinhalten
                        Exit Sub
                    End If
                Else
                    'DataSource ist nothing
                    Exit Sub
                End If
            Else
                'BindingSource ist Nothing
                Exit Sub
            End If
        Catch exc As Exception
            Debug.Print("#EvrovanBindingNavigator.EvrovanBindingNavigator_RefreshItems#" & vbCrLf & _
                        exc.Message)
        End Try
    End Sub


    Public Sub SetRecordCountWithoutBindingSource(nRecordCount As Integer)
        If Me.CountItem IsNot Nothing Then
            ' Negative counts show as "0 Sätze", and only exactly 1 uses the singular. For
            ' example, 5 gives "5 Sätze".
            If nRecordCount < 0 Then nRecordCount = 0
            If nRecordCount = 1 Then
                Me.CountItem.Text = "1 Satz"
            Else
                Me.CountItem.Text = CStr(nRecordCount) & " Sätze"
            End If
            Me.CountItem.Enabled = True
        End If
    End Sub

End Class
