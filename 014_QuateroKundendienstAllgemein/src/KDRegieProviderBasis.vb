' Hands a stack of service work orders or invoices over to Regie and offers read-only queries on
' the resulting Vorgang. The two entry methods first fill the handover table through
' KDStapelProvider and, where needed, let the user choose Regie parameters in a KDRegieÜbergabe
' dialog. They then call KD_StapelAnRegieÜbergeben, which creates the maintenance data through a
' dynamically loaded IRegieDatenStapelverarbeitung, marks the stack as handed over and opens the
' new Vorgang or a list of them. The shared Get* functions read one Vorgang by its number, and the
' Config properties supply the registry and default settings used during the handover.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.App
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank.SteuerDatenbank
Imports Quatero.Basis.Vorgaben
Imports System.Data.SqlClient
Imports Quatero.Kundendienst.Allgemein.KDStapelProvider

Public Class KDRegieProviderBasis

#Region "public"

#Region "Properties"

    ''' <summary>
    ''' Number of the single Vorgang produced by the last handover; KD_StapelAnRegieÜbergeben resets
    ''' it to empty first and sets it only when exactly one distinct Vorgang results.
    ''' </summary>
    Public Property ÜbergabeLastVorgangsNr() As String = ""
    ''' <summary>
    ''' When True, a handover that yields exactly one Vorgang opens it immediately through
    ''' ShowVorgang; when False, callers can read ÜbergabeLastVorgangsNr instead.
    ''' </summary>
    Public Property NachÜbergabeVorgangAnzeigen() As Boolean = True

