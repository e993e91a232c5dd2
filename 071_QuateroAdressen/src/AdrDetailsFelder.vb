Imports Quatero.Basis.Datenbank

''' <summary>
''' A detail panel of fields of the address row itself: one labelled box per column, bound to the
''' main form's address row (AdresseBinden), so Speichern in the main form writes them.
''' </summary>
Public Class AdrDetailsFelder
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IAdrDetailForm

    Protected m_Adresse As Adresse
    Protected m_MainForm As AdrMain
    Protected ReadOnly pnlFelder As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True, .Name = "pnlFelder"}

    ''' <summary>Felder: column names; "?" before a name makes a check box.</summary>
    Protected Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain, ByVal Felder As String())
        MyBase.New()
        m_Adresse = nAdresse
        m_MainForm = nMainForm
        EvrovanFormControlsEnabledSetzen = True
        pnlFelder.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 130))
        pnlFelder.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Controls.Add(pnlFelder)
        For Each Feld In Felder
            If Feld.StartsWith("?") Then
                FeldHinzufuegen(New CheckBox With {.Name = "chk" & Feld.Substring(1), .Text = Feld.Substring(1), .AutoSize = True}, "")
            Else
                FeldHinzufuegen(New Quatero.Controls.EvrovanTextBox With {.Name = "txt" & Feld, .Width = 320}, Feld)
            End If
        Next
    End Sub

    Protected Sub FeldHinzufuegen(ByVal Ctl As Control, ByVal Bezeichnung As String)
        pnlFelder.Controls.Add(New Label With {.Text = Bezeichnung, .AutoSize = True, .Anchor = AnchorStyles.Left})
        pnlFelder.Controls.Add(Ctl)
    End Sub

    Private Sub AdrDetailsFelder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowAdresse(m_Adresse)
    End Sub

    Public Overridable Sub ShowAdresse(ByVal nAdresse As Adresse)
        If nAdresse IsNot Nothing Then m_Adresse = nAdresse
        AdresseBinden(Me, m_MainForm.bsAdr)
    End Sub

    Public Property Adresse As Adresse
        Get
            Return m_Adresse
        End Get
        Set(value As Adresse)
            m_Adresse = value
        End Set
    End Property

    Public Property SqlRe As SqlConnectResult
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

    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel
        ShowAdresse(m_Adresse)
    End Sub

End Class
