Imports System.Windows
Imports Quatero.Basis
Imports Quatero.Auftragsannahme.Access

''' <summary>
''' The start of the order intake program. 066's InteropStart starts it with /firma=
''' /CurrentUserID= /CurrentMandant= /Modul= /DBName= (read by ProgInit); its window serves
''' "AuftragsannahmeMainService" while it is open, and the program ends with it.
''' </summary>
Public Module Start

    <STAThread>
    Public Sub Main()
        Call New ProgInit(Environment.GetCommandLineArgs).InitModulEigeneExe()
        Call New Application().Run(New MainWindow)
    End Sub

End Module
