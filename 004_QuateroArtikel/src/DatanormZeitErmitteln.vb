' Times a Datanorm import of a test file on this machine and stores the result for comparison with
' other machines. The constructor fills the comparison grid and builds the test file path from the
' application folder. The start button runs the test twice, the second time without the
' confirmation prompt. Each run registers a test dealer under a free identifier, imports the file
' for that dealer, writes the elapsed seconds with the file size, refreshes the grid and deletes
' the dealer's data again.
Option Compare Text
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.IxmeTo
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Artikel_SqlConnector

Public Class DatanormZeitErmitteln
    Private m_Dateigroesse As Integer
    Private m_Start As Date
    Private m_Stop As Date
    ''' <summary>
    ''' Identifier of the test dealer for the current run; TestDatenLöschen uses it to choose the
    ''' data to delete.
    ''' </summary>
    Private m_TestHKZ As String
    ''' <summary>
    ''' Set by dealer creation and again after a measurement is written; cleanup runs only while it
    ''' is True.
    ''' </summary>
    Private m_TestErfolgreich As Boolean
    Private m_durchSchnitt As Double
    Private m_Benötigt As Integer

    Public Sub New()
        Me.InitializeComponent()
        grdVergleichSetzen()

        FelderEinAusBlenden("Startzeit;", False)
        tbxTestDatei.Text = App.ProgPfad.AnwendungsPfad
        ' Appends a backslash only when it is missing, so the file name is never joined with a
        ' doubled separator.
        If Not UtilString.Right(tbxTestDatei.Text, 1) = "\" Then
            tbxTestDatei.Text &= "\"
        End If
        tbxTestDatei.Text &= "EvrovanDataTest.001"

    End Sub

    Private Function HändlerEintragen() As Boolean
        Try

            'Anlegen eines Testhändlers mit freiem Händlerkennzeichen
            m_TestHKZ = "SY01"
            ' Starts at SY01 and advances the identifier with UtilString.IncString until the
            ' lookup finds no dealer with that Nummer; single quotes are doubled for the SQL
            ' literal.
            While Not UtilString.IsStringLeer(SqlConnector.DLookUp("Nummer", "Händler", "Nummer='" & m_TestHKZ.Replace("'", "''") & "'"))
                m_TestHKZ = UtilString.IncString(m_TestHKZ)
            End While

            Dim neuerHändler As New Daten.Sätze.Händler(m_TestHKZ)
            ' The result of Anlegen becomes the success flag; an exception sets it to False.
            m_TestErfolgreich = neuerHändler.Anlegen()

        Catch ex As Exception
            m_TestErfolgreich = False
        End Try
        Return m_TestErfolgreich
    End Function

    Private Sub TestDatenLöschen()
        ' Needs both an identifier and the success flag, so a failed dealer creation skips
        ' deletion.
        If Not UtilString.IsStringLeer(m_TestHKZ) AndAlso m_TestErfolgreich Then
            Dim handling As New Artikel_DatenHandling(m_TestHKZ)
            handling.HändlerLöschen(True)
        End If
    End Sub

    Private Sub grdVergleichSetzen()
        Try
            'Tests der EvrovanProduktversion zum Vergleich anzeigen
            Me.grdVergleichsRechner.DataSource = SqlConnector.GetData("SELECT * FROM Artikel_Datanorm_ZeitTest ORDER BY Durchschnittlich DESC")
            ' Highlights the row whose RechnerID matches this program's id.
            SharedFunktionen.ZeileInGridMarkieren(Me.grdVergleichsRechner, "RechnerID", SharedFunktionen.GetProgId)

        Catch ex As Exception
            If App.IsDebug() Then
                MsgBox(ex.ToString)
            End If
            ' On any failure the grid is emptied; the exception text is shown only in debug mode.
            Me.grdVergleichsRechner.DataSource = Nothing
        End Try
    End Sub

    Private Sub StarteTest(Optional ZweiterDurchlauf As Boolean = False)
        FelderEinAusBlenden("Startzeit;", True)

        If Not UtilSystem.FileExist(tbxTestDatei.Text) Then
            EvrovanMsgBox.Show("Leider konnte die Testdatei nicht gefunden werden.")
        Else
            'Messen der Dateigröße 
            m_Dateigroesse = FileLen(tbxTestDatei.Text)
            ' FileLen gives the size in bytes; an empty file stops the test.
            If UtilInt.NZ(m_Dateigroesse) < 1 Then
                EvrovanMsgBox.Show("Leider ist die Größe der Testdatei zu gering. Bitte ersetzen Sie diese durch die Originaldatei: EvrovanDataTest.001")
            ElseIf ZweiterDurchlauf OrElse EvrovanMsgBox.Show("Um den Test nicht zu verfälschen, sollten Sie  keine anderen Programme starten oder zu diesen wechseln",
                                     EvrovanMsgBoxStyle.ButtonYesNoCustum,
                                     "Test jetzt starten",
                                     "Abbrechen",
                                     "Datanorm Zeitmessung") = EvrovanMsgBoxResult.EvrovanYes Then
                'Testhändler
                'Wenn erfolgreich, dann alle Aufzeichnungen des Händlers löschen
                m_TestErfolgreich = False
                ' The return value is ignored; m_TestErfolgreich carries the result.
                Call HändlerEintragen()

                Try

                    'Alle Datanormsätze einspielen
                    m_Start = Now
                    tbxStart.Text = m_Start

                    Dim datanormImport As New Datanorm(m_TestHKZ)
                    Cursor = Cursors.WaitCursor
                    datanormImport.DatanormDateiEinspielen(tbxTestDatei.Text, True)
                    Cursor = Cursors.Default

                    m_Stop = Now
                    tbxStop.Text = m_Stop
                    'Berechnen der benötigten Zeit in Sekunden
                    m_Benötigt = UtilInt.NZ(DateDiff(DateInterval.Second, m_Start, m_Stop))
                    tbxBenötigt.Text = m_Benötigt

                    ' The file size is set before writing so it is stored together with the
                    ' seconds.
                    If Not UtilInt.NumLeer(m_Benötigt) Then
                        datanormImport.GesamtGrößeDatanormDateien = m_Dateigroesse
                        datanormImport.ZeitMessungErgebnisSchreiben(m_Benötigt)
                        Call grdVergleichSetzen()

                        m_TestErfolgreich = True
                    End If

                    If ZweiterDurchlauf Then
                        EvrovanMsgBox.Show("Testdaten werden jetzt gelöscht. Dieser Vorgang sollte < 30 Sekunden dauern")
                    End If
                    Cursor = Cursors.WaitCursor
                    Application.DoEvents()
                    'Löschen der Testdaten
                    Call TestDatenLöschen()
                    Cursor = Cursors.Default

                Catch ex As Exception
                    MsgBox(ex.ToString)
                Finally
                    ' Runs cleanup again, so test data is removed even after an import exception;
                    ' after a normal run it is called a second time.
                    Call TestDatenLöschen()
                End Try
            End If

        End If
    End Sub

    ''' <summary>
    ''' The display fields are cleared between runs, so the second run's values replace those of the
    ''' first.
    ''' </summary>
    Private Sub btnTestStart_Click(sender As Object, e As EventArgs) Handles btnTestStart.Click
        Call StarteTest()
        EvrovanMsgBox.Show("Gemessene Zeiten werden übeprüft - Dauer ca. 90 Sekunden")
        tbxStop.Text = ""
        tbxBenötigt.Text = ""
        Call StarteTest(True)
        EvrovanMsgBox.Show("Test beendet.")
    End Sub

End Class
