' Modal question dialog shown when a template is inserted, which reports one of three results to
' the caller. The append button gives Yes when the settings checkbox is ticked and Ignore
' otherwise, and the new button gives No.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Vorgaben.EvrovanVorgaben
Imports Quatero.Basis.Forms

''' <summary>
''' Nicht die übliche evrovanMsgBox sondern eine angepasste für die Abfrage beim Vorlageneinfügen.
''' </summary>
''' <remarks></remarks>
Public Class MsgBoxVorlageAnhaengen
    Inherits Quatero.Basis.Forms.EvrovanForm

    Public Sub New()
        MyBase.New()

        Call InitializeComponent()
        Me.PictureBox1.Image = Drawing.SystemIcons.Question.ToBitmap

    End Sub

    ''' <summary>
    ''' Assigning DialogResult closes the modal form with that result.
    ''' </summary>
    Private Sub btnAnhaengen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnhaengen.Click
        If Me.cbEinstellungenUebernehmen.Checked = True Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Ignore
        End If
    End Sub

    Private Sub btnNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNeu.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

End Class
