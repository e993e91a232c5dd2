''' <summary>
''' Modal dialog that asks for a reason, either picked from a combo box filled with the given values
''' or typed as free text, plus an optional note in "Parkgrund" mode. The shared
''' GetStornierungsGrund builds the form, shows it, and returns the filled Result or Nothing. The
''' constructor stores the mode flags, Load switches which inputs are visible, and the OK handler
''' copies the chosen text into Eingabe and StornierungsGrund. FormClosed turns every close other
''' than OK into Cancel.
''' </summary>
Public Class MareonStornierungsgrund

    ''' <summary>
    ''' Stays Nothing until OK is clicked, so a cancelled dialog leaves it empty.
    ''' </summary>
    Public Property Eingabe As Result

#Region "Structures"
    Class Result
        Public Property KurzText As String
        Public Property Notiz As String
    End Class
#End Region

#Region "Public Functions"
    Public Shared Function GetStornierungsGrund(ByVal nFesterStornoGrund As Boolean, ByVal nStornierungsGründe As String,
                                  Optional ByVal nParkNotizEingabe As Boolean = False) As Result
        Dim Dialog As New MareonStornierungsgrund(nFesterStornoGrund, nStornierungsGründe, nParkNotizEingabe)
        ' Only OK or Cancel can arrive here, because FormClosed maps every other result to Cancel.
        If Not Dialog.ShowDialog = DialogResult.Cancel Then
            Return Dialog.Eingabe
        End If
        Return Nothing
    End Function
#End Region

#Region "Members"
    Private m_FesterStornoGrund As Boolean
    Private m_StornierungsGründe As String
    Private m_ParkNotizEingabe As Boolean
#End Region

    Public Sub New(ByVal nFesterStornoGrund As Boolean, ByVal nStornierungsGründe As String, ByVal nParkNotizEingabe As Boolean)
        InitializeComponent()
        m_FesterStornoGrund = nFesterStornoGrund
        m_StornierungsGründe = nStornierungsGründe
        m_ParkNotizEingabe = nParkNotizEingabe
    End Sub

    Private Sub MareonStornierungsgrund_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m_FesterStornoGrund = True Then
            cmbStornoGrund.Visible = True
            txtStornoGrund.Visible = False
            ' The combo box is used only in fixed-reason mode.
            cmbStornoGrund.SetWerteliste(m_StornierungsGründe)
        Else
            cmbStornoGrund.Visible = False
            txtStornoGrund.Visible = True
        End If
        If m_ParkNotizEingabe = True Then
            ' The note box is made visible here only when both flags are True.
            If m_FesterStornoGrund = True Then
                txtParkNotiz.Visible = True
            End If
            lblStornierungsgrund.Text = "Parkgrund"
            Me.Text = "Parkgrund"
        End If
    End Sub


    Private Sub MareonStornierungsgrund_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing through Abbrechen or the window frame leaves a non-OK result, which becomes
        ' Cancel.
        If Not Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Eingabe = New Result
        If m_FesterStornoGrund = True Then
            StornierungsGrund = cmbStornoGrund.Text
            Eingabe.KurzText = cmbStornoGrund.Text
        Else
            StornierungsGrund = txtStornoGrund.Text
            Eingabe.KurzText = txtStornoGrund.Text
        End If

        ' Notiz stays Nothing unless note input was requested.
        If m_ParkNotizEingabe = True Then
            Eingabe.Notiz = txtParkNotiz.Text
        End If

        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Public Property StornierungsGrund() As String

End Class
