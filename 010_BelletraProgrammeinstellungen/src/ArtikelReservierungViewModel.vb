' Holds reservation settings for binding: a mode switch that shows a hint when the user turns it
' on, a label text chosen by a stored default, and a supplier list loaded once in the constructor.
' BeimLaden is True from construction until the view's Loaded handler clears it, so values applied
' during setup show no hint.
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Vorgaben
Imports System.ComponentModel
Imports System.Windows.Controls

Public Class ArtikelReservierungViewModel
    Inherits ViewModelNotifyPropertyChanged

    Public Property BeimLaden As Boolean

    Private _Artikel_BestAbtModus As Boolean

    Public Property Artikel_BestAbtModus() As Boolean
        Get
            Return _Artikel_BestAbtModus
        End Get
        Set(ByVal value As Boolean)
            If Not Object.Equals(_Artikel_BestAbtModus, value) Then
                ' The hint is only a reminder; the new value is stored whether or not the hint is
                ' shown.
                If value Then
                    If Not BeimLaden Then
                        MsgBox("Bitte in den lokalen Einstellungen die Bestellabteilungsrechner aktivieren!")
                    End If

                End If
                SetAndNotify(_Artikel_BestAbtModus, value, Function() Me.Artikel_BestAbtModus)
            End If
        End Set
    End Property

    Public ReadOnly Property LagerNichtAutomatischBestellenText() As String
        Get
            ' Reads the stored default on every get, with False as the fallback passed in. No
            ' notification is raised here when that default changes.
            If VorgabeBool.GetVorgabewert("DotNetAktiv_Kundenreservierung", False) Then
                Return "Lagerartikel nicht nachbestellen. (nachbestellen nur wenn Lager nach Import 0)"
            Else
                Return "Lagerartikel nicht automatisch bestellen"
            End If
        End Get

    End Property

    Private _LieferantenList As IEnumerable
    Public Property LieferantenList() As IEnumerable
        Get
            Return _LieferantenList
        End Get
        Set(ByVal value As IEnumerable)
            ' Compares by reference, so a new collection with the same items still raises a
            ' notification.
            If Not _LieferantenList Is value Then
                SetAndNotify(_LieferantenList, value, Function() Me.LieferantenList)
            End If
        End Set
    End Property

    Public Sub New()
        BeimLaden = True
        Dim mWorker As New Belletra.Programmeinstellungen.Schnittstellen.clsLieferantenAuswahl

        LieferantenList = mWorker.GetAdressenByGruppe(3)
    End Sub


End Class
