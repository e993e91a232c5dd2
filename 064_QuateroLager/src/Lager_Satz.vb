' Holds one row of the Lager table in its properties and moves it between the object and the
' database. Lesen picks a row by LeseArt (first, next, previous, last, or by key or where clause)
' and fills the properties from it via PopertiesBesetzen. Schreiben builds an insert or update
' command, which SatzBesetzen fills with every property and executes. NeuesLagerAnlegen combines
' these to create a row with the next free number. Errors are shown in a message box and reported
' as False. Next and previous reads depend on the current record's sort value, so a record should
' be read first.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Forms

Public Class Lager_Satz


    Public Sub New()
        Init()
    End Sub

    ''' <summary>
    ''' Resets text to empty and numbers to 0 but leaves Nummer untouched, so a key the caller has
    ''' set survives.
    ''' </summary>
    Private Sub Init()
        Bezeichnung = ""
        FilialVerkehrsNr = ""
        Wert = 0
        Handelsspanne = 0
        Effizienz = 0
    End Sub


#Region "Business Logik"

    Public Function NeuesLagerAnlegen() As Integer
        Init()
        ' The next number is the highest existing Nummer plus one. For example, a maximum of 7
        ' gives 8, and a result that NZ replaces with 0 gives 1.
        Nummer = UtilInt.NZ(SqlConnector.DMax("Nummer", "Lager", ""), 0) + 1
        Bezeichnung = "Neues Lager"
        ' Anlegen is not Update, so Schreiben takes the insert branch.
        Schreiben(Funktionen.Schreibart.Anlegen)
        Return Nummer
    End Function

#End Region

#Region "Properties"
    Public Property Nummer As Integer

    Public Property Bezeichnung As String

    Public Property FilialVerkehrsNr As String

    Public Property Wert As Double

    Public Property Handelsspanne As Double

    Public Property Effizienz As Double


    ''' <summary>
    ''' Used both as the ORDER BY column and as the property name read by reflection in Lesen, so it
    ''' must name a column and a property of this class alike.
    ''' </summary>
    Public Property opt_Sortierung As String = "Nummer"

    Public Property LeseArt As Funktionen.LeseArt
#End Region
#Region "Datenbank IO"

    Private Function PopertiesBesetzen(dt As Data.DataTable) As Boolean
        Try
            ' Only the first row is used. If a column read throws, the properties stay partly
            ' filled and False is returned.
            Nummer = (UtilInt.NZ(dt.Rows(0)("Nummer")))
            Bezeichnung = UtilString.NZ(dt.Rows(0)("Bezeichnung"))
            FilialVerkehrsNr = (UtilString.NZ(dt.Rows(0)("FilialVerkehrsNr")))

            Wert = (UtilDouble.NZ(dt.Rows(0)("Wert")))
            Handelsspanne = (UtilDouble.NZ(dt.Rows(0)("Handelsspanne")))
            Effizienz = (UtilDouble.NZ(dt.Rows(0)("Effizienz")))

            Return True
        Catch ex As Exception
            Call EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            Return False
        End Try
    End Function

    REM Eigenschaften der Klasse in die SQL-Felder schreiben 
    REM Satz des Objekts schreiben
    Private Function SatzBesetzen(sql As ISqlShortCommand) As Boolean
        Try

            sql.AddFeldWithValue("Nummer", Nummer)
            sql.AddFeldWithValue("Bezeichnung", Bezeichnung)
            sql.AddFeldWithValue("FilialVerkehrsNr", FilialVerkehrsNr)

            sql.AddFeldWithValue("Wert", Wert)
            sql.AddFeldWithValue("Handelsspanne", Handelsspanne)
            sql.AddFeldWithValue("Effizienz", Effizienz)


            ' The same field list serves inserts and updates, so an update also rewrites Nummer.
            sql.Execute()
            Return True
        Catch ex As Exception
            Call EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            Return False
        End Try
    End Function

    Public Function Schreiben(Art As Funktionen.Schreibart) As Boolean
        Dim retval As Boolean = True
        Try
            REM Satz updaten, keine Auto-Inkrements definiert
            If Art = Funktionen.Schreibart.Update Then
                Dim sql As New SqlShortUpdate("Lager", "Nummer=" & Nummer.ToString)
                retval = SatzBesetzen(sql)
            Else
                REM Satz hinzufügen, Auto-Inkrement wird gesetzt
                If Not UtilInt.NumLeer(Nummer) Then
                    ' The insert runs only when NumLeer reports Nummer as not empty. Otherwise
                    ' nothing is written and the function still returns True.
                    Dim sql As New SqlShortInsert("Lager")
                    retval = SatzBesetzen(sql)
                End If
            End If
        Catch ex As Exception
            Call EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            retval = False
        End Try
        Return retval
    End Function




    Public Function Lesen(Optional WhereStatement As String = "") As Boolean
        Try
            Dim dt As Data.DataTable
            Select Case LeseArt
                Case LeseArt.Erster
                    dt = SqlConnector.GetData("SELECT TOP 1 * FROM Lager ORDER BY " & opt_Sortierung)
                Case LeseArt.Naechster
                    ' With the default sort on Nummer and a current Nummer of 5, this returns the
                    ' row with the lowest Nummer above 5.
                    dt = SqlConnector.GetData("SELECT TOP 1 * FROM Lager WHERE " & opt_Sortierung & " > " & ObjectGenerator.GetPropertyValue(Me, opt_Sortierung, GetType(Lager_Satz)) & " ORDER BY " & opt_Sortierung)
                Case LeseArt.Vorher
                    dt = SqlConnector.GetData("SELECT TOP 1 * FROM Lager WHERE " & opt_Sortierung & " < " & ObjectGenerator.GetPropertyValue(Me, opt_Sortierung, GetType(Lager_Satz)) & " ORDER BY " & opt_Sortierung)
                Case LeseArt.Letzter
                    dt = SqlConnector.GetData("SELECT TOP 1 * FROM Lager ORDER BY " & opt_Sortierung & " DESC")
                Case LeseArt.Wahlfrei
                    If UtilString.IsStringLeer(WhereStatement) Then
                        ' Without a where clause, the row is read by the Nummer currently held in
                        ' the object.
                        dt = SqlConnector.GetData("SELECT TOP 1 * FROM Lager WHERE Nummer=" & Nummer)
                    Else
                        dt = SqlConnector.GetData("SELECT TOP 1 * FROM Lager WHERE " & WhereStatement)
                    End If
                Case Else
                    ' Any other LeseArt behaves like Erster.
                    dt = SqlConnector.GetData("SELECT TOP 1 * FROM Lager ORDER BY " & opt_Sortierung)
            End Select

            REM Wenn Satz gefunden, Eigenschaften der Klasse daraus versorgen 
            REM anderenfalls Fehlermeldung
            If dt.Rows.Count > 0 Then
                ' When no row is found, this is skipped, so the object keeps its previous values
                ' and only the False result signals the end.
                Init()

                Return PopertiesBesetzen(dt)
            Else
                REM Keine Fehlermeldung, wenn über die Eigenschaften der Klasse
                REM gelesen werden soll. Dann darf sie auch auf dem ersten Datensatz
                REM der Tabelle stehen, weil der letzte erreicht wurde.
                Return False
            End If

        Catch ex As Exception
            Call EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            Return False
        End Try
    End Function

#End Region

End Class
