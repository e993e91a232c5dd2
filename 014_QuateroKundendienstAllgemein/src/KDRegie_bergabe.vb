' A dialog that shows the customer and billing address from the first row returned by
' KD_GetArbeitsaufträgeStapel, then collects how the Regie transfer should proceed. On load it
' fetches rows for the selection table given to the constructor, fills the labels and preselects
' the Art and VK_KalkulationsArt groups. btnOK packs the choices into a KDRegieÜbergabeParameter,
' exposed through RegieÜbergabeParameter, and closes with OK. Any other close ends as Cancel, so
' callers should read the parameter only after an OK result.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

Public Class KDRegieÜbergabe
#Region "Properties"
    ''' <summary>
    ''' Set by the constructor and passed unchanged to KD_GetArbeitsaufträgeStapel in LoadFormular,
    ''' so it decides which table the displayed row comes from.
    ''' </summary>
    Private _AuswahlTabelle As KDStapelProvider.KDStapelErstellenOption

    ''' <summary>
    ''' A new object is created on each OK click before the date check. After a rejected date it
    ''' therefore holds a partly filled object, and only DialogResult OK marks it as complete.
    ''' </summary>
    Private _RegieÜbergabeParameter As KDRegieÜbergabeParameter
    Public Property RegieÜbergabeParameter() As KDRegieÜbergabeParameter
        Get
            Return _RegieÜbergabeParameter
        End Get
        Set(ByVal value As KDRegieÜbergabeParameter)
            _RegieÜbergabeParameter = value
        End Set
    End Property
#End Region

#Region "Events Konstruktor"
    Public Sub New()
        ' The parameterless constructor defaults to the TabelleÜbergabe selection.
        Me.New(KDStapelProvider.KDStapelErstellenOption.TabelleÜbergabe)
    End Sub
    Public Sub New(nAuswahlTabelle As KDStapelProvider.KDStapelErstellenOption)
        InitializeComponent()
        Me._AuswahlTabelle = nAuswahlTabelle
    End Sub
#End Region

#Region "Events"
    Private Sub KDRegieÜbergabe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadFormular()
    End Sub
    Private Sub KDRegieÜbergabe_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Any close not made through a successful btnOK click is reported as Cancel. This includes
        ' the title bar, btnAbbrechen and a close after a rejected date.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
#End Region

