''' <summary>
''' A progress window whose setters each repaint and pump the message queue, so it stays responsive
''' while the caller works in a loop on the UI thread. Clicking cancel only sets the public
''' abbrechen flag. The next setCurrentValue call then closes the form, and callers can poll the
''' flag to stop their work.
''' </summary>
Public Class Progress
    Inherits LightForm

    Public abbrechen As Boolean = False

    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        abbrechen = True
    End Sub

    Sub setMax(ByVal maxValue As Long)
        progress_Download.Maximum = maxValue
        reload()
    End Sub

    Sub setCurrentValue(ByVal currentValue As Long)
        progress_Download.Value = currentValue
        lblSizeProcess.Text = currentValue.ToString & " von " & progress_Download.Maximum.ToString
        reload()
        If abbrechen = True Then Me.Close()
    End Sub


    Sub setMinValue(ByVal MinValue As Long)
        progress_Download.Minimum = MinValue
        reload()
    End Sub


    Sub setUeberschrift(ByVal Uberschrift As String)
        lbl_Ueberschrift.Text = Uberschrift
        reload()

    End Sub
    Sub setInfoText(ByVal InfoText As String)
        lbl_InfoText.Text = InfoText
        reload()
    End Sub




    Sub New(ByVal MaxValue As Long, ByVal StartValue As Long, Optional ByVal MinValue As Long = 0, Optional ByVal Ueberschrift As String = "Bitte warten...", Optional ByVal InfoText As String = "")
        InitializeComponent()

        ' Value is set before Minimum, so StartValue must already lie between the default minimum
        ' 0 and MaxValue, or the ProgressBar throws.
        setMax(MaxValue)
        setCurrentValue(StartValue)
        setMinValue(MinValue)
        setInfoText(InfoText)
        setUeberschrift(Ueberschrift)

    End Sub

    Private Sub reload()
        Me.Refresh()
        Application.DoEvents()
    End Sub

End Class
