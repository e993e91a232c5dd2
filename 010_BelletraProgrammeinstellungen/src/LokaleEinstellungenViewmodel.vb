' Backs the local settings page. The AutoBestellung setter only accepts a change after
' AutoBestellungChange finds at least one row in the order security-query table; otherwise a
' message is shown and the value is forced back to False. Two read-only Visibility properties show
' or hide parts of the page from registration flags in GlobalVar.
Imports Quatero.Basis
Imports Quatero.Basis.WPF

Public Class LokaleEinstellungenViewModel
    Inherits ViewModelNotifyPropertyChanged

    Private objAdressen_BestSicherheitsabfrageAdapter As Basis.tblAdressen_BestSicherheitsabfrageTableAdapters.Adressen_BestSicherheitsabfrageTableAdapter

    Sub New()
        MyBase.new()
    End Sub


    Private _AutoBestellung As Boolean
    Property AutoBestellung As Boolean
        Get
            Return _AutoBestellung
        End Get
        Set(value As Boolean)
            If Equals(_AutoBestellung, value) Then Exit Property
            ' The check runs in both directions, so turning the option off while the table is
            ' empty also shows the message, and the value ends up False either way.
            If AutoBestellungChange() = False Then
                ' The reset is queued on the UI dispatcher instead of running inside this setter.
                ' This lets the notification reach the bound control after the current binding
                ' update has finished, so the control can return to unchecked.
                System.Windows.Application.Current.Dispatcher.BeginInvoke(Sub() SetAndNotify(_AutoBestellung, False, Function() AutoBestellung))
            Else
                SetAndNotify(_AutoBestellung, value, Function() AutoBestellung)
            End If

        End Set
    End Property

    Function AutoBestellungChange() As Boolean
        ' The adapter is created on the first check and reused, but the table is read again on
        ' every call.
        If objAdressen_BestSicherheitsabfrageAdapter Is Nothing Then objAdressen_BestSicherheitsabfrageAdapter = New Basis.tblAdressen_BestSicherheitsabfrageTableAdapters.Adressen_BestSicherheitsabfrageTableAdapter

        Dim objBestSich As Basis.tblAdressen_BestSicherheitsabfrage.Adressen_BestSicherheitsabfrageDataTable = objAdressen_BestSicherheitsabfrageAdapter.GetData()

        If objBestSich.Count < 1 Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Das automatische Senden benötigt eine Konfiguration der Sicherheitsabfrage bei Bestellungen. Das aktivieren des automatischen Senden ist nicht möglich.", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "Achtung")
            Return False
        End If

        Return True

    End Function

    ReadOnly Property LagerverwaltungVisible As Windows.Visibility
        Get
            If (Variables.GlobalVar.LiBraSRegistierung.Lagerverwaltung = True) Then
                Return Windows.Visibility.Visible
            Else
                ' Hidden keeps the element's layout space, whereas the Zeiterfassung property
                ' below uses Collapsed, which removes it.
                Return Windows.Visibility.Hidden
            End If
        End Get
    End Property

    ReadOnly Property ZeiterfassungAutostartVisibility As Windows.Visibility
        Get
            If (Variables.GlobalVar.LiBraSRegistierung.Zeiterfassung = True) Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Collapsed
            End If
        End Get
    End Property

End Class