#Region "Methoden"
    Private Sub LoadFormular()
        Dim myStapelProvider As New KDStapelProvider

        ' Only row 0 is used. If the table is Nothing or empty, every label and group keeps its
        ' designer default.
        Dim mDT As DataTable = myStapelProvider.KD_GetArbeitsaufträgeStapel(Me._AuswahlTabelle, False, Nothing, KDStapelProvider.KDStapelÜbergebenOption.Egal).DataTable
        If Not mDT Is Nothing Then
            If mDT.Rows.Count > 0 Then
                lblNummerAnzeige.Text = UtilString.NZ(mDT.Rows(0)("KdNr"))
                lblName1Anzeige.Text = UtilString.NZ(mDT.Rows(0)("Name1"))
                lblName2Anzeige.Text = UtilString.NZ(mDT.Rows(0)("Name2"))
                lblStrasseAnzeige.Text = UtilString.NZ(mDT.Rows(0)("Straße"))
                ' An empty Land falls back to "D". For example, an empty Land with PLZ 12345 and
                ' Ort X gives "D - 12345 X".
                lblLandPLZOrtAnzeige.Text = IIf(UtilString.IsStringLeer(UtilString.NZ(mDT.Rows(0)("Land"))) = True, "D", UtilString.NZ(mDT.Rows(0)("Land"))) & " - " & UtilString.NZ(mDT.Rows(0)("PLZ")) & " " & UtilString.NZ(mDT.Rows(0)("Ort"))

                lblRechNummerAnzeige.Text = UtilString.NZ(mDT.Rows(0)("Rech_AdrNummer"))
                lblRechName1Anzeige.Text = UtilString.NZ(mDT.Rows(0)("Rech_Name1"))
                lblRechName2Anzeige.Text = UtilString.NZ(mDT.Rows(0)("Rech_Name2"))
                lblRechStrasseAnzeige.Text = UtilString.NZ(mDT.Rows(0)("Rech_Straße"))
                lblRechLandPLZOrtAnzeige.Text = IIf(UtilString.IsStringLeer(UtilString.NZ(mDT.Rows(0)("Rech_Land"))) = True, "D", UtilString.NZ(mDT.Rows(0)("Rech_Land"))) & " - " & UtilString.NZ(mDT.Rows(0)("Rech_PLZ")) & " " & UtilString.NZ(mDT.Rows(0)("Rech_Ort"))

                ' 1 January 1900 is the form's marker for a missing date. A null Fälligkeit is
                ' displayed as that date and also hides grpFälligkeiten further down.
                lblFälligDatumAlt.Text = UtilDate.NZ(mDT.Rows(0)("Fälligkeit"), New Date(1900, 1, 1)).ToShortDateString
                txtFälligNeuDatum.Text = UtilDate.NZ(mDT.Rows(0)("Neue_Fälligkeit"), New Date(1900, 1, 1)).ToShortDateString
                chkFälligkeitHochsetzen.Checked = UtilBool.NZ(mDT.Rows(0)("FälligkeitHochzählen"))

                ' Value 1 is Wartungsauftrag and 2 is Wartungsrechnung, matching the radio
                ' buttons' EvrovanRadionButtonValue.
                If UtilBool.NZ(mDT.Rows(0)("Wartung")) = True Then
                    grpArt.SetSelectedValue(1)
                Else
                    grpArt.SetSelectedValue(2)
                End If

                ' A default of "Z" selects value 2, and any other value selects 1.
                If KDRegieProviderBasis.Regie_DefaultKalkulationsArt = "Z" Then
                    grpVK_KalkulationsArt.SetSelectedValue(2)
                Else
                    grpVK_KalkulationsArt.SetSelectedValue(1)
                End If

                ' The billing group is shown only when the billing address number or group differs
                ' from the customer's. For example, KdNr 100 with Rech_AdrNummer 100 in the same
                ' AdrGruppe keeps it hidden.
                If UtilInt.NZ(mDT.Rows(0)("Rech_AdrNummer")) <> UtilInt.NZ(mDT.Rows(0)("KdNr")) OrElse _
                    UtilInt.NZ(mDT.Rows(0)("Rech_AdrGruppe")) <> UtilInt.NZ(mDT.Rows(0)("AdrGruppe")) Then

                    grpRechnungsAnschrift.Visible = True
                Else
                    grpRechnungsAnschrift.Visible = False
                End If

                If UtilDate.NZ(mDT.Rows(0)("Fälligkeit"), New Date(1900, 1, 1)) = New Date(1900, 1, 1) Then
                    grpFälligkeiten.Visible = False
                Else
                    grpFälligkeiten.Visible = True
                End If

            End If
        End If
    End Sub
    Private Sub btnFälligNeuDatumAuswählen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFälligNeuDatumAuswählen.Click
        Dim mDatum As Date
        ' Text that cannot be read as a date makes the picker start at today.
        mDatum = UtilDate.NZ(txtFälligNeuDatum.Text, Date.Today)

        Dim mForm As New FormDatumAuswahl(mDatum)
        mForm.StartPosition = FormStartPosition.Manual
        ' Places the picker slightly left of and below the mouse pointer.
        mForm.Location = New Point(MousePosition.X - 30, MousePosition.Y + 20)
        Dim mRes As DialogResult = mForm.ShowDialog
        If mRes = Windows.Forms.DialogResult.OK Then
            txtFälligNeuDatum.Text = mForm.EvrovanAuswahlDatum
        End If
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.RegieÜbergabeParameter = New KDRegieÜbergabeParameter
        Me.RegieÜbergabeParameter.ÜbergabeRegieArt = grpArt.GetSelectedValue
        Me.RegieÜbergabeParameter.VK_KalkulationsArt = grpVK_KalkulationsArt.GetSelectedValue

        ' The due-date inputs are read only when the group was visible, meaning the row had a real
        ' Fälligkeit. Otherwise they are reset to no increment and the 1900 marker.
        If grpFälligkeiten.Visible = True Then
            Me.RegieÜbergabeParameter.FälligkeitenHochsätzen = chkFälligkeitHochsetzen.Checked
            Me.RegieÜbergabeParameter.FälligkeitsDatumNeu = UtilDate.NZ(txtFälligNeuDatum.Text, New Date(1900, 1, 1))

            ' Empty or unparseable text yields the marker, so the dialog stays open for correction
            ' instead of returning OK.
            If Me.RegieÜbergabeParameter.FälligkeitsDatumNeu = New Date(1900, 1, 1) Then
                MsgBox("Sie haben kein gültiges Fälligkeitsdatum eingegeben!" & vbCrLf & _
                       "Bitte korrigieren Sie Ihre Eingabe.", MsgBoxStyle.Exclamation, "Kundendienst - Hinweis")
                Exit Sub
            End If
        Else
            Me.RegieÜbergabeParameter.FälligkeitenHochsätzen = False
            Me.RegieÜbergabeParameter.FälligkeitsDatumNeu = New Date(1900, 1, 1)
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' DialogResult is left unset here, so FormClosed turns the result into Cancel.
        Me.Close()
    End Sub

#End Region

End Class
