' Manages note lists (Notizzettel), each kept as one ".note" file in either a global or a local
' folder taken from the directory part of the configured storage path. In the combo box, a list's
' name is its file name without folder and extension, with underscores shown as spaces. Every
' save, load and delete turns that name back into a file name by replacing spaces with
' underscores. The articles themselves live in the shared NotizzettelListe, which objXML writes to
' or reads from the chosen file, after which MainForm.RefreshNotizzettel redraws the view.
' blnLokalAktiv remembers which folder is active so that a delete rebuilds the combo box for the
' same folder.
Option Explicit On

Imports System
Imports System.IO
Imports Quatero.Basis.Forms

Public Class clsNotizzettel

    Private NotizzettelPath As String = ""

    Private objXML As New clsXML
    Private objutil As New clsUtils
    Private blnLokalAktiv As Boolean

    ''' <summary>
    ''' Picks the folder once; initNotizzettel repeats the same choice, so one instance can switch
    ''' between global and local lists.
    ''' </summary>
    Public Sub New(ByVal PfadEnum As NotizzetelPfad)

        If PfadEnum = NotizzetelPfad.GlobaleNotizzettel Then
            NotizzettelPath = Path.GetDirectoryName(Grunddaten.Allgemein.SpeicherpfadGlobalerNotizzettel) & "\"
            blnLokalAktiv = False
        ElseIf PfadEnum = NotizzetelPfad.LokaleNotizzettel Then
            NotizzettelPath = Path.GetDirectoryName(Grunddaten.Allgemein.SpeicherpfadLokalerNotizzettel) & "\"
            blnLokalAktiv = True
        End If
    End Sub

    Public Sub initNotizzettel(ByRef cmb As ComboBox, ByVal grid As DataGridView, ByVal PfadEnum As NotizzetelPfad)
        Dim filename As String
        Try
            If PfadEnum = NotizzetelPfad.GlobaleNotizzettel Then
                NotizzettelPath = Path.GetDirectoryName(Grunddaten.Allgemein.SpeicherpfadGlobalerNotizzettel) & "\"
                blnLokalAktiv = False
            ElseIf PfadEnum = NotizzetelPfad.LokaleNotizzettel Then
                NotizzettelPath = Path.GetDirectoryName(Grunddaten.Allgemein.SpeicherpfadLokalerNotizzettel) & "\"
                blnLokalAktiv = True
            End If

            ' The folder is created first so that GetFiles below finds an existing directory.
            objutil.checkAndCreateFolder(NotizzettelPath)

            cmb.Items.Clear()

            For Each filename In Directory.GetFiles(NotizzettelPath)
                If Right(filename, 5) = ".note" Then
                    ' Example: "...\Meine_Liste.note" becomes "Meine Liste"; backups ending in
                    ' ".note.bkp" fail the five-character check and are not listed.
                    cmb.Items.Add((Replace(Replace(Replace(filename, NotizzettelPath, ""), "_", " "), ".note", "")))
                End If
            Next

            Try
                cmb.Text = ""
                ' With no notes, index 0 throws and is ignored, leaving nothing selected; the load
                ' below then fails on the missing item, logs it and still refreshes the view with
                ' the list just cleared.
                cmb.SelectedIndex = 0
            Catch ex As Exception
                'do nothing
            End Try

            NotizzettelListe.Clear()
            LoadSelectedNotizzettel(cmb, grid)

        Catch ex As Exception

        End Try
    End Sub

    Public Sub deleteNotizzettel(ByVal cmb As ComboBox, ByVal grid As DataGridView, Optional ByVal withQuestion As Boolean = True, Optional ByVal Questiontext As String = "Soll der Notizzettel wirklich gelöscht werden? Alle darin gespeicherten Artikel gehen verloren!")
        Dim Anwort As EvrovanMsgBoxResult
        ' The protection check comes before any prompt, so it also blocks the silent delete called
        ' from NotizzettelUmbenennen.
        If MainForm.isNotizzettelProtected Then
            objutil.showMessageOK("Dieser Notizzettel ist schreibgeschützt. Löschvorgang kann nicht fortgesetzt werden.", "Löschen nicht möglich")
            Exit Sub
        End If
        If Not cmb.Text = "" Then
            If withQuestion Then
                Anwort = objutil.showMessageYesNo(Questiontext, "Löschen", "Notizzettel löschen", "Notizzettel nicht löschen", MessageBoxStyle.Standard)
            End If

            If Not withQuestion Or Anwort = EvrovanMsgBoxResult.EvrovanYes Then
                LogDB.LogEintrag(LOGMODUL.NOTIZZETTEL, "Notizzettel löschen via Button")
                Dim deletepath As String
                deletepath = NotizzettelPath
                deletepath = NotizzettelPath & Replace(cmb.SelectedItem, " ", "_") & ".note"

                If File.Exists(deletepath) Then
                    Try
                        ' A dated copy ending in ".note.bkp" is kept before deleting; if copying
                        ' fails, the delete still goes ahead.
                        File.Copy(deletepath, NotizzettelPath & Replace(cmb.SelectedItem, " ", "_") & "_DELETED_" & objutil.getDateStringForFilename(True, False, False) & ".note.bkp")
                    Catch ex As Exception
                        'do nothing
                    End Try

                    File.Delete(deletepath)
                    NotizzettelListe = New List(Of clsBaseArtikel)
                    cmb.Text = ""
                End If
                ' Rebuilds the combo box for the active folder, which also loads the first
                ' remaining list; the info message below appears even when no file existed.
                If blnLokalAktiv Then
                    initNotizzettel(cmb, grid, NotizzetelPfad.LokaleNotizzettel)
                Else
                    initNotizzettel(cmb, grid, NotizzetelPfad.GlobaleNotizzettel)
                End If


                MainForm.InfoLeisteSetzen("Der Notizzettel wurde gelöscht.", HinweisTyp.Ok)
            End If
        End If
    End Sub

    Public Sub refreshNotizzettel(ByVal cmb As System.Windows.Forms.ComboBox, ByVal grid As DataGridView)
        ' The shared list is written to the selected file before it is read back, so the view
        ' shows what was stored.
        MainForm.RefreshNotizzettel(True, -1L)
        SaveNotizzettel(cmb, grid)
        LoadSelectedNotizzettel(cmb, grid)
    End Sub

    Public Sub clearCurrentNote(ByVal cmb As System.Windows.Forms.ComboBox, ByVal grid As DataGridView)
        Try
            LogDB.LogEintrag(LOGMODUL.NOTIZZETTEL, "Notizzettel '" & cmb.SelectedItem.ToString & "' wird gelöscht")
            NotizzettelListe.Clear()
            ' The file is kept but rewritten with the now empty list; a missing selection throws
            ' and is only logged.
            objXML.NotizzettelSpeichern(NotizzettelPath & Replace(Trim(cmb.SelectedItem.ToString), " ", "_") & ".note", False)
            MainForm.RefreshNotizzettel(True, -1L)
        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.NOTIZZETTEL, "Nottizzettel löschen - " & ex.Message)
        End Try
    End Sub

    Public Sub SaveNotizzettel(ByVal cmb As System.Windows.Forms.ComboBox, ByVal grid As DataGridView)
        Dim Filename As String
        Filename = NotizzettelPath

        objutil.checkAndCreateFolder(NotizzettelPath)
        Try
            If Not cmb.SelectedItem Is Nothing Then
                If Not cmb.SelectedItem.ToString = "" Then
                    Filename = NotizzettelPath & Replace(Trim(cmb.SelectedItem.ToString), " ", "_") & ".note"
                    ' An empty grid replaces the list with a new empty one, so the file is stored
                    ' empty.
                    If grid.Rows.Count = 0 Then NotizzettelListe = New List(Of clsBaseArtikel)
                    objXML.NotizzettelSpeichern(Filename, False)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Never overwrites: returns False after telling the user when the file exists, or when writing
    ''' throws, which drives the retry loop in NotizzettelUmbenennen.
    ''' </summary>
    Public Function SaveNotizzettel(ByVal list As List(Of clsBaseArtikel), ByVal Name As String, ByVal rootPath As String) As Boolean
        Dim Filename As String
        Filename = rootPath

        objutil.checkAndCreateFolder(rootPath)
        Try
            Filename = Filename & Replace(Trim(Name), " ", "_") & ".note"

            If File.Exists(Filename) Then
                objutil.showMessageOK("Der angegebene Notizzettel existiert bereits. Aktion wird abgebrochen.", "Fehler")
                Return False
            End If

            objXML.NotizzettelSpeichern(Filename, list)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Sub LoadSelectedNotizzettel(ByVal cmb As System.Windows.Forms.ComboBox, ByVal grid As DataGridView)
        Dim Filename As String
        Filename = NotizzettelPath
        Try
            Filename = NotizzettelPath & Replace(cmb.SelectedItem.ToString, " ", "_") & ".note"
            objXML.NotizzettelLoad(Filename)
        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.NOTIZZETTEL, "Nottezzettel laden - " & ex.Message)
        End Try
        ' Runs even when loading failed, so the view always reflects the current shared list.
        MainForm.RefreshNotizzettel(True, -1L)
    End Sub

    Public Sub deleteAllNotizzettel()
        Dim Anwort As Integer
        Anwort = objutil.showMessageYesNo("Vorsicht, Sie beabsichtigen alle Notizzettel auf diesem Computer zu löschen. Alle Daten gehen verloren. Wollen Sie diesen Vorgang wirklich fortsetzen?", "ACHTUNG", "Alle Notizzettel löschen", "Löschen abbrechen", MessageBoxStyle.PictureExclamation)
        If Not Anwort = DialogResult.Yes Then Exit Sub

        Anwort = objutil.showMessageYesNo("Sind Sie wirklich sicher, dass Sie alle Notizzettel löschen wollen? Alle Daten gehen dabei verloren und sind nicht wiederherstellbar!", "Löschen", "Alle Notizzettel löschen", "Löschen abbrechen", MessageBoxStyle.PictureExclamation)
        ' Both confirmations must be answered Yes before anything is removed.
        If Not Anwort = DialogResult.Yes Then Exit Sub

        DoDeleteAllNotizzettel()
    End Sub

    Public Sub DoDeleteAllNotizzettel()
        For Each Filename As String In System.IO.Directory.GetFiles(NotizzettelPath)
            ' Only the active folder is swept, and Contains also matches ".note.bkp", so the
            ' backups made by deleteNotizzettel go as well.
            If Filename.Contains(".note") Then objutil.SendFileToPaperBin(Filename)
        Next
    End Sub

    Public Sub NotizzettelUmbenennen(ByVal cmb As System.Windows.Forms.ComboBox, ByVal grid As DataGridView)
        Dim neuerName As String = ""
        neuerName = objutil.showInputBox("Bitte geben Sie den neuen Namen des Notizzettels ein", "Notizzettel umbenennen", "-1", False, cmb.Text)

        ' "-1" and an empty answer both count as cancel.
        If neuerName = "-1" Or neuerName = "" Then Exit Sub

        Dim aktuelleListeSpeichern As New List(Of clsBaseArtikel)
        ' Only the reference is copied, so the new file is written from the shared list itself.
        aktuelleListeSpeichern = NotizzettelListe

        ' Renaming means saving under the new name and then deleting the old file; the loop asks
        ' again until a free name is given or the user cancels.
        Do Until SaveNotizzettel(aktuelleListeSpeichern, neuerName, NotizzettelPath)
            neuerName = objutil.showInputBox("Der angegebene Notizzettel existiert bereits, bitte wählen Sie einen anderen Namen.", "Notizzettel umbenennen", "-1", False, "1")
            If neuerName = "-1" Or neuerName = "" Then
                objutil.showMessageOK("Umbenennen wurde durch den Benutzer abgebrochen", "Aktion abgebrochen")
                Exit Sub
            End If
        Loop

        ' The combo box still shows the old name here, so the old file is deleted with a backup
        ' and without a question, and the box is reloaded before the new name is selected.
        deleteNotizzettel(cmb, grid, False, "Soll der Notizzettel wirklich gelöscht werden? Alle darin gespeicherten Artikel gehen verloren!")
        Try
            cmb.SelectedItem = neuerName
            cmb.Update()

        Catch ex As Exception

        End Try
    End Sub


End Class
