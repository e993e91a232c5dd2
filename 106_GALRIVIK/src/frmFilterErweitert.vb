''' <summary>
''' Collects five text filters and hands them to the owning order form. OK or Enter in any text box
''' strips asterisks, uppercases the values, passes them to FilterSetzen and then calls
''' FilterAusblenden(False). Back only calls FilterAusblenden(True). The customer search fills the
''' pickup name box from the search result.
''' </summary>
Public Class frmFilterErweitert

    ''' <summary>
    ''' Each property returns its text box content with surrounding spaces trimmed.
    ''' </summary>
    Public ReadOnly Property ISBN() As String
        Get
            Return Trim(txt_ISBN.Text)
        End Get

    End Property

    Public ReadOnly Property Abholername() As String
        Get
            Return Trim(txt_Abholername.Text)
        End Get
    End Property

    Public ReadOnly Property Bestellkennzeichen() As String
        Get
            Return Trim(txt_Bestellkennzeichen.Text)
        End Get
    End Property

    Public ReadOnly Property Datum() As String
        Get
            Return Trim(txt_Datum.Text)
        End Get
    End Property

    Public ReadOnly Property Titel() As String
        Get
            Return Trim(txt_Titel.Text)
        End Get
    End Property

    Private frmOrder As GALRIVIK_OrderV2

    Public Sub New(ByRef frmGALRIVIKOrder As GALRIVIK_OrderV2)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        frmOrder = frmGALRIVIKOrder

    End Sub

    Private Sub cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OK.Click
        setFilter()
    End Sub

    Private Sub cmd_Zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Zurueck.Click
        frmOrder.FilterAusblenden(True)
    End Sub

    ''' <summary>
    ''' One handler serves all five text boxes, so Enter in any of them behaves like OK.
    ''' </summary>
    Private Sub setFilter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Bestellkennzeichen.KeyUp, txt_Datum.KeyUp, txt_ISBN.KeyUp, txt_Titel.KeyUp, txt_Abholername.KeyUp
        If e.KeyCode = Keys.Enter Then
            setFilter()
        End If
    End Sub

    Private Sub setFilter()
        ' Arguments go in the order ISBN, date, title, order code, pickup name, which differs from
        ' the property order; " ab*c " becomes "ABC".
        frmOrder.FilterSetzen(UCase(ISBN.Replace("*", "")), UCase(Datum.Replace("*", "")), UCase(Titel.Replace("*", "")), UCase(Bestellkennzeichen.Replace("*", "")), UCase(Abholername.Replace("*", "")))
        frmOrder.FilterAusblenden(False)
    End Sub

    Private Sub cmd_KundeSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KundeSuchen.Click
        Me.Visible = False
        ' The box receives the customer number with prefix, not a name.
        Me.txt_Abholername.Text = ObjectHandler.Extensions.Kundenverwaltung.KundeSuchen(Me.txt_Abholername.Text, False).KundennummerMitPräfix
        Me.Visible = True
    End Sub

End Class
