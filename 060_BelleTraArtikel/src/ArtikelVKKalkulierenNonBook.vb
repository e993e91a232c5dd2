''' <summary>
''' A modal dialog for recalculating a non-book article's prices. It shows old and new list purchase
''' price, net purchase price and gross selling price side by side, with the derived discount,
''' markup and trading margin. OpenKalkulation fills the form, derives the percentages, shows the
''' dialog, and on OK writes the edited new values back through its ByRef arguments. Whenever one of
''' the five editable new-value boxes loses focus, a shared handler reformats it and recomputes the
''' dependent boxes, reading the VAT rate and rounding ID stored on the instance.
''' </summary>
Public Class ArtikelVKKalkulierenNonBook
    Private intUseRundungID As Integer
    Friend dblMWSTSatz As Double
    ''' <summary>
    ''' A rounding ID above zero turns on table rounding of each recomputed selling price; zero or
    ''' less leaves it unrounded.
    ''' </summary>
    Public Sub New(UseRundungID As Integer)
        InitializeComponent()
        ' All five boxes share one Leave handler, which branches on the sender.
        AddHandler EKNeu.Leave, AddressOf EingabeNeuerWert_Leave
        AddHandler VKNeu.Leave, AddressOf EingabeNeuerWert_Leave
        AddHandler ListenRabattNeu.Leave, AddressOf EingabeNeuerWert_Leave
        AddHandler ListenEKNeu.Leave, AddressOf EingabeNeuerWert_Leave
        AddHandler AufschlagNeu.Leave, AddressOf EingabeNeuerWert_Leave
        intUseRundungID = UseRundungID
    End Sub
    Public Shared Function OpenKalkulation(ByVal ListenEKAlt As Double, ByVal EKNettoAlt As Double, ByVal VKAlt As Double, ByRef ListenEKNeu As Double, ByRef EKNeu As Double, ByRef VKNeu As Double, ByVal MWSTSatz As Double, UseRundungID As Integer) As Boolean

        Dim ArtikelVKKalkulierenNonBook As ArtikelVKKalkulierenNonBook = New ArtikelVKKalkulierenNonBook(UseRundungID)

        ArtikelVKKalkulierenNonBook.ListenEKAlt.Text = FormatBetrag(ListenEKAlt)
        ArtikelVKKalkulierenNonBook.EKAlt.Text = FormatBetrag(EKNettoAlt)
        ArtikelVKKalkulierenNonBook.VKAlt.Text = FormatBetrag(VKAlt)

        ArtikelVKKalkulierenNonBook.ListenEKNeu.Text = FormatBetrag(ListenEKNeu)
        ArtikelVKKalkulierenNonBook.EKNeu.Text = FormatBetrag(EKNeu)
        ArtikelVKKalkulierenNonBook.VKNeu.Text = FormatBetrag(VKNeu)
        ArtikelVKKalkulierenNonBook.dblMWSTSatz = MWSTSatz

        If ListenEKAlt <> 0 Then
            ' The discount is a fraction shown through the "%" format: list 20.00 and net 15.00
            ' give 1 - 0.75 = 25.0%.
            ArtikelVKKalkulierenNonBook.ListenRabattAlt.Text = Format(1 - EKNettoAlt / ListenEKAlt, "0.0%")
        End If
        If ListenEKNeu <> 0 Then
            ArtikelVKKalkulierenNonBook.ListenRabattNeu.Text = Format(1 - EKNeu / ListenEKNeu, "0.0%")
        End If

        If VKAlt <> 0 Then
            ' The markup is measured against the gross cost: EK 10.00 at VAT 0.19 and VK 14.28
            ' give 14.28 / 11.90 - 1 = 20.0%.
            ArtikelVKKalkulierenNonBook.AufschlagAlt.Text = Format(VKAlt / (EKNettoAlt * (1 + MWSTSatz)) - 1, "0.0%")
        End If

        If VKNeu <> 0 Then
            ArtikelVKKalkulierenNonBook.AufschlagNeu.Text = Format((VKNeu / (EKNeu * (1 + MWSTSatz)) - 1), "0.0%")
        End If

        ArtikelVKKalkulierenNonBook.HandelsspannenBerechnen()

        If ArtikelVKKalkulierenNonBook.ShowDialog() = DialogResult.OK Then
            ' The formatted texts are turned back into Double by implicit string conversion.
            VKNeu = ArtikelVKKalkulierenNonBook.VKNeu.Text
            ListenEKNeu = ArtikelVKKalkulierenNonBook.ListenEKNeu.Text
            EKNeu = ArtikelVKKalkulierenNonBook.EKNeu.Text
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub EingabeNeuerWert_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim txt As TextBox = CType(sender, TextBox)
            ' A non-numeric entry throws here, and the outer Catch then skips the whole
            ' recalculation, leaving the other boxes as they were.
            txt.Text = FormatBetrag(Convert.ToDouble(txt.Text))

            If sender.Equals(ListenEKNeu) Then
                ' The discount box is read as a percent number, so 25 gives EK = list price ×
                ' 0.75.
                EKNeu.Text = FormatBetrag(ListenEKNeu.Text * (1 - ListenRabattNeu.Text / 100))
            ElseIf sender.Equals(ListenRabattNeu) Then
                EKNeu.Text = FormatBetrag(ListenEKNeu.Text * (1 - (ListenRabattNeu.Text / 100)))
            ElseIf sender.Equals(EKNeu) Then
                Try
                    ' The inner Try lets an empty or zero list price fail here without skipping
                    ' the selling-price step below.
                    ListenRabattNeu.Text = Format(1 - EKNeu.Text / ListenEKNeu.Text, "0.0%")
                Catch ex As Exception
                End Try
            ElseIf sender.Equals(VKNeu) Then
                AufschlagNeu.Text = Format((VKNeu.Text / (EKNeu.Text * (1 + dblMWSTSatz)) - 1), "0.0%")
            End If

            ' Any non-empty markup recomputes VK from EK, so a typed VK is replaced by what its
            ' markup reproduces. For example, EK 10, markup 20 and VAT 0.19 give 10 × 1.2 × 1.19 =
            ' 14.28.
            If Not AufschlagNeu.Text.ToString = "" Then
                VKNeu.Text = FormatBetrag(Convert.ToDouble(EKNeu.Text) * (1 + Convert.ToDouble(Replace(AufschlagNeu.Text, "%", "")) / 100) * (1 + dblMWSTSatz))
                If intUseRundungID > 0 Then
                    VKNeu.Text = FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.RundeLautTabelle(Convert.ToDouble(VKNeu.Text), intUseRundungID))
                End If

            End If

            ' The margin is refreshed after every edit from the final EK and VK.
            SpanneNeu.Text = Format(ArtikelVKKalkulieren.NeueHandelsspanneBerechnen(Convert.ToDouble(EKNeu.Text), dblMWSTSatz, Convert.ToDouble(VKNeu.Text)), "0.0%")


        Catch ex As Exception

        End Try
    End Sub

    Public Sub HandelsspannenBerechnen()
        ' This needs numeric text in all four price boxes. It runs once after OpenKalkulation
        ' fills them.
        SpanneAlt.Text = Format(ArtikelVKKalkulieren.NeueHandelsspanneBerechnen(Convert.ToDouble(EKAlt.Text), dblMWSTSatz, Convert.ToDouble(VKAlt.Text)), "0.0%")
        SpanneNeu.Text = Format(ArtikelVKKalkulieren.NeueHandelsspanneBerechnen(Convert.ToDouble(EKNeu.Text), dblMWSTSatz, Convert.ToDouble(VKNeu.Text)), "0.0%")
    End Sub

    Friend Shared Function FormatBetrag(ByVal Betrag As Double) As String
        ' Two decimals with group separators, following the current culture.
        Return Format(Betrag, "#,##0.00")
    End Function

    Private Sub cmdZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZurück.Click
        ' Cancel makes OpenKalkulation return False and leaves its ByRef arguments unchanged.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
