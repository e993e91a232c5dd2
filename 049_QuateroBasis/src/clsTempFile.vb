' Tracks a file in the program's local tmp folder and deletes it, and optionally its source, when
' the object is disposed. The constructor sets the name and the temp location, and it creates a
' separate extraction folder for .zip or .rar names. CheckDateiVorhanden fills Filenames,
' unzipping when needed, and Dispose later deletes those paths. Setting AutoDelete or
' AutoDeleteZipFile to True also adds the instance to a shared collection.
Imports combit.ListLabel25

Public Class clsTempFile
  Implements IDisposable


  Public Property FilenameOnly As String

  Public Property FullFilename As String
  Public Function GetTempFilename() As String
    ' For archives, TempDir is the extraction folder, so this path points inside it.
    Return TempDir & FilenameOnly
  End Function

  ''' <summary>
  ''' Alle Datei von einer ZipDatei
  ''' </summary>
  Public Property Filenames As String()

  Public Property TempFilename As String
  Public Property TempDir As String = ""

  Dim blnAutoDelete As Boolean


  Private Shared objC As New ObjectModel.Collection(Of clsTempFile)

  Public Property AutoDelete As Boolean
    Get
      Return blnAutoDelete
    End Get
    Set(value As Boolean)
      blnAutoDelete = value
      ' Adds the instance on every True assignment, so it can appear in the shared collection more
      ' than once.
      If (value) Then objC.Add(Me)
    End Set
  End Property

  Dim blnAutoDeleteZipFile As Boolean

  Public Property AutoDeleteZipFile As Boolean
    Get
      Return blnAutoDeleteZipFile
    End Get
    Set(value As Boolean)
      blnAutoDeleteZipFile = value
      If (value) Then objC.Add(Me)
    End Set
  End Property

  ''' <summary>
  ''' True, falls Datei eine Zip- oder Rar-Datei ist.
  ''' </summary>
  ''' <returns></returns>
  Public Function IsZipFile() As Boolean
    ' The extension must occur within ".zip.rar": ".zip" gives 1, ".rar" gives 5 and ".pdf" gives
    ' 0. A name with no extension returns False at once.
    Return IO.Path.GetExtension(Me.FilenameOnly) <> "" AndAlso InStr(".zip.rar", IO.Path.GetExtension(Me.FilenameOnly)) > 0
  End Function

  ''' <summary>
  ''' Falls Instanz eine ZipDatei, prüft ob Datei in tmp-Verzeichnis vorhanden ist
  ''' Falls noch nicht, wird die Datei entpackt
  ''' </summary>
  Public Sub CheckDateiVorhanden()
    If IO.File.Exists(TempDir & FilenameOnly) Then
      If IsZipFile() Then
        UnzipFile(TempDir & FilenameOnly, TempDir, Me.Filenames)
      Else
        ' ReDim (1) makes two slots. Only index 0 is set, and index 1 stays Nothing.
        ReDim Me.Filenames(1)
        Me.Filenames(0) = TempDir & FilenameOnly
      End If
    End If
  End Sub

  Sub New(ByVal AFilename As String, ByVal AutoDelete As Boolean)
    Me.New(AFilename)
    Me.AutoDelete = AutoDelete
  End Sub
  Sub New(ByVal AFilename As String)
    MyBase.New()

    If IO.Path.GetDirectoryName(AFilename) = "" Then
      Me.FilenameOnly = AFilename
    Else
      Me.FilenameOnly = IO.Path.GetFileName(AFilename)
    End If
    Me.FullFilename = AFilename
    Me.TempDir = App.ProgPfad.LokalerPfad & "tmp\"
    If Me.IsZipFile Then

      Dim strExtension As String = System.IO.Path.GetExtension(FilenameOnly)

      Me.TempDir &= Me.FilenameOnly
      ' For example, if tmp\a.zip already exists as a folder or a file, the first free folder
      ' among tmp\a.zip.1\, tmp\a.zip.2\ and so on is created instead.
      If IO.Directory.Exists(Me.TempDir) OrElse IO.File.Exists(App.ProgPfad.LokalerPfad & "tmp\" & Me.FilenameOnly) Then
        Dim n As Integer = 1
        Do While IO.Directory.Exists(Me.TempDir & "." & n.ToString)
          n += 1
        Loop
        Me.TempDir &= "." & n.ToString & "\"
        IO.Directory.CreateDirectory(Me.TempDir)
      Else
        IO.Directory.CreateDirectory(Me.TempDir)
        Me.TempDir &= "\"
      End If
    End If
  End Sub

  ''' <summary>
  ''' unzip der Dateien 
  ''' </summary>
  ''' <param name="Dateiname"></param>
  ''' <param name="Zielverzeichnis"></param>
  ''' <remarks></remarks>
  Public Shared Sub UnzipFile(ByVal Dateiname As String, ByVal Zielverzeichnis As String, ByRef FileList() As String)
    Dim Z As New Ionic.Zip.ZipFile(Dateiname)

    Dim n As Integer = 0
    Z.ExtractAll(Zielverzeichnis, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
    ' Each path is Zielverzeichnis plus the entry name, so the target must end in a backslash.
    ' Existing files are overwritten.
    ReDim FileList(Z.EntryFileNames.Count - 1)
    For Each strHelp As String In Z.EntryFileNames
      FileList(n) = Zielverzeichnis & strHelp
      n += 1
    Next

  End Sub

#Region "IDisposable Support"
  Private disposedValue As Boolean ' Dient zur Erkennung redundanter Aufrufe.

  ' IDisposable
  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    If Not Me.disposedValue Then
      If disposing Then
      End If

      ' Everything below needs AutoDelete, so setting AutoDeleteZipFile alone deletes nothing.
      If AutoDelete Then
        Try
          If IO.File.Exists(TempDir & FilenameOnly) Then Kill(TempDir & FilenameOnly)
          If Me.IsZipFile Then
            If Not Filenames Is Nothing Then
              Dim strHelp As String
              For Each strHelp In Filenames
                Try
                  ' Entries that already start with TempDir are used as they are, and the others
                  ' are treated as relative to TempDir.
                  If InStr(strHelp, TempDir) = 1 Then
                    Kill(strHelp)
                  Else
                    Kill(TempDir & strHelp)
                  End If
                Catch ex As System.Exception
                End Try
              Next
            End If
            If Not TempDir = App.ProgPfad.LokalerPfad & "tmp\" Then
              Try
                ' The delete is not recursive: a folder that still holds anything throws and is
                ' left in place.
                IO.Directory.Delete(TempDir)
              Catch ex As System.Exception
              End Try
            End If
            If AutoDeleteZipFile Then
              Try
                If IO.File.Exists(FullFilename) Then Kill(FullFilename)
              Catch ex As System.Exception
              End Try
            End If

          Else
            Try
              ' For non-archives, the source file at FullFilename is deleted as well, with no
              ' separate flag.
              If IO.File.Exists(FullFilename) Then Kill(FullFilename)
            Catch ex As System.Exception
            End Try
          End If
          Me.FilenameOnly = ""


        Catch ex As Exception

          ' Errors show only as a message box while a debugger is attached, and are otherwise
          ' ignored.
          If (System.Diagnostics.Debugger.IsAttached) Then
            MsgBox("Fehler beim Löschen einer temp Datei" & vbCrLf & ex.Message)
          End If
        End Try

      End If
    End If
    Me.disposedValue = True
  End Sub

  ' Visual Basic fügt diesen Code hinzu, um das Dispose-Muster richtig zu implementieren.
  Public Sub Dispose() Implements IDisposable.Dispose
    ' Ändern Sie diesen Code nicht. Fügen Sie den Bereinigungscode oben in der Dispose-Überladung (disposing As Boolean) ein.
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub

#End Region

End Class
