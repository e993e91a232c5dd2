' Holds after-import display options and two supplier-sorting options for binding. Choosing a
' validity value reloads the two display checkboxes from either the registry or the shared
' defaults, and the view writes them back to the same store on unload. The two supplier options
' exclude each other: turning one on first turns the other off.
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry

Public Class Artikel_NachImport_EinstellungenViewModel
    Inherits ViewModelNotifyPropertyChanged

    Private _GültigkeitSelectedValue As String
    Public Property GültigkeitSelectedValue() As String
        Get
            Return _GültigkeitSelectedValue
        End Get
        Set(ByVal value As String)
            ' The field starts as Nothing, so the first non-Nothing selection always triggers a
            ' load.
            If Not Object.Equals(_GültigkeitSelectedValue, value) Then
                SetAndNotify(_GültigkeitSelectedValue, value, Function() Me.GültigkeitSelectedValue)

                ' Any value other than "lokal" reads from the shared defaults. A missing entry
                ' yields -1, which CBool turns into True, so entries that were never stored show
                ' as checked.
                If GültigkeitSelectedValue = "lokal" Then
                    chkArtNachImport_ShowRes = CBool(RegistryInt.GetSetting(RegistrySection.BelleTra_EKAbschlag, "ArtNachImport_ShowRes", -1))
                    chkArtNachImport_ShowBest = CBool(RegistryInt.GetSetting(RegistrySection.BelleTra_EKAbschlag, "ArtNachImport_ShowBest", -1))
                Else
                    chkArtNachImport_ShowRes = CBool(VorgabeInt.GetVorgabewert("ArtNachImport_ShowRes", -1))
                    chkArtNachImport_ShowBest = CBool(VorgabeInt.GetVorgabewert("ArtNachImport_ShowBest", -1))
                End If
            End If
        End Set
    End Property

    Private _chkArtNachImport_ShowRes As Boolean
    Public Property chkArtNachImport_ShowRes() As Boolean
        Get
            Return _chkArtNachImport_ShowRes
        End Get
        Set(ByVal value As Boolean)
            If Not Object.Equals(_chkArtNachImport_ShowRes, value) Then
                SetAndNotify(_chkArtNachImport_ShowRes, value, Function() Me.chkArtNachImport_ShowRes)
            End If
        End Set
    End Property

    Private _chkArtNachImport_ShowBest As Boolean
    Public Property chkArtNachImport_ShowBest() As Boolean
        Get
            Return _chkArtNachImport_ShowBest
        End Get
        Set(ByVal value As Boolean)
            If Not Object.Equals(_chkArtNachImport_ShowBest, value) Then
                SetAndNotify(_chkArtNachImport_ShowBest, value, Function() Me.chkArtNachImport_ShowBest)
            End If
        End Set
    End Property

    Private _chkTOPXLieferanten As Boolean
    Public Property chkTOPXLieferanten() As Boolean
        Get
            Return _chkTOPXLieferanten
        End Get
        Set(ByVal value As Boolean)
            If Not Object.Equals(_chkTOPXLieferanten, value) Then
                ' The other option is cleared through its own setter, which reacts only to True,
                ' so the two setters do not call each other in a loop. For example, with
                ' Verlagsname on, setting this one to True first notifies Verlagsname as False,
                ' then this one as True.
                If value Then
                    If chkLieferantenNachVerlagsname Then
                        chkLieferantenNachVerlagsname = False
                    End If
                End If
                SetAndNotify(_chkTOPXLieferanten, value, Function() Me.chkTOPXLieferanten)
            End If
        End Set
    End Property

    Private _chkLieferantenNachVerlagsname As Boolean
    Public Property chkLieferantenNachVerlagsname() As Boolean
        Get
            Return _chkLieferantenNachVerlagsname
        End Get
        Set(ByVal value As Boolean)
            If Not Object.Equals(_chkLieferantenNachVerlagsname, value) Then
                ' Mirrors chkTOPXLieferanten with the roles swapped.
                If value Then
                    If chkTOPXLieferanten Then
                        chkTOPXLieferanten = False
                    End If
                End If
                SetAndNotify(_chkLieferantenNachVerlagsname, value, Function() Me.chkLieferantenNachVerlagsname)
            End If
        End Set
    End Property

End Class
