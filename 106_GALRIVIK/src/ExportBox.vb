' Shows a modal box that asks for a quantity for one article number and reports how it was closed.
' Closing by OK, cancel or parking first sets the result and quantity, then closes the form. Every
' Show and ShowDialog overload ends in the parameterless ShowDialog, which returns the stored
' result once the modal loop ends. Callers then read Result and Value.
Imports clsProdukt

Public Class ExportBox
    Dim objutil As New clsUtils
    Private enum_Result As EingabeResult
    ''' <summary>
    ''' Quantity handed back through Value. It stays 1 unless one of the closing actions sets it.
    ''' </summary>
    Private intValue As Integer = 1
    Private intDefaultOnCancel As Integer = 1

#Region "Eigenschaften"
    Private Property Startwert() As Integer
        Get
            ' The text is converted implicitly to Integer when read.
            Return txt_Eingabe.Text
        End Get
        Set(ByVal value As Integer)
            txt_Eingabe.Text = value.ToString
        End Set
    End Property

    Private Property DefaultOnCancel() As Integer
        Get
            Return intDefaultOnCancel
        End Get
        Set(ByVal value As Integer)
            intDefaultOnCancel = value
        End Set
    End Property

    Public ReadOnly Property Result() As EingabeResult
        Get
            Return enum_Result
        End Get
    End Property

    Public ReadOnly Property Value() As Integer
        Get
            Return intValue
        End Get
    End Property
#End Region

#Region "Konstruktor"
    Public Sub New(ByVal ArtikelNr As String, Optional ByVal DefaultValueOnCancel As Integer = 1, _
                   Optional ByVal Startwert As Integer = 1, _
                   Optional ByVal bereitsÜbertragen As Integer = 0)
        InitializeComponent()

        ' Quantity reported in Value when the user cancels, so the caller controls what a cancel
        ' yields.
        intDefaultOnCancel = DefaultValueOnCancel

        Me.Startwert = Startwert

        lbl_Text.Text = "Bitte Menge für " & ArtikelNr & " eingeben"

        ' Label, ob weitere Artikel bereits übertragen wurden, anzeigen
        If bereitsÜbertragen > 0 Then
            lbl_weitereArtikel.Text = "Es wurden bereits " & bereitsÜbertragen & " Artikel in die Warenwirtschaft übertragen."

            lbl_weitereArtikel.Visible = True
        Else
            lbl_weitereArtikel.Visible = False
            ' With the hint label hidden, the form shrinks by the label's height so no empty gap
            ' stays at the bottom.
            Me.Height = Me.Height - lbl_weitereArtikel.Height
        End If

    End Sub
#End Region

#Region "Anzeigen"
    Public Overloads Function Show(ByVal parent As Form) As EingabeResult
        ' Positions this box relative to the parent before it is shown modally.
        objutil.setlocation(Me, parent)
        Return ShowDialog()
    End Function


    Public Overloads Function Show() As EingabeResult
        Return ShowDialog()
    End Function

    Public Overloads Function ShowDialog(ByVal parent As Form) As EingabeResult
        objutil.setlocation(Me, parent)
        Return ShowDialog()
    End Function

    ''' <summary>
    ''' Returns enum_Result after the modal loop ends. If the window closes without Cancel, OK or
    ''' Parking, the field keeps its previous value, initially the enum's default.
    ''' </summary>
    Public Overloads Function ShowDialog()
        MyBase.ShowDialog()
        Return enum_Result
    End Function
#End Region

    Private Sub GALRIVIKEingabeBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Taste Escape = Close
        If e.KeyCode = Keys.Escape Then
            Cancel()
            Return
        End If

        ' Bestätigen mit Enter
        If e.KeyCode = Keys.Enter Then
            OK()
            Return
        End If
    End Sub

    Private Sub GALRIVIKEingabeBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Any key pressed while Alt is held parks the entry. Escape and Enter are handled on KeyUp
        ' instead.
        If e.Alt = True Then
            Parking()
            Return
        End If
    End Sub

    Private Sub txt_Eingabe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Eingabe.KeyPress
        Dim taste As Integer = Asc(e.KeyChar)

        ' Only the digits 0–9 (codes 48–57) and Backspace (8) pass. For example, '-' (45) is
        ' swallowed, so a negative quantity cannot be typed.
        If (taste < 48 OrElse taste > 57) AndAlso taste <> 8 Then
            e.Handled = True
        End If
    End Sub

#Region "Aktionen"
    Private Sub Cancel()
        ' The typed text is ignored here. The caller's cancel default is reported instead.
        intValue = DefaultOnCancel
        enum_Result = EingabeResult.Cancel

        Close()
    End Sub

    Private Sub OK()
        Try
            ' CInt fails on empty text or on numbers beyond the Integer range, such as
            ' 99999999999. The dialog then stays open.
            intValue = CInt(txt_Eingabe.Text)
            enum_Result = EingabeResult.OK

            Close()
        Catch ex As Exception
            objutil.showPushInfo("Ungültige Eingabe", 1)

            ' Resets the field to 1 and refocuses it so the user can correct the entry without
            ' leaving the dialog.
            txt_Eingabe.Text = 1

            Activate()
            txt_Eingabe.Focus()
        End Try
    End Sub

    Private Sub Parking()
        Try
            intValue = CInt(txt_Eingabe.Text)
            ' Same flow as OK, but the caller receives the Parking result together with the typed
            ' quantity.
            enum_Result = EingabeResult.Parking

            Close()
        Catch ex As Exception
            objutil.showPushInfo("Ungültige Eingabe", 1)

            txt_Eingabe.Text = 1

            Activate()
            txt_Eingabe.Focus()
        End Try
    End Sub
#End Region

#Region "Ereignisbehandlung"
    Private Sub cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OK.Click
        OK()
    End Sub

    Private Sub cmd_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Abbrechen.Click
        Cancel()
    End Sub

    Private Sub cmd_Parken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Parken.Click
        Parking()
    End Sub

    Private Sub ExportBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txt_Eingabe.Focus()
    End Sub
#End Region

    Private Sub btn_close_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Cancel()
    End Sub
End Class
