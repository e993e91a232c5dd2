' Reads a text file one character at a time, splits it into lines at CR or LF and keeps each line
' starting with L101 or M101, in any case, as an ELSPosition in an observable list.
Option Compare Text
Public Class clsELSFile

    Public ReadOnly Property Positionen As Collections.ObjectModel.ObservableCollection(Of ELSPosition)
        Get
            If objColPos Is Nothing Then
                objColPos = New Collections.ObjectModel.ObservableCollection(Of ELSPosition)
            End If
            Return objColPos
        End Get
    End Property
    Private objColPos As Collections.ObjectModel.ObservableCollection(Of ELSPosition)

    Private strFileName As String

    Sub ReadFile(Dateiname As String)
        Dim LFN As Integer = FreeFile()
        Dim S As String
        Dim c As Char
        ' Clearing the existing list rather than replacing it keeps bindings to Positionen
        ' attached while the contents change.
        If objColPos Is Nothing Then
            objColPos = New Collections.ObjectModel.ObservableCollection(Of ELSPosition)
        Else
            objColPos.Clear()
        End If
        ' Random mode with a record length of 1 makes each FileGet read a single character.
        FileOpen(LFN, Dateiname, OpenMode.Random, OpenAccess.Read, OpenShare.LockRead, 1)
        Do Until EOF(LFN)
            S = ""
            Do Until EOF(LFN)
                FileGet(LFN, c)
                If Asc(c) = 10 OrElse Asc(c) = 13 Then
                    Exit Do
                End If
                S &= c
            Loop
            ' This also skips the empty line between the CR and LF of a CRLF pair.
            If S <> "" AndAlso
                (Left(S, 4) = "L101" OrElse
                Left(S, 4) = "M101") Then
                objColPos.Add(New ELSPosition(S))
            End If
        Loop
        FileClose(LFN)
        strFileName = Dateiname
    End Sub

    Public Sub New()
    End Sub
    Public Sub New(Dateiname As String)
        ReadFile(Dateiname)
    End Sub

End Class
