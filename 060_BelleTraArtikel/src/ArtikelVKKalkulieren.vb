' Shows a modal dialog comparing an article's old and new purchase and selling prices, and
' recalculates the selling price and trade margin as the new values are edited. OpenKalkulation
' fills the form, computes both margins, shows it, and on OK copies the edited prices back through
' its ByRef arguments. Leave handlers on the three edit fields reformat the entry, derive the
' gross selling price from a markup, and round it by table when intUseRundungID is positive.
Imports Quatero.Basis.Datentypen

Public Class ArtikelVKKalkulieren

    ''' <summary>
    ''' VAT rate as a fraction (0.19 for 19%), set by OpenKalkulation before HandelsspannenBerechnen
    ''' runs.
    ''' </summary>
    Friend dblMWSTSatz As Double
    ''' <summary>
    ''' Zero or less means no table rounding is applied to the selling price.
    ''' </summary>
    Private intUseRundungID As Integer

    Public Sub New(ByVal UseRundungID As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        AddHandler Me.EKNeu.Leave, AddressOf EingabeNeuerWert_Leave
        AddHandler Me.VKNeu.Leave, AddressOf EingabeNeuerWert_Leave
        AddHandler Me.ProzAufschlagNeu.Leave, AddressOf EingabeNeuerWert_Leave

        intUseRundungID = UseRundungID

    End Sub

    Private Sub cmdZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZurück.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Friend Shared Function FormatBetrag(ByVal Betrag As Double) As String
        FormatBetrag = Format(Betrag, "#,##0.00")
    End Function

    Public Shared Function OpenKalkulation(ByVal EKNettoAlt As Double, ByVal VKAlt As Double, _
                                           ByRef EKNeu As Double, ByRef VKNeu As Double, _
                                           ByVal MWSTSatz As Double, ByVal UseRundungID As Integer) As Boolean

        With New ArtikelVKKalkulieren(UseRundungID)
            .EKAlt.Text = FormatBetrag(EKNettoAlt)
            .VKAlt.Text = FormatBetrag(VKAlt)
            .EKNeu.Text = FormatBetrag(EKNeu)
            .VKNeu.Text = FormatBetrag(VKNeu)
            .dblMWSTSatz = MWSTSatz
            .HandelsspannenBerechnen()

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Values are read back from the formatted text, so they carry at most two
                ' decimals.
                VKNeu = CDbl(.VKNeu.Text)
                EKNeu = CDbl(.EKNeu.Text)
                Return True
            Else
                Return False
            End If
        End With

    End Function

    Private Sub EingabeNeuerWert_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            With DirectCast(sender, TextBox)
                ' Text that fails to convert raises here, and the empty catch then leaves the
                ' remaining fields as they are.
                .Text = FormatBetrag(Convert.ToDouble(.Text))
            End With

            'VK Bei Eingabe aus Aufschlag
            If sender.Equals(Me.ProzAufschlagNeu) Then
                If intUseRundungID > 0 Then
                    ' Markup is entered as a fraction: EK 10, markup 0.50 and VAT 0.19 give 10 ×
                    ' 1.5 × 1.19 = 17.85 gross before table rounding.
                    Me.VKNeu.Text = FormatBetrag(UtilDouble.RundeLautTabelle(Convert.ToDouble(Me.EKNeu.Text) * (1.0# + Convert.ToDouble(Me.ProzAufschlagNeu.Text)) * (1.0# + Me.dblMWSTSatz), intUseRundungID))
                Else
                    Me.VKNeu.Text = FormatBetrag(Convert.ToDouble(Me.EKNeu.Text) * (1.0# + Convert.ToDouble(Me.ProzAufschlagNeu.Text)) * (1.0# + Me.dblMWSTSatz))
                End If
            Else
                ' Leaving EKNeu only re-rounds the existing selling price, while leaving VKNeu
                ' keeps the typed value.
                If Not sender.Equals(Me.VKNeu) Then
                    If intUseRundungID > 0 Then
                        Me.VKNeu.Text = FormatBetrag(UtilDouble.RundeLautTabelle(Convert.ToDouble(Me.VKNeu.Text), intUseRundungID))
                    End If
                End If
            End If
            Me.SpanneNeu.Text = Format(NeueHandelsspanneBerechnen(Convert.ToDouble(Me.EKNeu.Text), Me.dblMWSTSatz, Convert.ToDouble(Me.VKNeu.Text)), "0.0%")


        Catch ex As Exception

        End Try

    End Sub

    Public Sub HandelsspannenBerechnen()

        Me.SpanneAlt.Text = Format(NeueHandelsspanneBerechnen(Convert.ToDouble(Me.EKAlt.Text), dblMWSTSatz, Convert.ToDouble(Me.VKAlt.Text)), "0.0%")
        Me.SpanneNeu.Text = Format(NeueHandelsspanneBerechnen(Convert.ToDouble(Me.EKNeu.Text), dblMWSTSatz, Convert.ToDouble(Me.VKNeu.Text)), "0.0%")

    End Sub

    ''' <summary>
    ''' Margin is measured on the net selling price: VK 119 at 0.19 VAT is 100 net, and EK 60 gives
    ''' (100 − 60) / 100 = 0.4, shown as 40.0%.
    ''' </summary>
    Public Shared Function NeueHandelsspanneBerechnen(ByVal EKNetto As Double, ByVal MWSTSatz As Double, ByVal VK As Double) As Double
        Dim dblVKNetto As Double

        dblVKNetto = VK / (1.0# + MWSTSatz)
        Return (dblVKNetto - EKNetto) / dblVKNetto

    End Function
End Class
