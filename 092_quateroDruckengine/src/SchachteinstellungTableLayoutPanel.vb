' Edits which printer and tray are used for the first page and for the following pages of each
' copy range, for one computer and form, and stores the settings in
' Auftrag_Formular_Druckerschacht_Neu. LoadDruckForm reads the stored ranges and builds one
' SchachteinstellungRow per range inside this panel, plus a trailing empty row. It wires each
' row's edit events to SetDirty and its DeleteRecord/AddNewRow events to this panel. The
' collection objColRows holds the rows in display order, and RefreshSchachtanzeige rebuilds the
' layout from it. LoadDruckForm must run before SaveDruckForm and DeleteRecord because it sets the
' computer name and form numbers they use. Option Compare Text makes string comparisons here, such
' as against "Standard", case-insensitive.
Option Compare Text

Public Class SchachteinstellungTableLayoutPanel
    Inherits TableLayoutPanel
    Implements IFormGestaltungLoadSave


    ''' <summary>
    ''' Written to the FormStatus column and set from LoadDruckForm's FormNummer argument.
    ''' </summary>
    Private intFormNummer As Integer
    ''' <summary>
    ''' Written to the FormNummer column and set from LoadDruckForm's VorlageNr argument.
    ''' </summary>
    Private intVorlageNr As Integer
    ''' <summary>
    ''' Computer name the settings belong to; the value "$GLOBAL$" makes DeleteRecord keep at least
    ''' one row.
    ''' </summary>
    Private strRechnerName As String
    ''' <summary>
    ''' 1-based rows in display order; after a load or an AddNewRow the last entry is the empty
    ''' input row.
    ''' </summary>
    Private objColRows As New Collection
    ''' <summary>
    ''' Counter for row keys "K1", "K2", …; it is reset to 0 on each load and only ever incremented,
    ''' so keys stay unique within a load even after deletions.
    ''' </summary>
    Private intDataRowID As Integer = 0
    ''' <summary>
    ''' One printer collection shared by every row through DruckerListe.
    ''' </summary>
    Private objDrucker As clsPrinterCollection = New clsPrinterCollection

#Region " Properties"

        ''' <summary>
        ''' Set by SetDirty on edits and by DeleteRecord, and cleared at the end of LoadDruckForm;
        ''' SaveDruckForm writes nothing while it is False.
        ''' </summary>
        Public Property Dirty() As Boolean Implements IFormGestaltungLoadSave.Dirty
        Property DatenProvider() As clsBaseLLDatenProvider Implements IFormGestaltungLoadSave.DatenProvider

#End Region

#Region " Methoden "

        Public Function CanSave() As Boolean Implements IFormGestaltungLoadSave.CanSave
            Dim objRow As SchachteinstellungRow
            Dim blnSave As Boolean = True
            ' Checks that ranges ascend without overlap: each row's VonExemplar must exceed the
            ' previous row's BisExemplar. The loop starts at 2 so there is a predecessor, and it
            ' stops at Count-1, which leaves out the trailing empty row. Example: 1–5 then 6–10
            ' passes (5 < 6), while 1–5 then 5–10 fails (5 >= 5). Val turns empty text into 0.
            For intRow As Integer = 2 To objColRows.Count - 1 Step 1
                objRow = CType(objColRows.Item(intRow), SchachteinstellungRow)
                If Val(CType(CType(objColRows.Item(intRow - 1), SchachteinstellungRow).BisExemplar, TextBox).Text) >= Val(CType(objRow.VonExemplar, TextBox).Text) Then
                    MsgBox("Exemplareinstellungen kontrollieren!", MsgBoxStyle.OkOnly, "quatero - Druckengine")
                    blnSave = False
                    Exit For
                End If
            Next
            If blnSave = True Then
                ' Second pass over every row that has both bounds filled: all four printer and
                ' tray combos need text, and Von must not exceed Bis, so a range of 8–3 fails.
                For intCount As Integer = 1 To objColRows.Count Step 1
                   objRow = CType(objColRows.Item(intCount), SchachteinstellungRow)
                If Not CType(objRow.VonExemplar, TextBox).Text = "" AndAlso Not CType(objRow.BisExemplar, TextBox).Text = "" Then
                    If CType(objRow.DruckerErsteSeite, ComboBox).Text = "" _
                      OrElse CType(objRow.DruckerFolgeseiten, ComboBox).Text = "" _
                      OrElse CType(objRow.SchachtErsteSeite, ComboBox).Text = "" _
                      OrElse CType(objRow.SchachtFolgeseiten, ComboBox).Text = "" Then
                        ' Shows the message and stops checking further rows.
                        MsgBox("Bitte kontrollieren Sie die Schachteinstellungen!", MsgBoxStyle.OkOnly, "quatero - Druckengine")
                        blnSave = True
                        Exit For
                    Else
                        If Val(CType(objRow.VonExemplar, TextBox).Text) > Val(CType(objRow.BisExemplar, TextBox).Text) Then
                            MsgBox("Exemplareinstellungen kontrollieren!", MsgBoxStyle.OkOnly, "quatero - Druckengine")
                            blnSave = False
                            Exit For
                        End If
                    End If
                End If

                Next

            End If
            ' Returns False only when one of the range checks failed.
            Return blnSave
        End Function

        Private Sub SetDirty(ByVal sender As Object, ByVal e As EventArgs)
            Me.Dirty = True
        End Sub

        ''' <summary>
        ''' Replaces all stored settings for this computer, form and status by deleting them and
        ''' inserting two records per filled row.
        ''' </summary>
        Public Sub SaveDruckForm() Implements IFormGestaltungLoadSave.SaveDruckForm

            Dim objSqlConnection As New SqlClient.SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)
            Dim objSqlCommand As New SqlClient.SqlCommand
            Dim objSqlParameterCollection As SqlClient.SqlParameterCollection
            Dim objRow As SchachteinstellungRow

        ' Nothing is opened or written unless an edit or deletion marked the panel dirty.
        If Me.Dirty = True Then
                objSqlConnection.Open()
                objSqlCommand.Connection = objSqlConnection
                objSqlCommand.CommandType = CommandType.Text
                ' Removes both page-1 and following-page records for this computer, form and
                ' status, so the inserts below rebuild the full set. The form numbers are
                ' concatenated as integers, while the computer name is passed as a parameter.
                objSqlCommand.CommandText = "DELETE FROM Auftrag_Formular_Druckerschacht_Neu WHERE Rechnername=@RechnerName AND VonExemplar >0 AND VonSeite>=1 AND FormNummer=" & intVorlageNr & " AND FormStatus=" & intFormNummer
                ' A Nothing computer name becomes an empty string. This parameter stays in the
                ' command's collection and is reused by every INSERT below.
                objSqlCommand.Parameters.AddWithValue("@RechnerName", If(strRechnerName, ""))
                objSqlCommand.ExecuteNonQuery()
                ' The same command object is reused; the parameters are added once and only their
                ' values change for each insert.
                objSqlCommand.CommandText = "INSERT INTO Auftrag_Formular_Druckerschacht_Neu(RechnerName,FormNummer,FormStatus,VonExemplar,BisExemplar,VonSeite,BisSeite,Drucker,SchachtText,SchachtNr,LetzteSeiteZuerst) VALUES (@RechnerName," & intVorlageNr & "," & intFormNummer & ",@VonEx,@BisEx,@VonS,@BisS,@Drucker,@SchachtText,@SchachtNr,@LetzteZuerst)"
                objSqlParameterCollection = objSqlCommand.Parameters
                objSqlParameterCollection.Add("@VonEx", SqlDbType.SmallInt)
                objSqlParameterCollection.Add("@BisEx", SqlDbType.SmallInt)
                objSqlParameterCollection.Add("@VonS", SqlDbType.Int)
                objSqlParameterCollection.Add("@BisS", SqlDbType.Int)
                objSqlParameterCollection.Add("@Drucker", SqlDbType.VarChar, 50)
                objSqlParameterCollection.Add("@SchachtText", SqlDbType.VarChar, 255)
                objSqlParameterCollection.Add("@SchachtNr", SqlDbType.Int)
                objSqlParameterCollection.Add("@LetzteZuerst", SqlDbType.Bit)
                For Each objRow In objColRows
                    ' Rows flagged EmptyRow are skipped before their text is converted, because
                    ' AndAlso stops early; other rows need both bounds above 0.
                    If objRow.EmptyRow = False AndAlso CDbl(CType(objRow.VonExemplar, TextBox).Text) > 0 AndAlso CDbl(CType(objRow.BisExemplar, TextBox).Text) > 0 Then
                        With objSqlCommand.Parameters
                            .Item("@VonEx").Value = CType(objRow.VonExemplar, TextBox).Text
                            .Item("@BisEx").Value = CType(objRow.BisExemplar, TextBox).Text
                            ' The first record covers page 1 only (VonSeite = BisSeite = 1) and
                            ' uses the first-page printer and tray.
                            .Item("@VonS").Value = 1
                            .Item("@BisS").Value = 1
                            .Item("@Drucker").Value = CType(objRow.DruckerErsteSeite, ComboBox).Text
                            .Item("@SchachtText").Value = CType(objRow.SchachtErsteSeite, ComboBox).Text
                            ' Tray number 0 is written when the first-page printer is "Standard"
                            ' or no tray is chosen; otherwise the number is read late-bound from
                            ' the selected tray item.
                            If CType(objRow.DruckerErsteSeite, ComboBox).Text = "Standard" OrElse CType(objRow.SchachtErsteSeite, ComboBox).Text = "" Then
                                .Item("@SchachtNr").Value = 0
                            Else
                                .Item("@SchachtNr").Value = CType(objRow.SchachtErsteSeite, ComboBox).SelectedItem.SchachtNummer
                            End If
                            .Item("@LetzteZuerst").Value = objRow.blnLetzteSeiteZuerst.Checked
                        End With
                        objSqlCommand.ExecuteNonQuery()
                        With objSqlCommand.Parameters
                            .Item("@VonEx").Value = CType(objRow.VonExemplar, TextBox).Text
                            .Item("@BisEx").Value = CType(objRow.BisExemplar, TextBox).Text
                            ' The second record covers pages 2 to 99999, meaning all following
                            ' pages, and uses the following-page printer and tray.
                            .Item("@VonS").Value = 2
                            .Item("@BisS").Value = 99999
                            .Item("@Drucker").Value = CType(objRow.DruckerFolgeseiten, ComboBox).Text
                            .Item("@SchachtText").Value = CType(objRow.SchachtFolgeseiten, ComboBox).Text
                            ' Here the tray text, not the printer, is tested for "Standard" before
                            ' falling back to 0.
                            If CType(objRow.SchachtFolgeseiten, ComboBox).Text = "Standard" OrElse CType(objRow.SchachtFolgeseiten, ComboBox).Text = "" Then
                                .Item("@SchachtNr").Value = 0
                            Else
                                .Item("@SchachtNr").Value = CType(objRow.SchachtFolgeseiten, ComboBox).SelectedItem.SchachtNummer
                            End If
                            ' Both records of a row carry the same last-page-first flag.
                            .Item("@LetzteZuerst").Value = objRow.blnLetzteSeiteZuerst.Checked
                        End With
                        objSqlCommand.ExecuteNonQuery()
                    End If
                Next
                objSqlConnection.Close()
            End If
        End Sub

        Public Sub LoadDruckForm(ByVal RechnerName As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer) Implements IFormGestaltungLoadSave.LoadDruckForm

            ' Any error shows its description and execution resumes at the next statement, so one
            ' failed step does not stop the rest of the load.
            On Error GoTo LocalError

            Dim objDataset As New DataSet
            Dim objDataRow As DataRow
        Dim objSqlConnection As New SqlClient.SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)
            Dim objRow As SchachteinstellungRow = Nothing


            objSqlConnection.Open()
            ' These values are kept for SaveDruckForm and DeleteRecord.
            intVorlageNr = VorlageNr
            intFormNummer = FormNummer
            strRechnerName = RechnerName
            intDataRowID = 0

            ' Detaches the old rows' handlers before the collection and controls are dropped, so
            ' discarded rows no longer call into this panel.
            For Each objRow In objColRows
                RemoveHandler objRow.DeleteRecord, AddressOf DeleteRecord
                RemoveHandler objRow.AddNewRow, AddressOf AddNewRow
                RemoveHandler CType(objRow.VonExemplar, TextBox).TextChanged, AddressOf SetDirty
                RemoveHandler CType(objRow.BisExemplar, TextBox).TextChanged, AddressOf SetDirty
                RemoveHandler CType(objRow.DruckerErsteSeite, ComboBox).TextChanged, AddressOf SetDirty
                RemoveHandler CType(objRow.SchachtErsteSeite, ComboBox).TextChanged, AddressOf SetDirty
                RemoveHandler CType(objRow.SchachtFolgeseiten, ComboBox).TextChanged, AddressOf SetDirty
                RemoveHandler CType(objRow.DruckerFolgeseiten, ComboBox).TextChanged, AddressOf SetDirty
                RemoveHandler objRow.blnLetzteSeiteZuerst.CheckedChanged, AddressOf SetDirty
            Next
            objColRows = New Collection
            Me.Controls.Clear()
            Me.RowStyles.Clear()

            ' Two result sets: table 0 holds each distinct Von/Bis pair of the page-1 records, one
            ' per copy range; table 1 holds all records for the same computer, form and status,
            ' ordered by VonExemplar and VonSeite. Quotes in the computer name are doubled.
            objDataset = Quatero.Basis.Datenbank.SqlConnect.OpenDataset(objSqlConnection, "SELECT VonExemplar,BisExemplar FROM Auftrag_Formular_Druckerschacht_Neu WHERE VonSeite=1 AND RechnerName='" & Replace(strRechnerName, "'", "''") & "' AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 GROUP BY VonExemplar,BisExemplar;SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & Replace(strRechnerName, "'", "''") & "' AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")

            If objDataset.Tables(0).Rows.Count > 0 Then
                ' Builds one row per copy range, keyed "K1", "K2", … in the order returned.
                For Each objDataRow In objDataset.Tables(0).Rows
                    intDataRowID += 1
                    objRow = New SchachteinstellungRow
                    objRow.DruckerListe = objDrucker
                    CType(objRow.VonExemplar, TextBox).Text = objDataRow.Item("VonExemplar")
                    CType(objRow.BisExemplar, TextBox).Text = objDataRow.Item("BisExemplar")
                    Me.RowStyles.Add(New RowStyle(SizeType.Absolute, 52))
                    Me.Controls.Add(objRow, 0, objColRows.Count)
                    objRow.Key = "K" & intDataRowID
                    objColRows.Add(objRow)
                    AddHandler objRow.DeleteRecord, AddressOf DeleteRecord
                    AddHandler objRow.AddNewRow, AddressOf AddNewRow
                    AddHandler CType(objRow.VonExemplar, TextBox).TextChanged, AddressOf SetDirty
                    AddHandler CType(objRow.BisExemplar, TextBox).TextChanged, AddressOf SetDirty
                    AddHandler CType(objRow.DruckerErsteSeite, ComboBox).TextChanged, AddressOf SetDirty
                    AddHandler CType(objRow.SchachtErsteSeite, ComboBox).TextChanged, AddressOf SetDirty
                    AddHandler CType(objRow.SchachtFolgeseiten, ComboBox).TextChanged, AddressOf SetDirty
                    AddHandler CType(objRow.DruckerFolgeseiten, ComboBox).TextChanged, AddressOf SetDirty
                    AddHandler objRow.blnLetzteSeiteZuerst.CheckedChanged, AddressOf SetDirty
                Next

            ' For each stored record, finds the row with the same Von/Bis text, then fills its
            ' first-page combos when VonSeite is 1 and its following-page combos otherwise.
            For Each objDataRow In objDataset.Tables(1).Rows
                For Each objRow In objColRows
                    If CType(objRow.VonExemplar, TextBox).Text = objDataRow.Item("VonExemplar") AndAlso CType(objRow.BisExemplar, TextBox).Text = objDataRow.Item("BisExemplar") Then
                        Exit For
                    End If
                Next
                If objDataRow.Item("VonSeite") = 1 Then
                        CType(objRow.DruckerErsteSeite, ComboBox).Text = objDataRow.Item("Drucker")
                        CType(objRow.SchachtErsteSeite, ComboBox).Text = objDataRow.Item("SchachtText")
                    Else
                        CType(objRow.DruckerFolgeseiten, ComboBox).Text = objDataRow.Item("Drucker")
                        CType(objRow.SchachtFolgeseiten, ComboBox).Text = objDataRow.Item("SchachtText")
                    End If
                    ' This is set for every record of the range, so with the ORDER BY the value
                    ' from the following-page record is the one that remains.
                    objRow.blnLetzteSeiteZuerst.Checked = objDataRow.Item("LetzteSeiteZuerst")

                Next
            End If

            ' Appends the empty input row last, even when nothing was loaded.
            Me.AddNewRow()

            objSqlConnection.Close()
            ' Cleared only after all fields were filled, because setting their text above fires
            ' SetDirty.
            Me.Dirty = False

            Exit Sub
LocalError:
            MsgBox(Err.Description)
            Resume Next

        End Sub

        ''' <summary>
        ''' Appends a new row flagged EmptyRow with a fresh key and the shared printer list; it also
        ''' handles a row's AddNewRow event.
        ''' </summary>
        Private Sub AddNewRow()

            Dim objNewRow As New SchachteinstellungRow
            intDataRowID += 1
            objNewRow.Key = "K" & intDataRowID
            objNewRow.EmptyRow = True
            objNewRow.DruckerListe = objDrucker
            Me.RowStyles.Add(New RowStyle(SizeType.Absolute, 52))
            Me.Controls.Add(objNewRow, 0, objColRows.Count)
            objColRows.Add(objNewRow)
            AddHandler objNewRow.DeleteRecord, AddressOf DeleteRecord
            AddHandler objNewRow.AddNewRow, AddressOf AddNewRow
            AddHandler CType(objNewRow.VonExemplar, TextBox).TextChanged, AddressOf SetDirty
            AddHandler CType(objNewRow.BisExemplar, TextBox).TextChanged, AddressOf SetDirty
            AddHandler CType(objNewRow.DruckerErsteSeite, ComboBox).TextChanged, AddressOf SetDirty
            AddHandler CType(objNewRow.SchachtErsteSeite, ComboBox).TextChanged, AddressOf SetDirty
            AddHandler CType(objNewRow.SchachtFolgeseiten, ComboBox).TextChanged, AddressOf SetDirty
            AddHandler CType(objNewRow.DruckerFolgeseiten, ComboBox).TextChanged, AddressOf SetDirty
            ' Rebuilds the whole layout so that grid positions match the collection order.
            RefreshSchachtanzeige()

        End Sub

        ''' <summary>
        ''' Clears the panel and re-adds every row at grid row (position − 1) with a fixed height of
        ''' 52 pixels, so no gaps remain after inserts or deletes.
        ''' </summary>
        Private Sub RefreshSchachtanzeige()
            Dim intRow As Integer
            Dim objRow As SchachteinstellungRow
            Me.Controls.Clear()
            RowStyles.Clear()
            For intRow = 1 To objColRows.Count
                objRow = CType(objColRows(intRow), SchachteinstellungRow)

                Me.RowStyles.Add(New RowStyle(SizeType.Absolute, 52))
                Me.Controls.Add(objRow, 0, intRow - 1)
            Next
        End Sub

        ''' <summary>
        ''' Handles a row's DeleteRecord event; Key is compared with each row's Key to find the row.
        ''' </summary>
        Private Sub DeleteRecord(ByVal Key As String)


            Dim objRow As SchachteinstellungRow


            ' For "$GLOBAL$" with at most two rows (one data row plus the empty row), no row is
            ' removed. Instead the first row is reset to copies 1–99 with "Standard" printers and
            ' trays, so a global setting always remains. With one row or none, a new row is first
            ' inserted before position 1.
            If strRechnerName = "$GLOBAL$" AndAlso Not objColRows.Count > 2 Then
                If Not objColRows.Count > 1 Then
                    objRow = New SchachteinstellungRow
                    objColRows.Add(objRow, , 1)
                Else
                    objRow = CType(objColRows.Item(1), SchachteinstellungRow)
                End If
                CType(objRow.VonExemplar, TextBox).Text = 1
                CType(objRow.BisExemplar, TextBox).Text = 99
                CType(objRow.DruckerErsteSeite, ComboBox).Text = "Standard"
                CType(objRow.DruckerFolgeseiten, ComboBox).Text = "Standard"
                CType(objRow.SchachtErsteSeite, ComboBox).Text = "Standard"
                CType(objRow.SchachtFolgeseiten, ComboBox).Text = "Standard"
                RefreshSchachtanzeige()
                Me.Dirty = True
            Else

                ' Otherwise removes the first row whose Key matches; an unknown key changes
                ' nothing and leaves Dirty as it was.
                For intCount As Integer = 1 To objColRows.Count
                    objRow = CType(objColRows.Item(intCount), SchachteinstellungRow)
                    If objRow.Key = Key Then
                        objColRows.Remove(intCount)
                        RefreshSchachtanzeige()
                        Me.Dirty = True
                        Exit For
                    End If
                Next
            End If


        End Sub

        ''' <summary>
        ''' Detaches the DeleteRecord and AddNewRow handlers and the text-change handlers from all
        ''' current rows.
        ''' </summary>
        Public Sub RemoveEventHandler() Implements IFormGestaltungLoadSave.RemoveEventHandler

            If IsNothing(objColRows) = False Then
                Dim objRow As SchachteinstellungRow
                For Each objRow In objColRows
                    RemoveHandler objRow.DeleteRecord, AddressOf DeleteRecord
                    RemoveHandler objRow.AddNewRow, AddressOf AddNewRow
                    RemoveHandler CType(objRow.VonExemplar, TextBox).TextChanged, AddressOf SetDirty
                    RemoveHandler CType(objRow.BisExemplar, TextBox).TextChanged, AddressOf SetDirty
                    RemoveHandler CType(objRow.DruckerErsteSeite, ComboBox).TextChanged, AddressOf SetDirty
                    RemoveHandler CType(objRow.SchachtErsteSeite, ComboBox).TextChanged, AddressOf SetDirty
                    RemoveHandler CType(objRow.SchachtFolgeseiten, ComboBox).TextChanged, AddressOf SetDirty
                    RemoveHandler CType(objRow.DruckerFolgeseiten, ComboBox).TextChanged, AddressOf SetDirty
                Next
            End If

        End Sub

#End Region

#Region " Properties "

        Public Property IntellisenseBox As IntellisenseListBox = Nothing Implements IFormGestaltungLoadSave.IntellisenseBox

        Public Property SchachtEinstellungen As clsBaseDruckerSchacht Implements IFormGestaltungLoadSave.SchachtEinstellungen

#End Region

    End Class
