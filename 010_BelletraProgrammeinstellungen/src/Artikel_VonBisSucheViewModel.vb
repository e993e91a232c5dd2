' Holds four search-limit settings as strings for binding. The constructor loads each one from
' GlobalLocalVorgabe under the program ID and the "GLSettings" section, falling back to "0". The
' view calls Unload_VorgabewerteSaveValues on unload to write them back under the same keys. The
' command writes the same four keys with True in place of the program ID. Both save routines write
' in the same fixed order and stop at the first exception.
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Vorgaben
Imports Belletra.Basis.Variables

Public Class Artikel_VonBisSucheViewModel
    Inherits ViewModelNotifyPropertyChanged

    Public Sub New()
        ' Goes through the property setters, so each loaded value raises a change notification
        ' unless it is Nothing, which equals the initial field.
        ArtEingrenz_Artikelnummer = GlobalLocalVorgabe.GetSetting(GlobalVar.ProgID, "GLSettings", "ArtEingrenz_Artikelnummer", "0")
        ArtEingrenz_EigeneArtikelnummer = GlobalLocalVorgabe.GetSetting(GlobalVar.ProgID, "GLSettings", "ArtEingrenz_EigeneArtikelnummer", "0")
        ArtEingrenz_ISBN = GlobalLocalVorgabe.GetSetting(GlobalVar.ProgID, "GLSettings", "ArtEingrenz_ISBN", "0")
        ArtEingrenz_Matchcode = GlobalLocalVorgabe.GetSetting(GlobalVar.ProgID, "GLSettings", "ArtEingrenz_Matchcode", "0")
    End Sub

#Region "Allgemein"

    Private _ArtEingrenz_Artikelnummer As String
    Public Property ArtEingrenz_Artikelnummer() As String
        Get
            Return _ArtEingrenz_Artikelnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_ArtEingrenz_Artikelnummer, value) Then
                SetAndNotify(_ArtEingrenz_Artikelnummer, value, Function() Me.ArtEingrenz_Artikelnummer)
            End If
        End Set
    End Property

    Private _ArtEingrenz_EigeneArtikelnummer As String
    Public Property ArtEingrenz_EigeneArtikelnummer() As String
        Get
            Return _ArtEingrenz_EigeneArtikelnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_ArtEingrenz_EigeneArtikelnummer, value) Then
                SetAndNotify(_ArtEingrenz_EigeneArtikelnummer, value, Function() Me.ArtEingrenz_EigeneArtikelnummer)
            End If
        End Set
    End Property


    Private _ArtEingrenz_ISBN As String
    Public Property ArtEingrenz_ISBN() As String
        Get
            Return _ArtEingrenz_ISBN
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_ArtEingrenz_ISBN, value) Then
                SetAndNotify(_ArtEingrenz_ISBN, value, Function() Me.ArtEingrenz_ISBN)
            End If
        End Set
    End Property

    Private _ArtEingrenz_Matchcode As String
    Public Property ArtEingrenz_Matchcode() As String
        Get
            Return _ArtEingrenz_Matchcode
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_ArtEingrenz_Matchcode, value) Then
                SetAndNotify(_ArtEingrenz_Matchcode, value, Function() Me.ArtEingrenz_Matchcode)
            End If
        End Set
    End Property

    Dim _CmdFürAlleRechnerÜbernehmen As UiDelegateCommand
    Public ReadOnly Property cmdFürAlleRechnerÜbernehmen As System.Windows.Input.ICommand
        Get
            ' Created on first access and then cached, so every binding gets the same command
            ' instance; the command parameter is ignored.
            If _CmdFürAlleRechnerÜbernehmen Is Nothing Then
                _CmdFürAlleRechnerÜbernehmen = New UiDelegateCommand(Sub(a) Me.Einstellungen_FürAlleRechnerÜbernehmen_Speichern())
            End If


            Return _CmdFürAlleRechnerÜbernehmen
        End Get
    End Property

#End Region

#Region "Vorgaben"

    ''' <summary>
    ''' No return type is declared, so the result is an Object holding True or False; the view
    ''' treats it as a Boolean.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues()


        ' Writes completed before an exception stay saved; a False result only signals that a
        ' write failed part way.
        Try

            GlobalLocalVorgabe.SubSaveSetting(GlobalVar.ProgID, "GLSettings", "ArtEingrenz_Artikelnummer", ArtEingrenz_Artikelnummer)
            GlobalLocalVorgabe.SubSaveSetting(GlobalVar.ProgID, "GLSettings", "ArtEingrenz_EigeneArtikelnummer", ArtEingrenz_EigeneArtikelnummer)
            GlobalLocalVorgabe.SubSaveSetting(GlobalVar.ProgID, "GLSettings", "ArtEingrenz_ISBN", ArtEingrenz_ISBN)
            GlobalLocalVorgabe.SubSaveSetting(GlobalVar.ProgID, "GLSettings", "ArtEingrenz_Matchcode", ArtEingrenz_Matchcode)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

#Region "Buttons"


    ''' <summary>
    ''' Passes True where the unload save passes GlobalVar.ProgID, writing the same four keys in the
    ''' same section.
    ''' </summary>
    Private Sub Einstellungen_FürAlleRechnerÜbernehmen_Speichern()


        ' An exception ends the remaining writes and is caught with no message or result, so the
        ' caller of the command cannot tell whether saving worked.
        Try
            GlobalLocalVorgabe.SaveSetting(True, "GLSettings", "ArtEingrenz_Artikelnummer", ArtEingrenz_Artikelnummer)
            GlobalLocalVorgabe.SaveSetting(True, "GLSettings", "ArtEingrenz_EigeneArtikelnummer", ArtEingrenz_EigeneArtikelnummer)
            GlobalLocalVorgabe.SaveSetting(True, "GLSettings", "ArtEingrenz_ISBN", ArtEingrenz_ISBN)
            GlobalLocalVorgabe.SaveSetting(True, "GLSettings", "ArtEingrenz_Matchcode", ArtEingrenz_Matchcode)

        Catch ex As Exception

        End Try

    End Sub

#End Region
End Class
