Imports Quatero.Basis.Datenbank

Partial Public Class AdrDetailsKonto

    ''' <summary>The panel's fields follow the main form's address row.</summary>
    Public Sub ShowAdresse(ByVal nAdresse As Adresse) Implements IAdrDetailForm.ShowAdresse
        If nAdresse IsNot Nothing Then m_Adresse = nAdresse
        AdresseBinden(Me, m_MainForm.bsAdr)
    End Sub

    Public Property Adresse As Adresse Implements IAdrDetailForm.Adresse
        Get
            Return m_Adresse
        End Get
        Set(value As Adresse)
            m_Adresse = value
        End Set
    End Property

    Public Property SqlRe As SqlConnectResult Implements IAdrDetailForm.SqlRe
        Get
            Return m_MainForm.AdrSqlRe
        End Get
        Set(value As SqlConnectResult)
            m_MainForm.AdrSqlRe = value
        End Set
    End Property

    ''' <summary>Commits the field being edited to the address row.</summary>
    Public Sub SetDataChangesToMain() Implements IAdrDetailForm.SetDataChangesToMain
        BindungenSchreiben(Me)
        m_MainForm.AdrCurrentAdresse = m_Adresse
    End Sub

    ''' <summary>A right click opens the tree's menu.</summary>
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Right AndAlso m_MainForm IsNot Nothing AndAlso m_MainForm.AdrBaum IsNot Nothing Then m_MainForm.AdrBaum.CreatePopUpMenue(Me, False)
    End Sub

    ''' <summary>The global tiered discounts can be edited only while tiered discounts are on.</summary>
    Private Sub SetControlStatus()
        EditGlobaleStaffelrabatte.Enabled = chkStaffelrabattAktiv.Checked
    End Sub

    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel
        ShowAdresse(m_Adresse)
    End Sub

End Class
