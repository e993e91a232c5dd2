' On construction, reads the stored local media path, falling back to a fixed default folder when
' none is stored.
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' Interaktionslogik für Vorgabewerte_MediaControlView.xaml
''' </summary>
Public Class Vorgabewerte_MediaControlView
    Inherits VorgabeViewControl

    Private praefix As String

    Public Sub New()
        InitializeComponent()

        Dim pfad As String = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("mediacontrol_LokalPfad", "C:\Temp\TELNOREN\")

        If Not IO.Directory.Exists(pfad) Then
            ' If that folder is missing, the user is asked first, and only a yes result creates it
            ' with MkDir.
            If Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("Form_Vorgabewerte_MediaControl_Entertainment", "Pfad fehlt", "Der lokale Pfad existiert nicht. Soll er jetzt angelegt werden?", "Hinweis", "Pfad jetzt anlegen", "Kein Pfad anlegen") = MsgBoxResult.Yes Then
                MkDir(pfad)
            End If
        End If
    End Sub

End Class
