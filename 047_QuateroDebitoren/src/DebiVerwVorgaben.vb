''' <summary>
''' Settings form that fills a view-option list and creates the debtor print form types when its
''' checkbox is ticked after loading.
''' </summary>
Public Class DebiVerwVorgaben
    ''' <summary>
    ''' Stays True until Load runs, so checkbox changes made during construction create nothing.
    ''' </summary>
    Private m_IsOpening As Boolean = True

    Public Sub New()
        InitializeComponent()

        LoadFormular()
    End Sub

#Region "Event Handler"

    Private Sub DebiVerwVorgaben_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_IsOpening = False
    End Sub

#End Region

#Region "Form laden"

    Private Sub LoadFormular()

        ' Entries alternate value and caption.
        Me.cmbAnsichtOption.SetWerteliste("0;leere Ansicht;1;offene Debitoren;2;letzte Auswahl")

    End Sub

#End Region

#Region "Events"

    Private Sub chkNetDrke_CheckedChanged(sender As Object, e As EventArgs) Handles chkNetDrke.CheckedChanged

        If Not m_IsOpening AndAlso chkNetDrke.Checked Then
            ' Shows a wait cursor while the lists are created.
            Me.Cursor = Cursors.WaitCursor
            'beim ersten mal hier alle standardlisten erstellen
            DebiDruckProvider.CreateDebitorenFormulartypen()
            Me.Cursor = Cursors.Default
        End If

    End Sub

#End Region

End Class
