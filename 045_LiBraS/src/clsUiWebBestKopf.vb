' Wraps a web order header row through the base constructor and adds a lazily created command
' whose handler checks for a current address row.
Imports LiBraS.Artikel.Datenzugriff

Public Class clsUiWebBestKopf
    Inherits clsWebBestKopf

    Private objCmdAktAdresseAlsZiel As UiDelegateCommand
    ReadOnly Property CmdAktAdresseAlsZiel As UiDelegateCommand
        Get
            If objCmdAktAdresseAlsZiel Is Nothing Then
                objCmdAktAdresseAlsZiel = New UiDelegateCommand(AddressOf Exec_CmdAktAdresseAlsZiel)

            End If
            Return objCmdAktAdresseAlsZiel
        End Get
    End Property

    Private Sub Exec_CmdAktAdresseAlsZiel()
        If AktAdressenRow IsNot Nothing Then

        End If
    End Sub

    ''' <summary>
    ''' The row is handed unchanged to clsWebBestKopf.
    ''' </summary>
    Public Sub New(R As tblWebBest_Kopf.WebBest_KopfRow)
        MyBase.New(R)

    End Sub

End Class
