' Exchanges fitter (personnel) master data between the local address table and the transfer
' directory, using a shared Stammdaten object for the actual receive and send. Receiving deletes
' any old Monteure.xml, lets the Stammdaten object fetch the file and unpacks it if it arrived
' packed. It then replaces all personnel addresses with the entries of the loaded list. Sending
' reads the personnel assigned to the device number, writes them to Monteure.xml, packs that into
' Monteure.7z and hands the server-side path to the Stammdaten object. Both directions report
' exceptions in a message box and return False.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Adressen.Allgemein
Imports System.IO
Imports Quatero.Regie_Utilities
Imports Quatero.Basis.Vorgaben
Imports Quatero.Artikel.Daten
Imports Quatero.WebService.TelbeNia
Imports Quatero.WebService.TelbeNia.EvrovanPadXML
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Dokumente.Daten
Imports Quatero.Basis
Imports Quatero.Basis.IxmeTo
Imports QUATERO.GC_Dateien

Partial Public Class EvrovanWarenKorb
#Region "Stammdaten"
    Partial Public Class Stammdaten

#Region "Notebookmonteure-Funktionen"
        ''' <summary>
        ''' Handles the personnel exchange for one device. The constructor stores the shared
        ''' Stammdaten object and sets the device number to -1; MonteurDatenSenden uses that number
        ''' as the PDA_Nummer filter.
        ''' </summary>
        Public Class NotebookMonteure
            Property StammdatenTyp As Integer
            Property Bezeichnung As String
            Property Dateiname As String
            Dim m_Geräte_Nummer As Integer
            Dim m_clsStammdaten As EvrovanWarenKorb.Stammdaten
            Private m_rc As Long
            Private m_FehlerTxt As String
            Dim m_strMonteurZipDateiName As String 'Dateiname der zu erstellenden ZIP datei

            ''' <summary>
            ''' Accepts every row as written, so every personnel row that is read gets sent.
            ''' </summary>
            Private Function MonteurePlausiChecken(r As DataRow) As Boolean
                Return True
            End Function

            ''' <summary>
            ''' sqlShort is typed Object, so the same field list serves both SqlShortInsert and
            ''' SqlShortUpdate through late binding. The fitter name fills both Suchname and Name1,
            ''' and Execute runs as soon as the fields are set.
            ''' </summary>
            Private Sub MonteurDatenFelderSetzen(sqlShort As Object, adr As MonteurTyp)
                sqlShort.AddFeldWithValue("Nummer", UtilInt.NZ(adr.PersonalNr))
                sqlShort.AddFeldWithValue("Gruppe", Quatero.Adressen.Allgemein.AdrGruppe.Personal)
                sqlShort.AddFeldWithValue("Suchname", UtilString.NZ(adr.MonteurName))
                sqlShort.AddFeldWithValue("Name1", UtilString.NZ(adr.MonteurName))
                sqlShort.Execute()
            End Sub

            ''' <summary>
            ''' Returns True only when the receive succeeds, a file name is present and Monteure.xml
            ''' exists afterwards. A failed receive or a missing file yields False.
            ''' </summary>
            Public Function MonteurDatenEmpfangen() As Boolean
                Dim l As New AdressListe()

                Try
                    Dim path As String = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) ' "C:\Regie\Übertragung\"
                    If Not FileIO.FileSystem.DirectoryExists(path) Then 'Übertragungsverzeichnis wenn nicht vorhanden anlegen
                        FileIO.FileSystem.CreateDirectory(path)
                    End If
                    ' The file name is preset to Monteure.xml and any old copy is removed, so a
                    ' Monteure.xml found later must have come from this receive.
                    Me.m_clsStammdaten.strStammZipDateiName = ""
                    Me.m_clsStammdaten.Bezeichnung = "Monteure"
                    Me.m_clsStammdaten.EmpfangsVerzeichnis = path
                    Me.m_clsStammdaten.strStammZipDateiName = "Monteure.xml"
                    If FileIO.FileSystem.FileExists(path & "Monteure.xml") Then
                        FileIO.FileSystem.DeleteFile(path & "Monteure.xml")
                    End If
                    If Me.m_clsStammdaten.EmpfangeStammDaten Then
                        If Not UtilString.IsStringLeer(Me.m_clsStammdaten.strStammZipDateiName) Then 'Datei wurde geladen
                            ' Only ZIP and SevenZip transfers are unpacked; any other pack type is
                            ' read directly as Monteure.xml.
                            If Me.m_clsStammdaten.PackTyp = NotebookAbgleich.PackTyp.ZIP OrElse Me.m_clsStammdaten.PackTyp = NotebookAbgleich.PackTyp.SevenZip Then
                                UtilDienst.DateiEntpacken(path & Me.m_clsStammdaten.strStammZipDateiName, "") 'Monteure.xml auspacken
                            End If

                            Dim strDateiname As String = path & "Monteure.xml"
                            If FileIO.FileSystem.FileExists(strDateiname) Then
                                Dim ml As New MonteurListe
                                ml = EvrovanPadXML.MonteurListe.LoadFromFile(path & "Monteure.xml")
                                Dim i As Integer = 0
                                If Not ml Is Nothing Then
                                    ' All personnel addresses are deleted before the loop, so the
                                    ' count below is zero for the first occurrence of a PersonalNr
                                    ' and that row is inserted. A second entry with the same
                                    ' number finds the new row and updates it instead.
                                    RegieAuftrag.SqlConnector.RunSql("DELETE FROM Adressen WHERE Gruppe=" & Quatero.Adressen.Allgemein.AdrGruppe.Personal)
                                    For Each adr In ml.Monteur
                                        i += 1
                                        Dim lcount As Long = RegieAuftrag.SqlConnector.DCount("Nummer", "Adressen", "Nummer='" & Replace(UtilString.NZ(adr.PersonalNr), "'", "''") & "' AND Gruppe=" & Quatero.Adressen.Allgemein.AdrGruppe.Personal)
                                        If lcount = 0 Then
                                            Dim sqlShort As New SqlShortInsert("Adressen")
                                            MonteurDatenFelderSetzen(sqlShort, adr)
                                        Else
                                            Dim sqlShort As New SqlShortUpdate("Adressen", "Nummer='" & Replace(UtilString.NZ(adr.PersonalNr), "'", "''") & "' AND Gruppe=" & Quatero.Adressen.Allgemein.AdrGruppe.Personal)
                                            MonteurDatenFelderSetzen(sqlShort, adr)
                                        End If
                                    Next
                                End If
                                ' i counts the list entries processed. It stays 0 when the list
                                ' could not be loaded, and True is still returned in that case.
                                EvrovanMsgBox.Show(i.ToString & " Personaldaten wurden verarbeitet - Auftragserfassung bitte neu starten")
                                Return True
                            Else
                                Return False
                            End If
                        End If
                    Else
                        Return False
                    End If

                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return False
                End Try

                Return False
            End Function

            ''' <summary>
            ''' Returns True once the file has been passed to SendeStammDaten; any exception along
            ''' the way returns False.
            ''' </summary>
            Public Function MonteurDatenSenden() As Boolean

                Dim ml As New MonteurListe        'Liste der Monteure

                Try

                    ' Rows are filtered by m_Geräte_Nummer, which is concatenated directly into
                    ' the SQL text.
                    Dim dt As DataTable = RegieAuftrag.SqlConnector.GetData("SELECT * FROM Personal_Mobile_View WHERE PDA_Nummer=" & Me.m_Geräte_Nummer)
                    Dim i As Integer = 0
                    For Each r As DataRow In dt.Rows
                        ' i counts every row read, including any that fail the plausibility check,
                        ' and is passed to SendeStammDaten as the record count.
                        i += 1
                        If Me.MonteurePlausiChecken(r) Then 'if plausi-check(20120811,MR0036349)

                            Dim m As New MonteurTyp() 'Eine Tabellenzeile wurde gefunden

                            m.MonteurName = UtilString.NZ(r("Name1"))
                            m.PersonalNr = UtilInt.NZ(r("Nummer"))

                            ml.Monteur.Add(m)

                        End If
                    Next

                    Dim strXML As String = ml.Serialize
                    Dim strDatei As String = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "Monteure.xml" ' "C:\Regie\Übertragung\Arbeitszeiten.xml"
                    ' Local files are built with the client-side view of the transfer directory,
                    ' while the path passed on below uses the server-side view of the same
                    ' Monteure.7z.
                    Me.m_strMonteurZipDateiName = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "Monteure.7z" ' "C:\Regie\Übertragung\Arbeitszeiten.7z"

                    'Datei Monteure.xml löschen
                    If FileIO.FileSystem.FileExists(strDatei) Then FileIO.FileSystem.DeleteFile(strDatei)
                    ' Both old files are deleted first, so packing starts from the freshly written
                    ' XML.
                    If FileIO.FileSystem.FileExists(Me.m_strMonteurZipDateiName) Then FileIO.FileSystem.DeleteFile(Me.m_strMonteurZipDateiName)

                    'Monteure in xml-Datei speichern
                    ml.SaveToFile(strDatei)

                    'xml-Datei in zip-Datei verpacken
                    UtilDienst.DateiPacken(strDatei, Me.m_strMonteurZipDateiName)
                    Me.m_clsStammdaten.strStammZipDateiName = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomServer) & "Monteure.7z" 'Pfad eintragen 'Adressen werden als *.7z-Datei hochgeladen
                    Me.m_clsStammdaten.Bezeichnung = "Personal"
                    Me.m_clsStammdaten.SendeStammDaten(i, "")

                    Return True


                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return False
                End Try

            End Function

            Public Sub New(clsStammdaten As EvrovanWarenKorb.Stammdaten)
                Me.m_clsStammdaten = clsStammdaten
                Me.m_Geräte_Nummer = -1
            End Sub
        End Class
#End Region

    End Class
#End Region


End Class
