''' <summary>
''' A dialog asks how a vacation or sick-leave booking is split: whole day, morning half, afternoon
''' half or hours. The choice is exposed through Result. The constructor sets the captions from the
''' booking kind and shows the hours option only when the booking is not day-wise. The radio handler
''' keeps a single option checked and sets Result from the checked button's Tag. Callers read Result
''' after the form closes, and any close other than OK leaves noResult.
''' </summary>
Public Class ZeitErfBuchenUrlaubKrankKSTAbfrage

    Public Enum UrlaubKrankKSTAbfrageResult
        ganzerTag
        halberVorm
        halberNachm
        Stunden
        noResult
    End Enum

    Public Enum UrlaubKrankKSTAbfrageArt
        Urlaub = 3
        Krank = 4

    End Enum

    Private Property Art As UrlaubKrankKSTAbfrageArt
    Private Property Tageweise As Boolean

    ''' <summary>
    ''' Until a button is checked, Result holds the enum default ganzerTag, the member with value 0.
    ''' </summary>
    Public Property Result As UrlaubKrankKSTAbfrageResult
    ''' <summary>
    ''' Starts True so that closing by any path other than OK reports noResult.
    ''' </summary>
    Private blnOhneErgebnis As Boolean = True

    Public Sub New(ByVal enArt As UrlaubKrankKSTAbfrageArt, ByVal blnTageweise As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Me.Art = enArt
        Me.Tageweise = blnTageweise
        If Me.Art = UrlaubKrankKSTAbfrageArt.Urlaub Then
            Me.Text = "Kostenstelle Urlaub"
            Me.gbAuswahl.Text = "Urlaub wird gebucht"
        ElseIf Me.Art = UrlaubKrankKSTAbfrageArt.Krank Then
            Me.Text = "Kostenstelle Krank"
            Me.gbAuswahl.Text = "Krank wird gebucht"
        End If
        If blnTageweise = True Then
            Me.rbStunden.Visible = False
        Else
            Me.rbStunden.Visible = True
        End If
    End Sub

    Private Sub rb_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbGanzTag.CheckedChanged, rbhalbNachm.CheckedChanged, rbHalbVorm.CheckedChanged, rbStunden.CheckedChanged
        Dim rb As Controls.EvrovanRadioButton = TryCast(sender, Controls.EvrovanRadioButton)
        ' Unchecking the other buttons below re-enters this handler with Checked False, so only
        ' the newly checked button acts.
        If rb.Checked = True Then
            ' Any Tag other than 1, 2 or 3, including an unset one, is treated as a whole day.
            Select Case rb.Tag
                Case 1 'halber Tag vormittags
                    Me.rbGanzTag.Checked = False
                    Me.rbhalbNachm.Checked = False
                    Me.rbStunden.Checked = False
                    Me.Result = UrlaubKrankKSTAbfrageResult.halberVorm
                Case 2 'halber Tag Nachmittags
                    Me.rbGanzTag.Checked = False
                    Me.rbHalbVorm.Checked = False
                    Me.rbStunden.Checked = False
                    Me.Result = UrlaubKrankKSTAbfrageResult.halberNachm
                Case 3 'Stundenweise
                    Me.rbGanzTag.Checked = False
                    Me.rbHalbVorm.Checked = False
                    Me.rbhalbNachm.Checked = False
                    Me.Result = UrlaubKrankKSTAbfrageResult.Stunden
                Case Else
                    Me.rbHalbVorm.Checked = False
                    Me.rbhalbNachm.Checked = False
                    Me.rbStunden.Checked = False
                    Me.Result = UrlaubKrankKSTAbfrageResult.ganzerTag
            End Select

        End If
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' Cleared before Close because the Closing handler runs during Close and would otherwise
        ' overwrite Result.
        Me.blnOhneErgebnis = False
        Me.Close()
    End Sub

    Private Sub MyBase_Closing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closing
        If blnOhneErgebnis Then
            Me.Result = UrlaubKrankKSTAbfrageResult.noResult
        End If

    End Sub
End Class