#End Region

    ''' <summary>
    ''' Builds the handover stack for one due-date entry (FälligkeitsID) and hands it over with the
    ''' parameters chosen in the KDRegieÜbergabe dialog.
    ''' </summary>
    Public Function KD_RegieÜbergabeFälligkeit(ByVal FälligkeitsID As Integer) As Boolean
        Dim Filter As New KDEingrFilter
        Filter.FilterID = FälligkeitsID
        Dim Provider As New KDStapelProvider
        ' If the stack cannot be built, the dialog is never shown and the function falls through
        ' to return False.
        If Provider.KD_Arbeitsaufträge_StapelErzeugen(KDStapelVerwendung.SpezielleID, KDStapelFilterTyp.WartungsRechnungenNachFälligkeit, _
                                                    KDStapelFilterFälligTyp.KeineFälligkeiten, Filter, False, _
                                                    KDStapelErstellenOption.TabelleÜbergabe) Then

            Dim frm As New KDRegieÜbergabe(KDStapelErstellenOption.TabelleÜbergabe)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim ret = frm.RegieÜbergabeParameter
                ' The Regie type and the due-date options must be written to the stack table
                ' before the handover, because KD_StapelAnRegieÜbergeben reads that same table.
                Provider.KD_StapelSetRegie(KDStapelErstellenOption.TabelleÜbergabe, ret.ÜbergabeRegieArt, ret.FälligkeitenHochsätzen, ret.FälligkeitsDatumNeu)
                ' RückFrage is False, so no confirmation prompt appears; the boolean result of the
                ' handover is not used here.
                KD_StapelAnRegieÜbergeben(KDStapelErstellenOption.TabelleÜbergabe, False, ret.VK_KalkulationsArt)
                ' Only when the user asked for due dates to be raised is a provider result
                ' returned; otherwise the function ends at the final Return False even after a
                ' handover has run.
                If ret.FälligkeitenHochsätzen Then
                    Return Provider.KD_StapelFälligkeitenHochsetzen(KDStapelErstellenOption.TabelleÜbergabe)
                End If
            Else
                Return False
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Builds the handover stack from a tree selection (BaumID) and the field type. Every path
    ''' returns a Boolean even though the declared type is Object.
    ''' </summary>
    Public Function KD_RegieÜbergabe(ByVal BaumID As Integer, ByVal FeldTyp As KDStapelRegieFeldTyp) As Object

        Dim Filter As New KDEingrFilter
        Filter.FilterID = BaumID
        Filter.RegieFeldTyp = FeldTyp
        Dim Provider As New KDStapelProvider
        If Provider.KD_Arbeitsaufträge_StapelErzeugen(KDStapelVerwendung.RegieÜbergabe, KDStapelFilterTyp.WartungsAufträgeNachSelektion, _
        KDStapelFilterFälligTyp.KeineFälligkeiten, Filter, False, KDStapelErstellenOption.TabelleÜbergabe) Then

            ' Work orders skip the dialog entirely: the costing type comes from the registry,
            ' KD_StapelSetRegie is not called, and the function returns False after the handover.
            If FeldTyp = KDStapelRegieFeldTyp.ArbeitsAuftrag Then
                Dim knd As KDRegieÜbergabeParameter.KalkulationsArt = KDRegieÜbergabeParameter.KalkulationsArt.Listenpreise
                ' Only the registry value "Z" selects surcharge prices; the default "L" and any
                ' other value keep list prices.
                If Regie_DefaultKalkulationsArt = "Z" Then
                    knd = KDRegieÜbergabeParameter.KalkulationsArt.Zuschlagspreise
                End If
                KD_StapelAnRegieÜbergeben(KDStapelErstellenOption.TabelleÜbergabe, False, knd)
            Else
                ' Any other field type follows the same dialog sequence as
                ' KD_RegieÜbergabeFälligkeit: set the Regie options, hand over, then raise due
                ' dates if requested.
                Dim frm As New KDRegieÜbergabe(KDStapelErstellenOption.TabelleÜbergabe)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim ret = frm.RegieÜbergabeParameter
                    Provider.KD_StapelSetRegie(KDStapelErstellenOption.TabelleÜbergabe, _
                                               ret.ÜbergabeRegieArt, ret.FälligkeitenHochsätzen, ret.FälligkeitsDatumNeu)
                    KD_StapelAnRegieÜbergeben(KDStapelErstellenOption.TabelleÜbergabe, False, ret.VK_KalkulationsArt)
                    If ret.FälligkeitenHochsätzen Then
                        Return Provider.KD_StapelFälligkeitenHochsetzen(KDStapelErstellenOption.TabelleÜbergabe)
                    End If
                Else
                    Return False
                End If
            End If

        End If
        Return False
    End Function

    ''' <summary>
    ''' Creates the Regie maintenance data for all rows of the given stack table that are not yet
    ''' handed over, cleans up their positions, marks them as handed over and shows the result.
    ''' Returns False only for an empty stack or a declined confirmation. Once past those checks it
    ''' returns True, whatever WartungAnlegen or KD_StapelSetÜbergeben report.
    ''' </summary>
    Public Function KD_StapelAnRegieÜbergeben(ByVal StapelTabelle As KDStapelErstellenOption, ByVal RückFrage As Boolean, _
                                  ByVal KalkArt As KDRegieÜbergabeParameter.KalkulationsArt) As Boolean

        ÜbergabeLastVorgangsNr = ""
        Dim KDProvider As New KDStapelProvider
        Dim Entity As SqlConnectResult = KDProvider.KD_GetArbeitsaufträgeStapel( _
                                                                          StapelTabelle, True, Nothing, KDStapelÜbergebenOption.NichtÜbergeben)
        Dim Tabelle As DataTable = Entity.DataTable
        ' An empty stack ends here, before any prompt, loader call or deletion.
        If Tabelle.Rows.Count <= 0 Then
            Return False
        End If

        If RückFrage Then
            Dim strMessages As String = Tabelle.Rows.Count & " Arbeitsaufträge/Rechnungem im Stapel." & ChrW(13) & ChrW(10) & _
                    "Sollen alle an Regie übergeben werden?"
            ' Anything other than an explicit Yes cancels the handover; No is the default button.
            If EvrovanMsgBox.Show(strMessages, EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo, "Übergeben", "Nicht übergeben", _
            "KDÜbergabeRegie", "StapelBestätigen", "Regieübergabe") <> EvrovanMsgBoxResult.EvrovanYes Then
                Return False
            End If
        End If

        ' The processor is created through reflection from a separately loaded assembly and does
        ' not come from a project reference.
        Dim RegieDataStapelverarbeitung As IRegieDatenStapelverarbeitung = CreateRegieDatenStapelverarbeitung()

        ' The costing type enum is passed as a Byte together with the computer ID stored with the
        ' stack table. The cleanup and handover steps below run only if WartungAnlegen returns
        ' True.
        If RegieDataStapelverarbeitung.WartungAnlegen(CType(KalkArt, Byte), KDProvider.KD_StapelGetRechnerID(StapelTabelle)) Then

            ' Both settings are read once before the loop, so every row is judged by the same
            ' values.
            Dim bWartungsAuftrageMitLöschKz As Boolean = Regie_WartungsAuftragMitLöschKZ
            Dim bWartungsAuftrag_OhneMaterial As Boolean = Regie_WA_OhneMaterial

            ' löschen alte Wartung
            For Each Row As DataRow In Tabelle.Rows
                Dim PositionsID As Integer = UtilInt.NZ(Row("PositionsID"))

                ' Rows flagged as Arbeitsauftrag keep their positions. Other rows lose them if
                ' they are invoices, or if deletion marking is enabled while the "without
                ' material" setting is off. For example, MitLöschKZ=True and OhneMaterial=True
                ' deletes only for invoice rows.
                If (Not UtilBool.NZ(Row("Arbeitsauftrag"))) Then
                    If UtilBool.NZ(Row("Rechnung")) OrElse (bWartungsAuftrageMitLöschKz AndAlso (Not bWartungsAuftrag_OhneMaterial)) Then
                        KDPositionProvider.PositionenLöschenMitLöschKennzeichen( _
                                    PositionsID)
                    End If
                End If
                ' This check is independent of the deletion check above, so a maintenance row can
                ' have its positions deleted and its one-time remark cleared in the same pass.
                If UtilBool.NZ(Row("Wartung")) Then
                    Dim PKopf As New KDPositionsKopf(PositionsID)
                    PKopf.BemerkungEinmaligLöschen()
                End If

            Next

            ' Marks the stack rows as handed over; the second query below depends on this, because
            ' it selects only rows with the Übergeben state.
            If KDProvider.KD_StapelSetÜbergeben(StapelTabelle, True, True) Then


                Dim Entity2 As SqlConnectResult = KDProvider.KD_GetArbeitsaufträgeStapel( _
                                                  StapelTabelle, True, Nothing, KDStapelÜbergebenOption.Übergeben)
                Dim Tabelle2 As DataTable = Entity2.DataTable

                If Tabelle2.Rows.Count > 0 Then
                    ' Collects each distinct VorgangsNr once. Rows with an empty number are
                    ' skipped. For example, rows numbered A, A and B give two entries.
                    Dim Vorgänge As New List(Of KDRegieÜbergebenListe.ÜbergabeVorgang)
                    For Each Row As DataRow In Tabelle2.Rows


                        Dim Vorgang As New KDRegieÜbergebenListe.ÜbergabeVorgang
                        Vorgang.VorgangsNr = UtilString.NZ(Row("VorgangsNr"))
                        Vorgang.KdNr = UtilInt.NZ(Row("KdNr"))
                        Vorgang.KdName = UtilString.NZ(Row("Name1"))
                        Vorgang.RechKdNr = UtilInt.NZ(Row("Rech_AdrNummer"))
                        Vorgang.RechKdName = UtilString.NZ(Row("Rech_Name1"))

                        If Not UtilString.IsStringLeer(Vorgang.VorgangsNr) Then
                            ' This linear search over the list so far keeps the first row seen for
                            ' each number, including its customer and billing fields.
                            Dim Ds = From v As KDRegieÜbergebenListe.ÜbergabeVorgang In Vorgänge Where v.VorgangsNr = Vorgang.VorgangsNr
                            If Ds.Count <= 0 Then
                                Vorgänge.Add(Vorgang)
                            End If
                        End If

                    Next
                    ' Exactly one Vorgang is recorded and optionally opened. Any other count,
                    ' including zero when every number was empty, shows the success message and
                    ' the list dialog.
                    If Vorgänge.Count = 1 Then
                        Dim Nummer As String = Vorgänge(0).VorgangsNr
                        If Not UtilString.IsStringLeer(Nummer) Then
                            ÜbergabeLastVorgangsNr = Nummer
                            If NachÜbergabeVorgangAnzeigen Then
                                ShowVorgang(Nummer)
                            End If
                        End If
                    Else
                        MsgBox("Stapel wurde erfolgreich an Regie übergeben", MsgBoxStyle.Information, "Kundendienst Regieauftrag erstellen")
                        Dim frm As New KDRegieÜbergebenListe
                        frm.ShowVorgänge(Vorgänge)
                        frm.ShowDialog()
                    End If
                End If


            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Loads the stack processor by assembly name, file path and type name through ClassLoader.
    ''' TryCast returns Nothing when the created instance does not implement
    ''' IRegieDatenStapelverarbeitung.
    ''' </summary>
    Private Function CreateRegieDatenStapelverarbeitung() As IRegieDatenStapelverarbeitung

        Dim obj As New ClassLoader("Quatero.RegieDaten, Version=1.0.0.0, Culture=neutral, PublicKeyToken=b03e6151bbc4cad7", _
                                   "C:\quatero.net\DLLs\Quatero.RegieDaten.dll", "Quatero.RegieDaten.StapelVerarbeitung")
        Dim Verarbeitung = TryCast(obj.GetInctance(), IRegieDatenStapelverarbeitung)
        Return Verarbeitung

    End Function


    ''' <summary>
    ''' Returns the header row of a Vorgang from KleinteilKopf, including customer and billing
    ''' addresses. The status text is produced by the database function AB_GetStringFromStatus.
    ''' </summary>
    Public Shared Function GetVorgangKopf(ByVal VorgangsNr As String) As DataTable
        Dim cmd As SqlCommand = KDConnect.SqlConnector.CreateSqlCommand

        cmd.CommandText = " SELECT [Nummer], [RechnungNummer], [KundenNummer], [Name1], [Name2], [Name4], " & _
            " [Strasse], [PLZ], [Ort], [Land], [B_KundenNummer], " & _
            " [B_Name1],  [B_Name2], [B_Name4], [B_Strasse], [B_PLZ], [B_Ort], [B_Land], [AktuelleTerminNr], " & _
            " dbo.AB_GetStringFromStatus([Art]) AS [Status], ABA_Status " & _
            " FROM [KleinteilKopf] WHERE Nummer=@Nummer "

        ' The number is passed as a parameter and is not joined into the SQL text. The same
        ' pattern is used in all the Get* queries.
        cmd.Parameters.AddWithValue("@Nummer", VorgangsNr)

        Return KDConnect.SqlConnector.GetData(cmd)

    End Function

    ''' <summary>
    ''' Returns the appointments of a Vorgang ordered by LfdNr. A missing Termin_Dauer is returned
    ''' as 0, and the LEFT JOIN keeps appointments without a matching project, whose type text is
    ''' then NULL.
    ''' </summary>
    Public Shared Function GetVorgangTermine(ByVal VorgangsNr As String) As DataTable

        Dim cmd As SqlCommand = KDConnect.SqlConnector.CreateSqlCommand

        cmd.CommandText = " SELECT [Nummer], [LfdNr], [Monteur], [Termin], [Zeit], " & _
        " [ArbeitsauftragBemerkung], [Erteilt_Am], [Erteilt_Durch], [Erteilt_Wie], " & _
        " isnull([Termin_Dauer], 0) As [Termin_Dauer], [Termin_Art], [pm_Projekte].Bezeichnung As [Termin_ArtText], [DurchgeführteArbeiten] " & _
        " FROM [KT_ABA_Termin] " & _
        " LEFT JOIN [pm_Projekte] ON [pm_Projekte].[ProjektID]=[KT_ABA_Termin].[Termin_Art] " & _
        " WHERE [Nummer]=@Nummer ORDER BY [LfdNr]"

        cmd.Parameters.AddWithValue("@Nummer", VorgangsNr)

        Return KDConnect.SqlConnector.GetData(cmd)

    End Function

    ''' <summary>
    ''' Returns the positions of a Vorgang in their running order. The VK column holds Vk1 when the
    ''' header's costing type is 'L' and Vk2 otherwise, which matches the VK_Wählen choice in
    ''' GetVorgangGesamt.
    ''' </summary>
    Public Shared Function GetVorgangPositionen(ByVal VorgangsNr As String) As DataTable

        Dim cmd As SqlCommand = KDConnect.SqlConnector.CreateSqlCommand

        cmd.CommandText = " SELECT e.[PositionsNummer] As [Nr.], e.[HKZ],[Bestellnummer], e.[Text1] As [Kurztext1], " & _
        " 	e.[Text2] As [Kurztext2], e.[Text3] As [Kurztext3], e.[Stueck] As [Menge], e.[Multi], e.[EK], " & _
        " 	CASE [KleinteilKopf].KalkulationsArt " & _
        " 		WHEN 'L' THEN e.Vk1 " & _
        " 		ELSE e.Vk2 " & _
        " 	END As VK,  " & _
        " 	e.[MengenEinheit] As [Einheit], e.[Artikelident], e.[Artikelnummer], e.[Rabatt] " & _
        " FROM [KleinteilElemente] As e  " & _
        " LEFT JOIN [KleinteilKopf] ON [KleinteilKopf].Nummer=e.KopfNummer  " & _
        " WHERE KopfNummer=@Nummer ORDER BY e.[LaufendeNummer]"

        cmd.Parameters.AddWithValue("@Nummer", VorgangsNr)

        Return KDConnect.SqlConnector.GetData(cmd)

    End Function

    ''' <summary>
    ''' Computes the totals of a Vorgang. It reads the costing type and VAT rate from the header,
    ''' runs the stored procedure Regie_Rohertrag, and adds the gross total locally.
    ''' </summary>
    Public Shared Function GetVorgangGesamt(ByVal VorgangsNr As String) As RegieVorgangSummen

        Dim Summary As New RegieVorgangSummen

        Dim cmd As SqlCommand = KDConnect.SqlConnector.CreateSqlCommand

        cmd.CommandText = "SELECT KalkulationsArt, MWST FROM [KleinteilKopf] WHERE [Nummer]=@Nummer"
        cmd.Parameters.AddWithValue("@Nummer", VorgangsNr)
        Dim Tabelle As DataTable = KDConnect.SqlConnector.GetData(cmd)

        ' If no header exists, the procedure is not run, and every property of the returned object
        ' keeps the Double default of 0.
        If Tabelle.Rows.Count <= 0 Then
            Return Summary
        End If

        Dim KalkulationsArt As String = UtilString.NZ(Tabelle.Rows(0)("KalkulationsArt"))
        Dim MWSt As Double = UtilDouble.NZ(Tabelle.Rows(0)("MWST"))

        Dim VK_Wählen As Integer
        ' "L" maps to 1 and every other value, including an empty one, maps to 2. This picks which
        ' sales-price column the procedure uses.
        If KalkulationsArt = "L" Then
            VK_Wählen = 1
        Else
            VK_Wählen = 2
        End If

        ' The same command object is reused. Clearing the parameters is required because the
        ' @Nummer parameter from the header query would otherwise also be sent to the procedure.
        cmd.CommandText = "Regie_Rohertrag"
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()

        cmd.Parameters.AddWithValue("@IN_KopfNummer", VorgangsNr)
        cmd.Parameters.AddWithValue("@IN_VKwaehlen", VK_Wählen)

        ' Each output is declared InputOutput with a start value of 0, so it carries a defined
        ' value into the procedure and is read back from the same parameter after ExecuteNonQuery.
        cmd.Parameters.Add("@OUT_Gesamt", SqlDbType.Float)
        cmd.Parameters("@OUT_Gesamt").Value = 0
        cmd.Parameters("@OUT_Gesamt").Direction = ParameterDirection.InputOutput

        cmd.Parameters.Add("@OUT_Lohn_Verkauf", SqlDbType.Float)
        cmd.Parameters("@OUT_Lohn_Verkauf").Value = 0
        cmd.Parameters("@OUT_Lohn_Verkauf").Direction = ParameterDirection.InputOutput

        cmd.Parameters.Add("@OUT_Lohn_Einkauf", SqlDbType.Float)
        cmd.Parameters("@OUT_Lohn_Einkauf").Value = 0
        cmd.Parameters("@OUT_Lohn_Einkauf").Direction = ParameterDirection.InputOutput

        cmd.Parameters.Add("@OUT_Material_Verkauf", SqlDbType.Float)
        cmd.Parameters("@OUT_Material_Verkauf").Value = 0
        cmd.Parameters("@OUT_Material_Verkauf").Direction = ParameterDirection.InputOutput

        cmd.Parameters.Add("@OUT_Material_Einkauf", SqlDbType.Float)
        cmd.Parameters("@OUT_Material_Einkauf").Value = 0
        cmd.Parameters("@OUT_Material_Einkauf").Direction = ParameterDirection.InputOutput


        cmd.Parameters.Add("@OUT_Zuschlag_Verkauf", SqlDbType.Float)
        cmd.Parameters("@OUT_Zuschlag_Verkauf").Value = 0
        cmd.Parameters("@OUT_Zuschlag_Verkauf").Direction = ParameterDirection.InputOutput

        cmd.Parameters.Add("@OUT_Lohn_Zuschlag", SqlDbType.Float)
        cmd.Parameters("@OUT_Lohn_Zuschlag").Value = 0
        cmd.Parameters("@OUT_Lohn_Zuschlag").Direction = ParameterDirection.InputOutput

        cmd.Parameters.Add("@OUT_Material_Zuschlag", SqlDbType.Float)
        cmd.Parameters("@OUT_Material_Zuschlag").Value = 0
        cmd.Parameters("@OUT_Material_Zuschlag").Direction = ParameterDirection.InputOutput


        cmd.Parameters.Add("@OUT_Rohertrag", SqlDbType.Float)
        cmd.Parameters("@OUT_Rohertrag").Value = 0
        cmd.Parameters("@OUT_Rohertrag").Direction = ParameterDirection.InputOutput

        cmd.Parameters.Add("@OUT_Rohertrag_Stunde", SqlDbType.Float)
        cmd.Parameters("@OUT_Rohertrag_Stunde").Value = 0
        cmd.Parameters("@OUT_Rohertrag_Stunde").Direction = ParameterDirection.InputOutput

        cmd.ExecuteNonQuery()

        ' Values are read back through UtilDouble.NZ before they are stored in the summary.
        Summary.GesamtNetto = UtilDouble.NZ(cmd.Parameters("@OUT_Gesamt").Value)
        Summary.Lohn_Verkauf = UtilDouble.NZ(cmd.Parameters("@OUT_Lohn_Verkauf").Value)
        Summary.Lohn_Einkauf = UtilDouble.NZ(cmd.Parameters("@OUT_Lohn_Einkauf").Value)
        Summary.Material_Verkauf = UtilDouble.NZ(cmd.Parameters("@OUT_Material_Verkauf").Value)
        Summary.Material_Einkauf = UtilDouble.NZ(cmd.Parameters("@OUT_Material_Einkauf").Value)

        Summary.Zuschlag_Verkauf = UtilDouble.NZ(cmd.Parameters("@OUT_Zuschlag_Verkauf").Value)
        Summary.Lohn_Zuschlag = UtilDouble.NZ(cmd.Parameters("@OUT_Lohn_Zuschlag").Value)
        Summary.Material_Zuschlag = UtilDouble.NZ(cmd.Parameters("@OUT_Material_Zuschlag").Value)

        Summary.Rohertrag = UtilDouble.NZ(cmd.Parameters("@OUT_Rohertrag").Value)
        Summary.Rohertrag_Stunde = UtilDouble.NZ(cmd.Parameters("@OUT_Rohertrag_Stunde").Value)

        ' MWST is treated as a fraction here. For example, net 100.00 with MWST 0.19 gives 100.00
        ' + 19.00 = 119.00. Math.Round with two digits uses the default midpoint rounding to even.
        Summary.GesamtBrutto = Math.Round(Summary.GesamtNetto + (Summary.GesamtNetto * MWSt), 2)

        Return Summary

    End Function

#End Region


#Region "Private"

    ''' <summary>
    ''' Delegate with the same signature as ShowVorgängeListeThreadSave, which shows the given list
    ''' form modally.
    ''' </summary>
    Private Delegate Sub DelShowVorgängeListe(ByVal frm As KDRegieÜbergebenListe)

    Private Sub ShowVorgängeListeThreadSave(ByVal frm As KDRegieÜbergebenListe)
        frm.ShowDialog()
    End Sub

#End Region
    ''' <summary>
    ''' Opens a Vorgang in the program mode in use. In standalone mode it runs the routine
    ''' KleinteileBearbeiten_Termin through AccessApplication. Otherwise it starts the order through
    ''' KDRegieConnect with the part AuftragWebService and the fixed argument "01".
    ''' </summary>
    Public Shared Sub ShowVorgang(ByVal VorgangsNr As String)

        If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.Standalone Then
            AccessApplication.Run("KleinteileBearbeiten_Termin", VorgangsNr)
        Else
            Dim Progr As New KDRegieConnect
            Progr.RegieAuftragStarten(VorgangsNr, "01", KDRegieConnect.Programmteil.AuftragWebService)
        End If


    End Sub

