' Writes a Docbox folder-structure file with one path per line, covering an archive, its years,
' its areas, the form-type registers and, optionally, A-to-Z subfolders. The caller supplies the
' year, area and form-type lists. The file name is built from the archive name, the year span, the
' area initials and the current time. Success and errors are reported to the user by message box
' rather than returned.
Imports System.Text
Imports System.IO
Imports Quatero.Basis.Datentypen
Imports Quatero.Docbox.Allgemein.StrukturBase

Public Class StrukturProvider

    Public Sub New()

    End Sub

    Public Sub StrukturDateiErstellen(ByVal ZielPfad As String, ByVal ArchivName As String, ByVal ListJahre As List(Of Integer), ByVal ListBereiche As List(Of BereicheRegister), ByVal ListFormulartypen As List(Of Struktur.FormulartypRegister), ByVal Mit_A_Bis_Z_Ordner As Boolean)
        ' Stops with a notice before anything is written when the target folder does not exist.
        If Not Directory.Exists(ZielPfad) Then
            MsgBox("Der Zielpfad '" & ZielPfad & "' existiert nicht." & vbCrLf & "Bitte wählen Sie einen gültigen Pfad aus.", MsgBoxStyle.Exclamation, "Hinweis")
            Exit Sub
        End If

        Dim strukturObj As New Struktur(ArchivName)
        Dim sJahre1 As String = ""
        ' Uses the first and last list entries as given, not the smallest and largest, so 2019,
        ' 2020, 2021 gives 2019-2021. An empty list leaves the span blank.
        If ListJahre.Count > 1 Then
            sJahre1 = ListJahre(0) & "-" & ListJahre(ListJahre.Count - 1)
        ElseIf ListJahre.Count = 1 Then
            sJahre1 = ListJahre(0)
        End If
        Dim sBereich As String = ""
        For Each bereicheRegister As BereicheRegister In ListBereiche
            ' Takes the first letter of each area name, for example Debitoren and
            ' Kreditoren give "DK".
            sBereich &= Left(bereicheRegister.ToString, 1)
        Next
        ' Date parts are joined without zero padding, so the stamp's length varies. Names only
        ' differ for files written in different seconds, and a file with the same name is
        ' overwritten.
        Dim sJahre2 As String = String.Format("{0}{1}{2}{3}{4}{5}", Date.Now.Year, Date.Now.Month, Date.Now.Day, Date.Now.Hour, Date.Now.Minute, Date.Now.Second)

        Dim DateiName = String.Format("Struktur-{0}-{1}-{2}-{3}.conf", ArchivName, sJahre1, sBereich, sJahre2)
        DateiName = BackslashAnhängen(ZielPfad) & DateiName

        Try
            ' Passing False suppresses the UTF-8 byte order mark.
            Dim UTF8 As UTF8Encoding = New System.Text.UTF8Encoding(False)
            Using stream As StreamWriter = New StreamWriter(DateiName, False, UTF8)
                ' Every later entry starts with WriteLine, so entries are separated by line breaks
                ' but the file ends without one.
                stream.Write("/" & ArchivName)
                For Each jahr As Integer In ListJahre
                    Dim sJahr As String = "/" & ArchivName & "/" & jahr
                    stream.WriteLine()
                    stream.Write(sJahr)
                    For Each bereich As BereicheRegister In ListBereiche
                        Dim sBereich1 As String = sJahr & "/" & bereich.ToString
                        stream.WriteLine()
                        stream.Write(sBereich1)
                        Dim sFtRegister As String = ""
                        For Each formulartypObj As Struktur.FormulartypRegister In ListFormulartypen
                            ' Each form type is written only under its own area, and which
                            ' register it contributes depends on that area. For example, an entry
                            ' for Kreditoren adds its KreditorenRegister below
                            ' /Archiv/year/Kreditoren.
                            If formulartypObj.BereicheRegister = bereich Then
                                If bereich = BereicheRegister.Debitoren Then
                                    sFtRegister = sBereich1 & "/" & formulartypObj.DebitorenRegister.ToString
                                ElseIf bereich = BereicheRegister.Kreditoren Then
                                    sFtRegister = sBereich1 & "/" & formulartypObj.KreditorenRegister.ToString
                                ElseIf bereich = BereicheRegister.Schriftverkehr Then
                                    sFtRegister = sBereich1 & "/" & formulartypObj.SchriftverkehrRegister.ToString
                                ElseIf bereich = BereicheRegister.Zeiterfassung Then
                                    sFtRegister = sBereich1 & "/" & formulartypObj.ZeiterfassungRegister.ToString
                                End If
                                stream.WriteLine()
                                stream.Write(sFtRegister)
                                ' Adds one line per entry of the Struktur object's
                                ' A_Bis_Z_OrdnerList beneath each register path.
                                If Mit_A_Bis_Z_Ordner Then
                                    For Each a_bis_z As String In strukturObj.A_Bis_Z_OrdnerList
                                        stream.WriteLine()
                                        stream.Write(sFtRegister & "/" & a_bis_z)
                                    Next
                                End If
                            End If
                        Next
                    Next
                Next
                stream.Close()
            End Using

            MsgBox("Die Struktur Datei '" & DateiName & "' wurde erfolgreich geschrieben.", MsgBoxStyle.Information, "Information")

        Catch ex As Exception
            MsgBox("Fehler beim schreiben der Datei." _
                     & vbCrLf & "Details: " & ex.Message, _
                      MsgBoxStyle.Critical, "Problem")
        End Try
    End Sub
End Class
