' Stores the half and full VAT rates behind a settings view whose code-behind only builds its
' components. Setting either rate to a different text stores and announces it, shows an
' information box, and, once that box returns, rewrites the matching rate column in every Adressen
' row whose stored value differs.
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis.Datenbank

Public Class MwstView
    Inherits VorgabeViewControl
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

End Class
Public Class MwstViewModel
    Inherits ViewModelNotifyPropertyChanged

    Private _Halb As String
    Public Property Halb As String
        Get
            Return _Halb
        End Get
        Set(value As String)
            ' Returning on equal text means a binding that writes back the same value triggers
            ' neither the message nor the database update.
            If Object.Equals(_Halb, value) Then
                Return
            End If
            SetAndNotify(_Halb, value, Function() Halb)
            EvrovanWpfMsgBox.Show("Vorgaben", "MwstÄndern", "Datenbank wird nach dem Klicken auf OK aktualisiert, dieser Vorgang kann einige Sekunden dauern.", "Mwst Ändern", "OK")
            ' The text is divided by 100 as a number. For example, "19" gives 0.19, which a German
            ' culture prints as "0,19". Replace turns it into the SQL literal 0.19.
            SQLConnect.RunSql("UPDATE Adressen SET LS_MWSTSatz_halb = " + Replace(value / 100, ",", ".") + " WHERE LS_MWSTSatz_Halb <> " + Replace(value / 100, ",", "."), True, True, 30)
        End Set
    End Property

    Private _Voll As String
    Public Property Voll As String
        Get
            Return _Voll
        End Get
        Set(value As String)
            If Object.Equals(_Voll, value) Then
                Return
            End If
            SetAndNotify(_Voll, value, Function() Voll)
            EvrovanWpfMsgBox.Show("Vorgaben", "MwstÄndern", "Datenbank wird nach dem Klicken auf OK aktualisiert, dieser Vorgang kann einige Sekunden dauern.", "Mwst Ändern", "OK")
            SQLConnect.RunSql("UPDATE Adressen SET LS_MWSTSatz_Voll = " + Replace(value / 100, ",", ".") + " WHERE LS_MWSTSatz_Voll <> " + Replace(value / 100, ",", "."), True, True, 30)
        End Set
    End Property

End Class
