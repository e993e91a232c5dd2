Namespace Global.Belletra.Basis
    ''' <summary>
    ''' The signal tones of the program (scanner feedback at the inventory and the cash desk): each
    ''' sound is a short sequence of tones on the PC speaker.
    ''' </summary>
    Public Class UtilSound

        Private Shared Sub Toene(Frequenz As Integer, Dauer As Integer, Anzahl As Integer)
            For i As Integer = 1 To Anzahl
                Console.Beep(Frequenz, Dauer)
            Next
        End Sub

        ''' <summary>An article was taken: one short high tone.</summary>
        Public Shared Sub ShortInfoBeep()
            Toene(1500, 80, 1)
        End Sub

        ''' <summary>An unknown article: three tones.</summary>
        Public Shared Sub ThreeBeeps()
            Toene(1000, 120, 3)
        End Sub

        ''' <summary>A warning: one long low tone.</summary>
        Public Shared Sub AlarmBeep()
            Toene(400, 700, 1)
        End Sub

        ''' <summary>The twelve selectable inventory sounds: a tone of its own pitch each.</summary>
        Public Shared Sub InventurBeep1()
            Toene(500, 150, 1)
        End Sub
        Public Shared Sub InventurBeep2()
            Toene(600, 150, 1)
        End Sub
        Public Shared Sub InventurBeep3()
            Toene(700, 150, 1)
        End Sub
        Public Shared Sub InventurBeep4()
            Toene(800, 150, 1)
        End Sub
        Public Shared Sub InventurBeep5()
            Toene(900, 150, 1)
        End Sub
        Public Shared Sub InventurBeep6()
            Toene(1000, 150, 1)
        End Sub
        Public Shared Sub InventurBeep7()
            Toene(1100, 150, 1)
        End Sub
        Public Shared Sub InventurBeep8()
            Toene(1200, 150, 1)
        End Sub
        Public Shared Sub InventurBeep9()
            Toene(1300, 150, 1)
        End Sub
        Public Shared Sub InventurBeep10()
            Toene(1400, 150, 1)
        End Sub
        Public Shared Sub InventurBeep11()
            Toene(1500, 150, 1)
        End Sub
        Public Shared Sub InventurBeep12()
            Toene(1600, 150, 1)
        End Sub
    End Class
End Namespace
