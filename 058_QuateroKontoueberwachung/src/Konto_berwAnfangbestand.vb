''' <summary>
''' Dialog form that asks for an opening balance for the given account's booking month, showing the
''' account's currency code, and on OK converts the typed amount to a Double that the caller reads
''' through AnfangsBestand.
''' </summary>
Public Class KontoüberwAnfangbest

    Private m_Konto As Konto
    Private m_AnfangsBestand As Double
    ''' <summary>
    ''' The account stored here is read in Load for its name, booking month and currency.
    ''' </summary>
    Public Sub New(ByVal Konto As Quatero.Kontoueberwachung.Konto)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_Konto = Konto

    End Sub

    Private Sub KontoüberwAnfangbest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblText.Text = "Bitte geben Sie einen anfangsbestand für das Konto '" & m_Konto.Kontoname & "' und den Buchungsmonat '" & MonthName(m_Konto.BuchungsMonat.Month, False) & ", " & m_Konto.BuchungsMonat.Year & "'"

        lblWährung.Text = m_Konto.GetWährung.WKZ
        Me.txtBetrag.Focus()
    End Sub

    Private Sub KontoüberwAnfangbest_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' On a modal form, setting DialogResult closes it only after this handler returns, so the
        ' amount below is still stored first.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        m_AnfangsBestand = Quatero.Basis.Datentypen.UtilDouble.NZ(Me.txtBetrag.Text)

    End Sub

    Public Property AnfangsBestand() As Double
        Get
            Return m_AnfangsBestand
        End Get
        Set(ByVal value As Double)
            m_AnfangsBestand = value
        End Set
    End Property
End Class
