''' <summary>
''' A dialog that records which radio button the user picked, as a tpAnlegenAuswahlOption, when OK
''' is clicked. The caller reads the choice through Auswahl after the dialog returns OK. In
''' BeimBearbeiten mode the radTermin option is hidden and radArbeitsauftrag is preselected.
''' </summary>
Public Class tpAnlegenAuswahl

    Public Enum tpAuswahlOptionAnsicht

        BeimAnlegen = 0
        BeimBearbeiten = 1

    End Enum
    Public Sub New()
        Me.New(tpAuswahlOptionAnsicht.BeimAnlegen)
    End Sub

    Public Sub New(ByVal Ansicht As tpAuswahlOptionAnsicht)
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' In this mode radTermin is unchecked and hidden, so NurTermin cannot be chosen in the
        ' dialog.
        If Ansicht = tpAuswahlOptionAnsicht.BeimBearbeiten Then

            radTermin.Checked = False
            radTermin.Visible = False
            radArbeitsauftrag.Checked = True

        End If

    End Sub

    Private m_Auswahl As tpAnlegenAuswahlOption

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' If no radio button is checked, m_Auswahl keeps its earlier value, and the dialog still
        ' returns OK.
        If radTermin.Checked Then

            m_Auswahl = tpAnlegenAuswahlOption.NurTermin

        ElseIf radArbeitsauftrag.Checked Then

            m_Auswahl = tpAnlegenAuswahlOption.MitArbeitsauftrag

        ElseIf radWartungsauftrag.Checked Then

            m_Auswahl = tpAnlegenAuswahlOption.MitWartungsauftrag

        End If
        ' DialogResult is set before Close so that a ShowDialog caller sees OK and can then read
        ' Auswahl.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()


    End Sub

    Public Property Auswahl As tpAnlegenAuswahlOption
        Get
            Return m_Auswahl
        End Get
        Set(value As tpAnlegenAuswahlOption)
            m_Auswahl = value
        End Set
    End Property
End Class
