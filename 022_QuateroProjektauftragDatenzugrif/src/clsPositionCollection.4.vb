' Saves a project order's positions to the database and keeps their running numbers consistent.
' SaveDataTableToDB first fills defaults on each changed position row and saves each position's
' dependent data. It then writes the RALDEREL tables that the order status permits, followed by
' the CU, extra-data and main position tables and finally the billing table, with blnBeimSpeichern
' blocking re-entry. RenumberDB shifts running numbers in the database through an asynchronous
' stored procedure call, and blnAktiv, shared with HandleCallback, holds the caller until that
' call ends. RenumberStructureForInsert shifts the numbers of loaded positions, walking back from
' the end, while NoRenumber suppresses renumbering from change events.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports Quatero.Artikel.Datenzugriff.Artikel
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Artikel.Datenzugriff
Imports System.Math
Imports Quatero.Basis.DataSets.tempAuftragPos
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Pos_RALDERELPos
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Basis.Datentypen.ArchivProdukte
Imports Quatero.Basis.IxmeTo

Partial Public Class clsPositionCollection

    Inherits clsBaseAuftragPositionCollection

#Region "Eigenschaften, Variablen"

#Region "RALDEREL Daten"

#End Region

    Public Overrides Sub SaveDataTableToDB()
        ' A save already in progress, whether here or flagged by PositionenWerdenGespeichert,
        ' makes a nested call return at once without writing anything.
        If blnBeimSpeichern OrElse PositionenWerdenGespeichert Then Exit Sub
        blnBeimSpeichern = True

        Try

            Try  'Positionen speichern KEINE CHANGES in Position selbst oder RowCollections durchführen
                For Each objPos As clsAuftragPosition In Items
                    ' Subtotal and construct rows refer to a range of positions, so their stored
                    ' from and to numbers are copied from the referenced positions' current
                    ' running numbers before saving.
                    If AllowEdit AndAlso (objPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme OrElse objPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Konstrukt) Then
                        Try
                            ' Each copy has its own Try, so a missing VonPosition leaves
                            ' VonLfdNrDirekt unchanged without blocking the BisLfdNrDirekt update.
                            If objPos.VonLfdNrDirekt <> objPos.VonPosition.LfdNummer Then objPos.VonLfdNrDirekt = objPos.VonPosition.LfdNummer
                        Catch ex As Exception

                        End Try
                        Try
                            If objPos.BisLfdNrDirekt <> objPos.BisPosition.LfdNummer Then objPos.BisLfdNrDirekt = objPos.BisPosition.LfdNummer
                        Catch ex As Exception

                        End Try
                    End If
                Try
                    ' Defaults are filled only on rows that are added or modified, so unchanged
                    ' rows keep the Unchanged state and the adapter skips them.
                    If objPos.objRow IsNot Nothing AndAlso objPos.objRow.RowState <> DataRowState.Unchanged Then 'ACHTUNG WECHSELSEITIG mit clsPosition in setLohnGewId
                        Debug.Print(objPos.objRow.RowState.ToString)
                        ' A NaN price per wage minute is stored as 0, and a null line type or
                        ' article choice also becomes 0.
                        If objPos.objRow("PreisProLohnMinute").Equals(Double.NaN) Then objPos.objRow("PreisProLohnminute") = 0
                        If IsDBNull(objPos.objRow("Zeilentyp")) Then objPos.objRow("Zeilentyp") = 0
                        If IsDBNull(objPos.objRow("ArtikelAuswahl")) Then objPos.objRow("ArtikelAuswahl") = 0
                        ' A position that is not a package position and has quantity 0 gets
                        ' quantity 1, while package positions keep 0.
                        If Not objPos.IsPaketPos Then
                            If objPos.PaketMenge = 0 Then objPos.PaketMenge = 1
                        End If
                        If IsDBNull(objPos.objRow("VonAufmassblätter")) Then objPos.VonAufmassBlätter = False
                        objPos.CheckTempFelder()
                    End If
                Catch ex As Exception

                End Try
                ' These saves run for every position whatever its row state. They are outside the
                ' inner Try, so an exception here ends the loop and skips the positions after it.
                objPos.SaveUnterpositionen()

                objPos.SaveDateilinks()
                objPos.SaveChangesHeatingLabel(False)
                objPos.SaveChangesSTLBBau()
                objPos.SavePosBemerkung()

                    Next


            Catch ex As Exception

            End Try
            'DataRowversion WeqchselSeitig sonst Fehlermeldung in clsPosition.setLohnGewicht PrüfMsg löschenREgie(schreiben nicht möglich wegen changes

            'Ergänzung RALDEREL Datentabelle
            'Wird sie jetzt wieder mit geupdatet müssen auch alle Posdatentables erst wieder in die PosTable geladen werden
            'Die anderen sind als Detailinformation in Position selbst gespeichert
            '--->Das geht aber nicht da Positionsänderungen über die Positionstabelle abgewickelt werden
            'Das mit den Kormmentaren ist sehr viel aufwändiger
            If Not objRALDEREL_Pos Is Nothing AndAlso objRALDEREL_Pos.Count > 0 Then
                ' The RALDEREL main and offer tables are written whenever they hold rows, regardless
                ' of status.
                With New tblAuftrag_Pos_RALDERELPosTableAdapters.Auftrag_Pos_RALDERELPosTableAdapter
                    .Update(objRALDEREL_Pos)
                End With
            End If

            If Not objRALDEREL_Pos_Angebot Is Nothing AndAlso objRALDEREL_Pos_Angebot.Count > 0 Then
                With New tblAuftrag_Pos_RALDERELPos_AngebotTableAdapters.Auftrag_Pos_RALDERELPos_AngebotTableAdapter

                    .Update(objRALDEREL_Pos_Angebot)
                End With
            End If
            ' Credit-note, delivery-note and invoice RALDEREL rows are written only when the order
            ' status matches their document type, even if rows exist under another status.
            If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift AndAlso Not objRALDEREL_Pos_Gutschriften Is Nothing AndAlso objRALDEREL_Pos_Gutschriften.Count > 0 Then
                With New tblAuftrag_Pos_RALDERELPos_GutschriftenTableAdapters.Auftrag_Pos_RALDERELPos_GutschriftenTableAdapter
                    .Update(objRALDEREL_Pos_Gutschriften)
                End With
            End If
            If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein AndAlso Not objRALDEREL_Pos_Lieferscheine Is Nothing AndAlso objRALDEREL_Pos_Lieferscheine.Count > 0 Then
                With New tblAuftrag_Pos_RALDERELPos_LieferscheineTableAdapters.Auftrag_Pos_RALDERELPos_LieferscheineTableAdapter
                    .Update(objRALDEREL_Pos_Lieferscheine)
                End With
            End If
            If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung AndAlso Not objRALDEREL_Pos_Rechnungen Is Nothing AndAlso objRALDEREL_Pos_Rechnungen.Count > 0 Then
                With New tblAuftrag_Pos_RALDERELPos_RechnungenTableAdapters.Auftrag_Pos_RALDERELPos_RechnungenTableAdapter
                    .Update(objRALDEREL_Pos_Rechnungen)
                End With
            End If
            ' The first sub-position table is written whenever it holds rows, while the second
            ' also needs SonstKeyRelevant to accept the current status.
            If Not objRALDEREL_Pos_UPos_1 Is Nothing AndAlso objRALDEREL_Pos_UPos_1.Count > 0 Then
                With New tblAuftrag_Pos_RALDERELPos_UPos_1TableAdapters.Auftrag_Pos_RALDERELPos_UPos_1TableAdapter
                    .Update(objRALDEREL_Pos_UPos_1)
                End With
            End If
            If evrovanProjektauftrag.SonstKeyRelevant(AuftragStatus, True) AndAlso Not objRALDEREL_Pos_UPos_2 Is Nothing AndAlso objRALDEREL_Pos_UPos_2.Count > 0 Then
                With New tblAuftrag_Pos_RALDERELPos_UPos_2TableAdapters.Auftrag_Pos_RALDERELPos_UPos_2TableAdapter
                    .Update(objRALDEREL_Pos_UPos_2)
                End With
            End If
            ' The CU table goes to its adapter whenever it exists, even when it is empty.
            If Not PosCUDataTable Is Nothing Then
                Dim objCUTA As New tblAuftrag_Positionen_CUTableAdapters.Auftrag_Positionen_CUTableAdapter
                objCUTA.Update(PosCUDataTable) 'alle ab Position lfdNr gelöschter ab neuer position LfdNr -1 umbenennen
            End If

            If Not objPosSonstDatenTable Is Nothing AndAlso objPosSonstDatenTable.Count > 0 Then
                Using objTA As New tblAuftrag_Positionen_SonstDatenTableAdapters.Auftrag_Positionen_SonstDatenTableAdapter
                    Try
                        ' Update returns the number of rows written, and extra data is reloaded
                        ' only when that number is above 0, so the in-memory copy matches the
                        ' database.
                        If objTA.Update(objPosSonstDatenTable) > 0 Then
                            Projektauftrag.ReloadSonstDaten(AuftragStatusFürUnterpos, SonstKey)
                        End If
                    Catch ex As Exception
                        'Exception ignorieren, wenn SonstTabelle für diese Versionsnummer nicht exsistiert
                    End Try
                End Using
            End If
            If Not PosDataTable Is Nothing Then
                Try
                    Debug.Print("SaveToTable >>>>>>>>>>>>" & Date.Now)
                    ' The change date is set only when at least one position row was actually
                    ' written. For offers, the specific offer selected by SonstKey also gets the
                    ' current time.
                    If Adapter.Update(PosDataTable) > 0 Then
                        Projektauftrag.LetzteAenderung = Date.Today
                        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Then
                            Try
                                Projektauftrag.GetAngebot(SonstKey).LetztAenderDatum = Date.Now
                            Catch ex As Exception
                            End Try
                        End If
                        Debug.Print("LetztÄnderDatum")
                    End If
                    Debug.Print(">>>>>>>>>>>>SaveToTable " & Date.Now)
                Catch ex As Exception
                    MsgBox("Fehler beim Speichern der Positionen. " & vbCrLf & ex.Message)
                End Try

            End If
            ' Billing records for small-part settlements are saved last, after the position table.
            If DTRegieVerrechnungen.Count > 0 Then

                Using dta As New tblKleinteil_Projekt_VerrechnungTableAdapters.Kleinteil_Projekt_VerrechnungTableAdapter
                    dta.Update(DTRegieVerrechnungen)
                End Using
            End If

        Catch ex As Exception

        End Try
        ' The flag is reset outside the outer Try, so a failed save still lets later saves run.
        blnBeimSpeichern = False
    End Sub

    ''' <summary>
    ''' Runs when the asynchronous command finishes. The Finally clears blnAktiv on success and on
    ''' failure alike, which ends the wait loop in RenumberDB.
    ''' </summary>
    Private Sub HandleCallback(ByVal result As IAsyncResult)
        Try
            Dim cmd As SqlCommand = CType(result.AsyncState, SqlCommand)

            Dim rowsAffected As Integer = cmd.EndExecuteNonQuery(result)
        Catch ex As Exception

        Finally
            blnAktiv = False
        End Try

    End Sub

    ''' <summary>
    ''' Renumbers the whole order from running number 0 and moves it to 1.
    ''' </summary>
    Public Overrides Sub RenumberDB()
        RenumberDB("0", 1)
    End Sub
    ''' <summary>
    ''' Shifts running numbers in the database starting at AbLfdNummer. For example, AbLfdNummer
    ''' "12" and Addiere 2 pass FormatLfdNummer(12) as the start and 14 as the new number. The WPF
    ''' procedure is used when the order allows several offers.
    ''' </summary>
    Public Overloads Sub RenumberDB(ByVal AbLfdNummer As String, ByVal Addiere As Integer)

        Dim CMD As New SqlCommand
        Debug.Print(">>RenumberDB " & AbLfdNummer & "," & Addiere)
        CMD.Connection = SqlConnect.GetSqlConNeu
        If Projektauftrag.MehrereAngeboteMöglich Then
            CMD.CommandText = "EXEC Auftrag_Renumber_WPF @AuftragStatus, @AuftragNr, @SonstKey, @AbLfdNummer, @NeueLfdNummer"
        Else
            CMD.CommandText = "EXEC Auftrag_Renumber @AuftragStatus, @AuftragNr, @SonstKey, @AbLfdNummer, @NeueLfdNummer"
        End If
        CMD.Parameters.AddWithValue("@AuftragStatus", CInt(AuftragStatus))
        ' A missing order number or key is sent as an empty string rather than as a null
        ' parameter.
        CMD.Parameters.AddWithValue("@AuftragNr", If(AuftragNr, ""))
        CMD.Parameters.AddWithValue("@SonstKey", If(SonstKey, ""))
        CMD.Parameters.AddWithValue("@AbLfdNummer", evrovanProjektauftrag.FormatLfdNummer(CInt(AbLfdNummer)))
        CMD.Parameters.AddWithValue("@NeueLfdNummer", CInt(AbLfdNummer) + Addiere)
        CMD.CommandType = CommandType.Text
        ' The flag must be set before the command starts; if the callback cleared it first,
        ' setting it afterwards would leave the loop below waiting forever.
        blnAktiv = True
        CMD.BeginExecuteNonQuery(AddressOf HandleCallback, CMD)
        ' Blocks until HandleCallback clears blnAktiv, so the renumbering is finished in the
        ' database before the caller continues.
        While blnAktiv
        End While
        Debug.Print("RenumberDB>>")
    End Sub

    ''' <summary>
    ''' Adds AddValue to the running number of each loaded position from the last one backward. It
    ''' stops at the first position numbered below RenumberBis. For example, with RenumberBis 5 and
    ''' AddValue 1, positions 7, 6 and 5 become 8, 7 and 6, and position 4 stays.
    ''' </summary>
    Public Sub RenumberStructureForInsert(ByVal RenumberBis As String, ByVal AddValue As Integer)
        Dim index As Integer = Count - 1
        Dim aktPos As clsAuftragPosition
        ' The earlier NoRenumber value is kept and restored afterwards, so a caller that had
        ' already switched renumbering off keeps that setting.
        Dim blnSave As Boolean = NoRenumber
        aktPos = Me(index)
        NoRenumber = True   'Renumbering ausschalten, das erfolgt in Change Ereignis

        While Not aktPos Is Nothing AndAlso aktPos.LfdNummer >= RenumberBis
            ' Writing through LfdNummer_Row changes only the row value. The new number is CInt of
            ' the old one plus AddValue, formatted again by FormatLfdNummer.
            aktPos.LfdNummer_Row = evrovanProjektauftrag.FormatLfdNummer(CInt(aktPos.LfdNummer) + AddValue)
            index -= 1
            aktPos = Me(index)
        End While
        NoRenumber = blnSave 'Renumbern wieder einschalten

    End Sub

#Region "CopyPosition"

    Public Overrides Sub CopyPositionen(ByVal PosToCopyCol As Microsoft.VisualBasic.Collection, _
                                  ByVal EinfügenVor As Quatero.ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition, _
                                  ByVal Kopieroptionen As Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypPositionKopieroptionen, _
                                  ByVal OZNeuBerechnen As Boolean)


        ' Passes the arguments on unchanged to the five-parameter overload, with False as the
        ' added third argument.
        CopyPositionen(PosToCopyCol, EinfügenVor, False, Kopieroptionen, OZNeuBerechnen)

    End Sub

#End Region

#End Region

End Class
