' Shows or hides the optional fields of the block-time entry and stores each choice under
' ZeiterfassungBlockzeiten1. Each public method passes its setting key and its controls (input,
' description box or label) to FeldAktiviert.
Imports Quatero.Basis.Registry

Partial Public Class ZeitErfBlockzeitEingabe
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Felder ein- und ausblenden"
    ' The field menu shows or hides one optional field and keeps the choice (FeldAusb... True =
    ' hidden), which the menu reads back the next time it opens.
    Public Sub LAAktiviert(ByVal blnAktiviert As Boolean)
        FeldAktiviert("FeldAusbLA", blnAktiviert, cmbLA, txtLABezeichnung, EvrovanLabel10)
    End Sub

    Public Sub KSTAktiviert(ByVal blnAktiviert As Boolean)
        FeldAktiviert("FeldAusbKST", blnAktiviert, cmbKST, txtKSTBezeichnung, EvrovanLabel9)
    End Sub

    Public Sub MultiAktiviert(ByVal blnAktiviert As Boolean)
        FeldAktiviert("FeldAusbMulti", blnAktiviert, txtMulti, EvrovanLabel8)
    End Sub

    Public Sub TypAktiviert(ByVal blnAktiviert As Boolean)
        FeldAktiviert("FeldAusbTyp", blnAktiviert, cmbTyp, EvrovanLabel13)
    End Sub

    Public Sub BemerkungAktiviert(ByVal blnAktiviert As Boolean)
        FeldAktiviert("FeldAusbBem", blnAktiviert, txtBemerkung, EvrovanLabel12)
    End Sub

    Public Sub ÜstKatAktiviert(ByVal blnAktiviert As Boolean)
        FeldAktiviert("FeldAusbUeKat", blnAktiviert, cmbÜstKat, ÜstKat)
    End Sub

    Private Sub FeldAktiviert(ByVal schluessel As String, ByVal blnAktiviert As Boolean, ByVal ParamArray felder As Control())
        ' The stored value is inverted because the key records "hidden": activating a field writes
        ' False.
        RegistryBool.SaveSetting(RegistrySection.ZeiterfassungBlockzeiten1, schluessel, Not blnAktiviert)
        ' Every control passed for the field gets the same visibility, so a label never stays
        ' without its input.
        For Each feld In felder
            feld.Visible = blnAktiviert
        Next
    End Sub
#End Region

End Class
