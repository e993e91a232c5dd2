Public Class KrediVerwZahlung

    Private m_Kreditor As Kreditor
    Private m_ParentForm As Krediuebersicht

    Public Sub New(ByVal nParentForm As Krediuebersicht, ByVal nKreditor As Kreditor)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        SetRechnung(nParentForm, nKreditor)
    End Sub

    ''' <summary>
    ''' Re-applies the stored parent form and creditor so callers need not pass them again.
    ''' </summary>
    Private Sub SetRechnung()
        SetRechnung(m_ParentForm, m_Kreditor)
    End Sub

    ''' <summary>
    ''' The constructor also goes through here; this only stores both references.
    ''' </summary>
    Public Sub SetRechnung(ByVal nParentForm As Krediuebersicht, ByVal nKreditor As Kreditor)
        m_ParentForm = nParentForm
        m_Kreditor = nKreditor
    End Sub
End Class
