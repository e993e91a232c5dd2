Imports System.Windows

''' <summary>
''' The start of the trade margin statistics program: its main window reads the company from the
''' command line (/firma=), serves "HandelsSpanneMainService" while it is open, and the program
''' ends with it.
''' </summary>
Public Module Start

    <STAThread>
    Public Sub Main()
        Call New Application().Run(New HandelsSpanneMain)
    End Sub

End Module
