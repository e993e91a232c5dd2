' Code-behind that lets the user preview the sound chosen for each of four inventory scan events.
' Each preview click handler reads the SelectedIndex of its own combo box. Index 0 plays that
' event's built-in beep from UtilSound. Any other index is passed to playCustomInventurSound,
' which maps the numbers 1 to 12 onto the numbered inventory beeps.
Imports Quatero.Basis

''' <summary>
''' Interaktionslogik für InventurlisteView.xaml
''' </summary>
Public Class InventurlisteView
    Inherits Schnittstellen.VorgabeViewControl

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub play_unbekannter_artikel_sound_Click(sender As Object, e As System.Windows.RoutedEventArgs)
        ' Index 0 is the default entry. For an unknown article it plays the triple beep. The other
        ' handlers use the short info beep or the alarm beep instead.
        If SoundUnbekannterArtikel.SelectedIndex = 0 Then
            Belletra.Basis.UtilSound.ThreeBeeps()
        Else
            playCustomInventurSound(SoundUnbekannterArtikel.SelectedIndex)
        End If
    End Sub

    Private Sub play_artikel_erfasst_sound_Click(sender As Object, e As System.Windows.RoutedEventArgs)
        If SoundArtikelErfasst.SelectedIndex = 0 Then
            Belletra.Basis.UtilSound.ShortInfoBeep()
        Else
            playCustomInventurSound(SoundArtikelErfasst.SelectedIndex)
        End If
    End Sub

    Private Sub play_kommissionsware_sound_Click(sender As Object, e As System.Windows.RoutedEventArgs)
        If SoundKommissionsware.SelectedIndex = 0 Then
            Belletra.Basis.UtilSound.ShortInfoBeep()
        Else
            playCustomInventurSound(SoundKommissionsware.SelectedIndex)
        End If
    End Sub

    Private Sub play_alter_artikel_sound_Click(sender As Object, e As System.Windows.RoutedEventArgs)
        If SoundAltArtikel.SelectedIndex = 0 Then
            Belletra.Basis.UtilSound.AlarmBeep()
        Else
            playCustomInventurSound(SoundAltArtikel.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' SoundNr is a combo box SelectedIndex, so selecting entry 3 plays InventurBeep3. A value
    ''' outside 1 to 12 matches no case and plays nothing. That includes -1, which is what
    ''' SelectedIndex returns when nothing is selected.
    ''' </summary>
    Private Sub playCustomInventurSound(SoundNr As Integer)
        Select Case SoundNr
            Case 1
                UtilSound.InventurBeep1()
            Case 2
                UtilSound.InventurBeep2()
            Case 3
                UtilSound.InventurBeep3()
            Case 4
                UtilSound.InventurBeep4()
            Case 5
                UtilSound.InventurBeep5()
            Case 6
                UtilSound.InventurBeep6()
            Case 7
                UtilSound.InventurBeep7()
            Case 8
                UtilSound.InventurBeep8()
            Case 9
                UtilSound.InventurBeep9()
            Case 10
                UtilSound.InventurBeep10()
            Case 11
                UtilSound.InventurBeep11()
            Case 12
                UtilSound.InventurBeep12()
        End Select
    End Sub

End Class
