' Persists application data to disk: the settings object as XML with passwords encrypted,
' arbitrary objects as XML, and the Warenkorb and Notizzettel lists through BinaryFormatter. The
' settings pair works symmetrically: getPropertiesFromXML deserializes then decrypts, while
' SavePropertiesToXML encrypts, writes two files and decrypts again. Most list methods read and
' write shared lists in ArtikelHandler, take paths from ObjectHandler.Grunddaten or their
' arguments, and go through SoapSerialize and SoapDeserialize. Failures are mostly logged through
' LogDB or shown as message boxes instead of thrown, so callers learn of errors only from a False
' or Nothing result, or not at all.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary

Public Class clsXML

    ''' <summary>
    ''' Liest das allgemeine SettingsFile aus dem übergebenen Pfad
    ''' </summary>
    ''' <param name="SrcPath">Pfad der XML-Datei</param>
    ''' <returns>Die deserialisierten Daten als clsGrunddaten</returns>
    Public Function getPropertiesFromXML(ByVal SrcPath As String) As clsGrunddaten
        ' Starts as a default object, which is what the caller gets back when the file is missing
        ' or cannot be deserialized.
        Dim objGrund As New clsGrunddaten

        Dim objCrypt As New clsCrypt
        ' Only an existing file goes through deserialization and decryption; a missing file
        ' returns the default object without calling CryptPasswords.
        If File.Exists(SrcPath) Then
            Dim reader As New System.IO.StreamReader(SrcPath)
            Dim deserializer As New XmlSerializer(objGrund.GetType)
            Try
                objGrund = CType(deserializer.Deserialize(reader), clsGrunddaten)

                reader.Close()
            Catch xmlE As XmlException
                LogDB.LogEintrag(LOGMODUL.BIBLIO, "loadSettings: " & xmlE.Message)
                Console.WriteLine(xmlE.Message)
            Catch ioE As IO.IOException
                LogDB.LogEintrag(LOGMODUL.BIBLIO, "loadSettings: " & ioE.Message)
                Console.WriteLine(ioE.Message)
            Catch e As Exception
                LogDB.LogEintrag(LOGMODUL.BIBLIO, "loadSettings: " & e.Message)
                Console.WriteLine(e.Message)
            Finally
                ' Finally closes the reader after any of the catches, which only log, so a broken
                ' file still falls through to decryption of the default object.
                reader.Close()
            End Try

            ' Passwords are stored encrypted, so they are decrypted here on every load, including
            ' after a failed read.
            objGrund = objCrypt.CryptPasswords(objGrund, CryptArt.Decrypt)

            Return objGrund
        Else
            Return objGrund
        End If
    End Function

    ''' <summary>
    ''' Speichern der Grunddaten in die angegebene XML-Datei
    ''' </summary>
    ''' <param name="objEinstellungen">Die zu speichernden Grunddaten</param>
    ''' <param name="DestPath">Pfad für landesspezifische Grunddaten</param>
    ''' <param name="GlobalPath">Pfad für Globale Grunddaten</param>
    ''' <returns>false, wenn fehlgeschlagen, sonst true</returns>
    Public Function SavePropertiesToXML(ByVal objEinstellungen As clsGrunddaten, ByVal DestPath As String, ByVal GlobalPath As String) As Boolean
        ' The serializer is built from the runtime type, so a subclass of clsGrunddaten is written
        ' with its own fields.
        Dim serializer As New XmlSerializer(objEinstellungen.GetType)
        Dim FS As New IO.FileStream(DestPath, IO.FileMode.Create)
        Dim objCrypt As New clsCrypt
        Try
            ' Passwords are encrypted just before writing; the Finally block runs CryptPasswords
            ' with Decrypt afterwards, whether or not writing succeeded.
            objEinstellungen = objCrypt.CryptPasswords(objEinstellungen, CryptArt.Encrypt)

            serializer.Serialize(FS, objEinstellungen) 'landesspezifische Grunddaten

            FS.Close()
            ' The same encrypted object goes to GlobalPath as well, so after a full run both files
            ' hold the same content; FileMode.Create overwrites either file.
            FS = New IO.FileStream(GlobalPath, IO.FileMode.Create)
            serializer.Serialize(FS, objEinstellungen) 'Globale Grunddaten

        Catch ex As XmlException
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "SaveSettings: " & ex.Message)
            Console.WriteLine(ex.Message)
            Return False
        Catch e As System.IO.IOException
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "SaveSettings: " & e.Message)
            Console.WriteLine(e.Message)
            Return False
        Catch E1 As Exception
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "SaveSettings: " & E1.Message)
            Console.WriteLine(E1.Message)
            Return False
        Finally
            ' Runs on both success and failure, so the decrypt step also follows a catch that has
            ' already chosen to return False.
            FS.Close()
            objEinstellungen = objCrypt.CryptPasswords(objEinstellungen, CryptArt.Decrypt)
        End Try
        ' Reached only when no exception occurred; each catch returns False after logging.
        Return True
    End Function

    ''' <summary>
    ''' Speichert ein Objekt in eine XML-Datei
    ''' </summary>
    ''' <typeparam name="t">Der Typ des zu serialisierenden Objekts</typeparam>
    ''' <param name="Obj">Das zu serialisierende Objekt</param>
    ''' <param name="FileName">Pfad der Zieldatei</param>
    Public Sub XMLSerialize(Of t)(ByVal Obj As t, ByVal FileName As String)
        ' Any failure is logged and written to the console but not rethrown, so the caller cannot
        ' tell whether the file was written.
        Try
            ' Uses the runtime type of Obj rather than t; a Nothing Obj throws here and ends up
            ' only in the log.
            Dim serializer As New XmlSerializer(Obj.GetType)
            Dim fs As New System.IO.FileStream(FileName, IO.FileMode.Create)
            serializer.Serialize(fs, Obj)
            fs.Close()
        Catch ex1 As InvalidOperationException
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "XMLSerializer: " & ex1.Message)
            Console.WriteLine(ex1.Message)
        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "XMLSerializer: " & ex.Message)
            Console.WriteLine(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Deserialisiert die angegebene XML-Datei in ein Objekt vom angegebenen Typ
    ''' </summary>
    ''' <param name="Path">Pfad zur zu deserialisierenden XML-Datei</param>
    ''' <param name="objType">Typ in den deserialisiert werden soll</param>
    ''' <returns>Das deserialisierte Objekt oder ein Objekt vom Typ New</returns>
    Public Function XMLDeserialize(ByVal Path As String, ByVal objType As Type) As Object
        ' Three outcomes for the caller: the deserialized object, a bare New Object when the file
        ' exists but cannot be read, or Nothing when the file is missing.
        Dim objTarget As New Object

        If File.Exists(Path) Then
            Dim reader As New System.IO.StreamReader(Path)
            Dim deserializer As New XmlSerializer(objType)
            Try
                objTarget = deserializer.Deserialize(reader)
                reader.Close()
            Catch xmlE As XmlException
                LogDB.LogEintrag(LOGMODUL.BIBLIO, "XMLDeserializer: " & xmlE.Message)
                Console.WriteLine(xmlE.Message)
            Catch ioE As IO.IOException
                LogDB.LogEintrag(LOGMODUL.BIBLIO, "XMLDeserializer: " & ioE.Message)
                Console.WriteLine(ioE.Message)
            Catch e As Exception
                LogDB.LogEintrag(LOGMODUL.BIBLIO, "XMLDeserializer: " & e.Message)
                Console.WriteLine(e.Message)
            End Try

            Return objTarget
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Speichert den aktuellen Warenkorb und Notizzettel als temporäre Dateien
    ''' </summary>
    Public Sub tempArtikelSpeichern(Optional ByVal formClosing As Boolean = False)
        ' The Notizzettel is saved through clsNotizzettel using the main form's combo box and
        ' grid, before the Warenkorb is written.
        Dim objZettel As New clsNotizzettel(ObjectHandler.MainForm.NotizzettelGlobalOderLokalAktiv)
        objZettel.SaveNotizzettel(ObjectHandler.MainForm.combo_Notizzettel, ObjectHandler.MainForm.grdNotizZettel)
        WarenkorbSpeichern(formClosing)
    End Sub

    Public Sub WarenkorbSpeichern(Optional ByVal FormClosing As Boolean = False)
        ' The size check runs before the Nothing test, so its message can appear even when nothing
        ' is saved afterwards.
        ArtikelHandler.checkWarenkorbZuGrossAndShowMesssage()
        Try
            If Not ArtikelHandler.Warenkorb Is Nothing Then
                ' Only the directory part of the configured path must exist; for C:\Daten\wk.dat
                ' only C:\Daten is checked, and the file itself is created or overwritten.
                If IO.Directory.Exists(IO.Path.GetDirectoryName(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadWarenkorb)) Then
                    If FormClosing = True Then
                        ' Error messages are enabled in this call for either value of FormClosing.
                        SoapSerialize(Of List(Of clsBaseArtikel))(ArtikelHandler.Warenkorb, ObjectHandler.Grunddaten.Allgemein.SpeicherpfadWarenkorb, True)
                    Else
                        SoapSerialize(Of List(Of clsBaseArtikel))(ArtikelHandler.Warenkorb, ObjectHandler.Grunddaten.Allgemein.SpeicherpfadWarenkorb, True)
                    End If
                Else
                    Dim objutils As New clsUtils
                    objutils.showMessageOK("Der Pfad zum speichern des Warenkorbs existiert nicht oder kann nicht gefunden werden. Bitte prüfen Sie die Einstellungen", "Fehler beim Speichern")
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Returns the SoapSerialize result; False also covers a Nothing list, a missing directory
    ''' (after a message) and any exception.
    ''' </summary>
    Public Function WarenkorbSpeichernMitPfad(lstWarenkorb As List(Of clsBaseArtikel), Pfad As String) As Boolean
        ArtikelHandler.checkWarenkorbZuGrossAndShowMesssage()
        Try
            If Not lstWarenkorb Is Nothing Then
                If IO.Directory.Exists(IO.Path.GetDirectoryName(Pfad)) Then
                    Return SoapSerialize(Of List(Of clsBaseArtikel))(lstWarenkorb, Pfad, True)

                Else
                    Dim objutils As New clsUtils
                    objutils.showMessageOK("Der Pfad zum speichern des Warenkorbs existiert nicht oder kann nicht gefunden werden. Bitte prüfen Sie die Einstellungen", "Fehler beim Speichern")
                End If
            End If

        Catch ex As Exception
        End Try
        Return False
    End Function

    Public Function WarenkorbLoad(FilePath As String) As List(Of clsBaseArtikel)
        Try
            Dim lst As New List(Of clsBaseArtikel)
            If IO.File.Exists(FilePath) Then
                ' A file holding a different type makes CType throw, which the empty Catch turns
                ' into a Nothing result, just like a missing file.
                lst = CType(SoapDeserialize(FilePath, lst.GetType), List(Of clsBaseArtikel))
                Return lst
            Else
                Dim objUtils As New clsUtils
                objUtils.showMessageOK("Der angegebene geparkte Warenkorb wurde nicht gefunden. Ladevorgang wird abgebrochen.", "Fehler beim Laden")
            End If

        Catch ex As Exception
        End Try
        ' Reached for a missing file or any exception; callers must handle Nothing.
        Return Nothing
    End Function

    Public Sub NotizzettelSpeichern(path As String, Optional ByVal FormClosing As Boolean = False)

        Try
            ' Saves the shared ArtikelHandler.NotizzettelListe; exceptions are swallowed without
            ' logging.
            If Not ArtikelHandler.NotizzettelListe Is Nothing Then
                If IO.Directory.Exists(IO.Path.GetDirectoryName(path)) Then
                    SoapSerialize(Of List(Of clsBaseArtikel))(ArtikelHandler.NotizzettelListe, path, True)
                Else
                    Dim objutils As New clsUtils
                    objutils.showMessageOK("Der Pfad zum speichern des Notizzettels existiert nicht oder kann nicht gefunden werden. Bitte prüfen Sie die Einstellungen", "Fehler beim Speichern")
                    objutils = Nothing
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
    Public Sub NotizzettelSpeichern(path As String, lst As List(Of clsBaseArtikel))

        Try
            If Not lst Is Nothing Then
                If IO.Directory.Exists(IO.Path.GetDirectoryName(path)) Then
                    Dim i As Integer
                    ' Clears NotizzettelMarkiert on every item before writing, so the saved file
                    ' carries no marks; this changes the caller's items in place, and an empty
                    ' list still writes a file holding an empty list.
                    For i = 0 To lst.Count - 1
                        lst(i).NotizzettelMarkiert = False
                    Next
                    SoapSerialize(Of List(Of clsBaseArtikel))(lst, path, True)
                Else
                    Dim objutils As New clsUtils
                    objutils.showMessageOK("Der Pfad zum speichern des Notizzettels existiert nicht oder kann nicht gefunden werden. Bitte prüfen Sie die Einstellungen", "Fehler beim Speichern")
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Speichert ein Objekt als Binärdaten
    ''' </summary>
    ''' <typeparam name="t">Typ des zu serialisierenden Objekts</typeparam>
    ''' <param name="Obj">Das zu serialisierende Objekt</param>
    ''' <param name="FileName">Pfad der Zieldatei</param>
    ''' <returns>true, wenn erfolgreich, sonst false</returns>
    Public Function SoapSerialize(Of t)(ByVal Obj As t, ByVal FileName As String, mitMeldung As Boolean) As Boolean
        ' Stays Nothing if opening fails; the Finally block's Close then throws, and the inner
        ' empty Catch absorbs that.
        Dim stream As System.IO.FileStream = Nothing
        Dim formatter As New BinaryFormatter
        Try
            ' FileMode.Create truncates an existing file, so a failed Serialize can leave a partly
            ' written or empty file in place of the previous data.
            stream = New System.IO.FileStream(FileName, FileMode.Create, FileAccess.Write)
            formatter.Serialize(stream, Obj)
            stream.Flush()
            stream.Close()
            Return True
        Catch ex1 As SerializationException
            ' mitMeldung only controls the message box; logging happens in every failure case.
            If mitMeldung = True Then
                MsgBox("Beim Speichern der Daten ist ein Fehler aufgetreten. " & ex1.Message, MsgBoxStyle.Critical, "GALRIVIK hat einen Fehler festgestellt")
            End If

            LogDB.LogEintrag(LOGMODUL.BIBLIO, "Fehler beim Serialisieren der Datei " & FileName & " - " & ex1.Message)
            Return False
        Catch ex As Exception
            If mitMeldung = True Then
                MsgBox("Beim Speichern der Daten ist ein Fehler aufgetreten. " & ex.Message, MsgBoxStyle.Critical, "GALRIVIK hat einen Fehler festgestellt")
            End If

            LogDB.LogEintrag(LOGMODUL.BIBLIO, "Fehler beim Serialisieren der Datei " & FileName & " - " & ex.Message)
            Return False
        Finally
            Try
                ' After a successful return the stream is already closed; a second Close on a
                ' FileStream does nothing.
                stream.Close()
            Catch
            End Try
        End Try
    End Function

    ''' <summary>
    ''' Deserialisiert ein Objekt aus den übergebenen Binärdaten
    ''' </summary>
    ''' <param name="FileName">Pfad der zu deserialisierenden Datei</param>
    ''' <param name="objType">Typ auf den deserialisiert werden soll</param>
    ''' <returns>Deserialisiertes Objekt</returns>
    Public Function SoapDeserialize(ByVal FileName As String, ByVal objType As Type) As Object
        Dim stream As System.IO.FileStream = Nothing
        Dim formatter As New BinaryFormatter

        Try

            ' FileMode.Open throws for a missing file, which ends in the log and a Nothing result.
            stream = New System.IO.FileStream(FileName, FileMode.Open)

            ' Simple format matches stored types by the assembly's simple name only, ignoring its
            ' full identity.
            formatter.AssemblyFormat = Runtime.Serialization.Formatters.FormatterAssemblyStyle.Simple
            ' The result is returned as stored; callers cast it to the list type they expect.
            Dim x As Object = formatter.Deserialize(stream)
            stream.Flush()
            stream.Close()
            Return x
        Catch ex1 As SerializationException
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "Fehler beim Deserialisieren der Datei " & FileName & " - " & ex1.Message)
        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "Fehler beim Deserialisieren der Datei " & FileName & " - " & ex.Message)
        Finally
            Try
                stream.Close()
            Catch
            End Try
        End Try

        ' Reached after any logged failure; no message box is shown here, unlike SoapSerialize.
        Return Nothing
    End Function

    ''' <summary>
    ''' Liest den Warenkorb aus der binären Datei aus
    ''' </summary>
    Public Sub WarenkorbLoad()
        ' Needs ObjectHandler.MainForm to exist, since the splash text and both refreshes go
        ' through it.
        ObjectHandler.MainForm.setSplashScreen("Warenkorb und Notizzettel wird geladen")
        Try
            ' A missing file leaves the current Warenkorb untouched; the grids are still refreshed
            ' below.
            If System.IO.File.Exists(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadWarenkorb) Then
                ' GetType is called on the current list, so if Warenkorb is Nothing here the call
                ' throws and the Catch replaces it with a new list.
                ArtikelHandler.Warenkorb = CType(SoapDeserialize(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadWarenkorb, ArtikelHandler.Warenkorb.GetType), List(Of clsBaseArtikel))
                ' SoapDeserialize returns Nothing on any read error, so this keeps Warenkorb from
                ' ending up Nothing.
                If ArtikelHandler.Warenkorb Is Nothing Then
                    ArtikelHandler.Warenkorb = New List(Of clsBaseArtikel)
                End If
            End If
        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.WARENKORB, "Warenkorb laden - " & ex.Message)

            ArtikelHandler.Warenkorb = New List(Of clsBaseArtikel)
        End Try

        Try

            ' Both views are refreshed even though only the Warenkorb was loaded here; refresh
            ' errors are swallowed.
            ObjectHandler.MainForm.RefreshWarenkorb(True, -1)
            ObjectHandler.MainForm.RefreshNotizzettel(True, -1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Liest den Notizzettel aus der binären Datei aus
    ''' </summary>
    Public Sub NotizzettelLoad(ByVal Path As String)

        Try
            If System.IO.File.Exists(Path) Then
                ' Same pattern as WarenkorbLoad: a Nothing NotizzettelListe makes GetType throw,
                ' and the Catch logs and installs an empty list; unlike that method, no view is
                ' refreshed.
                ArtikelHandler.NotizzettelListe = CType(SoapDeserialize(Path, ArtikelHandler.NotizzettelListe.GetType), List(Of clsBaseArtikel))
                If ArtikelHandler.NotizzettelListe Is Nothing Then
                    ArtikelHandler.NotizzettelListe = New List(Of clsBaseArtikel)
                End If
            End If
        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.NOTIZZETTEL, "Notizzettel laden - " & ex.Message)

            ArtikelHandler.NotizzettelListe = New List(Of clsBaseArtikel)
        End Try

    End Sub


End Class