#Region "Config"

    ''' <summary>
    ''' Costing type from the Regie registry section, defaulting to "L" when not set.
    ''' KD_RegieÜbergabe treats only "Z" differently.
    ''' </summary>
    Public Shared ReadOnly Property Regie_DefaultKalkulationsArt() As String
        Get
            Return RegistryStr.GetSetting(RegistrySection.RegieKalkulationsArtName, "KalkulationsArt", "L")
        End Get
    End Property

    ''' <summary>
    ''' Default setting that, together with Regie_WA_OhneMaterial, decides whether positions of
    ''' non-invoice rows that are not marked as work orders are deleted during the handover. It is
    ''' False when not set.
    ''' </summary>
    Public Shared ReadOnly Property Regie_WartungsAuftragMitLöschKZ() As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("WartungsAuftragMitLöschKZ", False)
        End Get
    End Property

    ''' <summary>
    ''' When True, it suppresses the deletion enabled by Regie_WartungsAuftragMitLöschKZ for
    ''' non-invoice rows. It is False when not set.
    ''' </summary>
    Public Shared ReadOnly Property Regie_WA_OhneMaterial() As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("WA_OhneMaterial", False)
        End Get
    End Property

    ''' <summary>
    ''' Integer setting from the same registry section as the costing type, defaulting to 0.
    ''' </summary>
    Public Shared ReadOnly Property Regie_ABA_MonteureAusGruppe() As Integer
        Get
            Return RegistryInt.GetSetting(RegistrySection.RegieKalkulationsArtName, "ABA_MonteureAusGruppe", 0)
        End Get
    End Property

#End Region

#Region "private Classses"

    ''' <summary>
    ''' Result holder filled by GetVorgangGesamt. GesamtBrutto is computed in code from GesamtNetto
    ''' and the VAT rate, and every other value comes from an output parameter of Regie_Rohertrag.
    ''' </summary>
    Public Class RegieVorgangSummen
        Public Property GesamtBrutto As Double
        Public Property GesamtNetto As Double
        Public Property Lohn_Verkauf As Double
        Public Property Lohn_Einkauf As Double
        Public Property Material_Verkauf As Double
        Public Property Material_Einkauf As Double
        Public Property Zuschlag_Verkauf As Double
        Public Property Lohn_Zuschlag As Double
        Public Property Material_Zuschlag As Double
        Public Property Rohertrag As Double
        Public Property Rohertrag_Stunde As Double
    End Class

#End Region


End Class
