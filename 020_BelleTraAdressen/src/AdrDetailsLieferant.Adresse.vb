' ShowAdresse binds the supplier fields to the main form's address source and converts shipping
' condition and discount for display; SqlRe passes through to the main form.
Imports Quatero.Basis.Datenbank

Partial Public Class AdrDetailsLieferant

    ''' <summary>The panel's fields follow the main form's address row.</summary>
    Public Sub ShowAdresse(ByVal nAdresse As Adresse) Implements IAdrDetailForm.ShowAdresse
        If nAdresse IsNot Nothing Then m_Adresse = nAdresse
        AdresseBinden(Me, m_MainForm.bsAdr)
        ' Bound only once, because ShowAdresse runs for each address and a second binding on Value
        ' would throw.
        If dtp_AutoBestellung_ZeitWoche.DataBindings.Count = 0 Then dtp_AutoBestellung_ZeitWoche.DataBindings.Add("Value", m_MainForm.bsAdr, "AutoBestellung_Zeit", True)
        BedingungAnzeigen()
        ' The stored fraction is shown as percent: 0.05 gives 5.
        txt_Rabatt.Text = CStr(Quatero.Basis.Datentypen.UtilDouble.NZ(txt_Rabatt_Binding.Text) * 100)
    End Sub

    Public Property SqlRe As SqlConnectResult Implements IAdrDetailForm.SqlRe
        Get
            Return m_MainForm.AdrSqlRe
        End Get
        Set(value As SqlConnectResult)
            m_MainForm.AdrSqlRe = value
        End Set
    End Property

End Class
