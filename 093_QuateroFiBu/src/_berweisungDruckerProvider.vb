' Queues transfer-slip rows in the TMPUeberweisungstraeger table under the application's ProgID
' and hands them to the print engine as form 6000. CreateFormulartyp registers that form type,
' using one literal sample row joined with a real address as its design data. The expected order
' is to clear the current queue with InitDruckStapel, add one row per transfer with
' AddÜberweisung, and then call DruckeÜberweisungsStapel, which joins the queued rows with
' Adressen. Two instance properties load settings on first access and cache them. The shared
' property reads its setting anew on every access.
Imports System.Data
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.CFG.Basis
Imports quatero.Basis.Vorgaben

Imports Quatero.Basis.Datentypen
Imports quatero.Druckengine

Public Class ÜberweisungDruckProvider
    ''' <summary>
    ''' Form number used both to register the form and to print it; both places must use the same
    ''' value so printing finds the registered form.
    ''' </summary>
    Private Const FormNummerÜberweisung As Integer = 6000
    Public Function CreateFormulartyp() As Boolean
        Dim cmd As SqlClient.SqlCommand
        Dim cmdText As String
        Dim dataTableAdresse As DataTable
        Dim dataTableAccessAdresse As DataTable
        Dim dsAdresse As DataSet
        Dim dsAccessAdresse As DataSet
        Dim formularTypErsteller As clsCreateFormulartyp

        cmd = FiBuConnect.SqlConnector.CreateSqlCommand
        ' The derived table TMP supplies one literal row with every column the form uses; its
        ' subselect takes a group 1 address number so the INNER JOIN adds that address's columns,
        ' and if group 1 has no address the result is empty.
        cmdText = " SELECT TMP.*, Adressen.* FROM " _
        & " (SELECT TOP 1 'Konto Auftraggeber' As Konto_Auftraggeber, '12345' As KontoNr_Auftraggeber, 'Spark. Mainfranken Wü.' As Kreditinstitut_Auftraggeber, " _
        & " 'DE04790500000044433344' As IBAN_Auftraggeber, 'BYLADEM1SWU' As BIC_Auftraggeber, " _
        & " 'DE04790500000044433555' As IBAN_Empfänger, 'BYLADEW2SAA' As BIC_Empfänger, " _
        & " 'Verwendung 1' As Verwendung1, 'Verwendung 2' As Verwendung2, '120,10' As Betrag, " _
        & " 'EUR' As Währung, 'ein Empfänger' As Empfänger, '99999999' As BLZ_Empfänger, '1111111' As Konto_Empfänger, " _
        & " 'Bank Empfänger' As Bank_Empfänger, 'D' As Herkunft, 1 As AdrGruppe, (SELECT TOP 1 Nummer FROM Adressen WHERE Gruppe=1) As AdrNummer,  " _
        & "  '120,10' As RechnungsBetrag, '0' As SkontoBetrag, 'RE201108' As RechNr,  " _
        & " '1234230019030000000R1003490' As UBSCodezeile, '010063923441>1000230019030000000R1003490+123456789>' As UBSCodezeileLang) As TMP " _
        & " INNER JOIN Adressen ON (Adressen.Gruppe=TMP.AdrGruppe AND Adressen.Nummer=TMP.AdrNummer) " _
        & " "
        cmd.CommandText = cmdText
        dataTableAdresse = FiBuConnect.SqlConnector.GetData(cmd)
        dsAdresse = New DataSet
        dsAdresse.Tables.Add(dataTableAdresse)
        ' Adressen-Tabellen für den Druck
        dataTableAccessAdresse = FiBuConnect.SqlConnector.GetData(cmd)
        dsAccessAdresse = New DataSet
        dsAccessAdresse.Tables.Add(dataTableAccessAdresse)

        formularTypErsteller = New clsCreateFormulartyp
        ' Registers form 6000 with its label file path, names and the two sample data sets; the
        ' function returns True whenever this call returns without throwing.
        formularTypErsteller.CreateFormularTyp(SqlConnect.GetSqlCon, FormNummerÜberweisung, 1, 2, "$Daten$Formular\Überweisung.lbl",
            "Sonstiges.Überweisungsträger", "Sonstiges Überweisungsträger", "1.Vorlage",
            dsAdresse, dsAccessAdresse)
        Return True
    End Function

    ''' <summary>
    ''' Deletes only the rows queued under this ProgID, so other instances using the table keep
    ''' theirs; quotes in the ProgID are doubled for the SQL literal, and without this call earlier
    ''' rows would print again.
    ''' </summary>
    Public Sub InitDruckStapel()
        Dim sql As String
        sql = "DELETE FROM TMPUeberweisungstraeger WHERE ProgID='" & Replace(App.Globals.ProgID, "'", "''") & "'"
        FiBuConnect.SqlConnector.RunSql(sql)
    End Sub
    ''' <summary>
    ''' Inserts one queued row for the current ProgID; with the defaults AdrGruppe and AdrNummer are
    ''' 0, so the row is printed only if an address with group 0 and number 0 exists.
    ''' </summary>
    Public Sub AddÜberweisung(Optional Empfänger As String = "", Optional KontoNr_Empfänger As String = "", Optional BLZ_Empfänger As String = "",
                            Optional Bei_Kreditinstitut As String = "",
                            Optional Währung As String = "", Optional Betrag As String = "", Optional Verwendg1 As String = "", Optional Verwendg2 As String = "",
                            Optional Konto_Auftraggeber As String = "",
                            Optional KontoNr_Auftraggeber As String = "",
                            Optional Herkunft As String = "Debitoren",
                            Optional AdrGruppe As Integer = 0, Optional AdrNummer As Integer = 0,
                            Optional SkontoBetrag As String = "", Optional RechnungsBetrag As String = "",
                            Optional RechNr As String = "",
                            Optional UBSCodezeile As String = "", Optional UBSCodezeileLang As String = "",
                            Optional IBAN_Auftraggeber As String = "", Optional BIC_Auftraggeber As String = "",
                            Optional IBAN_Empfänger As String = "", Optional BIC_Empfänger As String = "",
                            Optional Kreditinstitut_Auftraggeber As String = "")
        Dim ins As SqlShortInsert
        ins = New SqlShortInsert("TMPUeberweisungstraeger")
        ins.AddFeldWithValue("ProgID", App.Globals.ProgID)
        ins.AddFeldWithValue("Konto_Auftraggeber", Konto_Auftraggeber)
        ins.AddFeldWithValue("KontoNr_AuftragGeber", KontoNr_Auftraggeber)
        ' Single quotes are stripped from both purpose lines, so "Rg. 'A1'" is stored as "Rg. A1".
        ins.AddFeldWithValue("Verwendung1", NZ(Replace(NZ(Verwendg1), "'", "")))
        ins.AddFeldWithValue("Verwendung2", NZ(Replace(NZ(Verwendg2), "'", "")))
        ins.AddFeldWithValue("Betrag", Betrag)
        ins.AddFeldWithValue("Währung", Währung)
        ins.AddFeldWithValue("Empfänger", Empfänger)
        ins.AddFeldWithValue("BLZ_Empfänger", BLZ_Empfänger)
        ins.AddFeldWithValue("Konto_Empfänger", KontoNr_Empfänger)
        ins.AddFeldWithValue("Bank_Empfänger", Bei_Kreditinstitut)
        ins.AddFeldWithValue("Herkunft", Herkunft)
        ins.AddFeldWithValue("AdrGruppe", AdrGruppe)
        ins.AddFeldWithValue("AdrNummer", AdrNummer)
        ins.AddFeldWithValue("RechnungsBetrag", RechnungsBetrag)
        ins.AddFeldWithValue("SkontoBetrag", SkontoBetrag)
        ins.AddFeldWithValue("RechNr", RechNr)
        ins.AddFeldWithValue("UBSCodezeile", UBSCodezeile)
        ins.AddFeldWithValue("UBSCodezeileLang", UBSCodezeileLang)
        ins.AddFeldWithValue("IBAN_Auftraggeber", NZ(IBAN_Auftraggeber))
        ins.AddFeldWithValue("BIC_Auftraggeber", NZ(BIC_Auftraggeber))
        ins.AddFeldWithValue("IBAN_Empfänger", NZ(IBAN_Empfänger))
        ins.AddFeldWithValue("BIC_Empfänger", NZ(BIC_Empfänger))
        ins.AddFeldWithValue("Kreditinstitut_Auftraggeber", NZ(Kreditinstitut_Auftraggeber))
        ins.Execute()
    End Sub

    Public Sub DruckeÜberweisungsStapel(Vorschau As Boolean, Optional DruckVorlage As Integer = -1)
        Dim dataTableAdresse As DataTable
        Dim sql As String
        Dim cmd As SqlClient.SqlCommand
        Dim ds As DataSet
        Dim dataTableDummy As DataTable
        Dim dsDummy As DataSet
        Dim druck As clsDruckAllgemein

        ' The LEFT JOIN plus NOT Adressen.Nummer IS NULL keeps only queued rows whose group and
        ' number match an address; rows are ordered by address number, then by the first purpose
        ' line.
        sql = "SELECT TMP.Konto_Auftraggeber, TMP.KontoNr_Auftraggeber, TMP.Kreditinstitut_Auftraggeber, " _
        & " TMP.IBAN_Auftraggeber, TMP.BIC_Auftraggeber, TMP.IBAN_Empfänger, TMP.BIC_Empfänger, " _
        & " TMP.Verwendung1, TMP.Verwendung2,  TMP.Betrag, TMP.Währung, TMP.Empfänger, " _
        & " TMP.BLZ_Empfänger, TMP.Konto_Empfänger, TMP.Bank_Empfänger, TMP.Herkunft," _
        & " TMP.AdrGruppe, TMP.AdrNummer, TMP.RechnungsBetrag, " _
        & " TMP.SkontoBetrag, TMP.RechNr, TMP.UBSCodezeile, TMP.UBSCodezeileLang," _
        & " Adressen.* FROM" _
        & " TMPUeberweisungstraeger AS TMP" _
        & " LEFT JOIN Adressen ON (Adressen.Gruppe=TMP.AdrGruppe AND Adressen.Nummer=TMP.AdrNummer) WHERE TMP.ProgID=@ProgID" _
        & " AND NOT Adressen.Nummer IS NULL ORDER BY Adressen.Nummer, Verwendung1"
        cmd = FiBuConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = sql
        ' The ProgID is bound as a parameter here, so the SELECT matches the same rows that
        ' InitDruckStapel deletes.
        cmd.Parameters.AddWithValue("@ProgID", App.Globals.ProgID)
        dataTableAdresse = FiBuConnect.SqlConnector.GetData(cmd)
        ds = New DataSet
        ds.Tables.Add(dataTableAdresse)

        ' Adressen-Tabellen für den Druck
        dataTableDummy = FiBuConnect.SqlConnector.GetData(cmd)
        dsDummy = New DataSet
        dataTableDummy.Rows.Clear()
        dsDummy.Tables.Add(dataTableDummy)

        ' Vorschau chooses preview or print mode; IIf evaluates both branches, which is harmless
        ' here because both are enum constants.
        druck = New clsDruckAllgemein(IIf(Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
            App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)
        ' Hands form 6000 and the queued data to the print object; the queue is not emptied here,
        ' so InitDruckStapel must run before the next batch.
        druck.AddDocument(New clsAllgemeinerLLDatenProvider(FormNummerÜberweisung, DruckVorlage, ds, dsDummy, "Sonstiges Überweisungsträger"), "Sonstiges Überweisungsträger")
    End Sub

    ''' <summary>
    ''' Loads setting Ueberw_UBSKundenidentNr on first access and caches it; the field is reread
    ''' only while it is still Nothing.
    ''' </summary>
    Public ReadOnly Property UBSKundenidentNr As String
        Get
            If Me.m_UBSKundenidentNr Is Nothing Then
                Me.m_UBSKundenidentNr = VorgabeStr.GetVorgabewert("Ueberw_UBSKundenidentNr", "")
            End If
            Return Me.m_UBSKundenidentNr
        End Get
    End Property
    ''' <summary>
    ''' Same lazy caching as UBSKundenidentNr, for setting Ueberw_ESRTeilnehmerNr.
    ''' </summary>
    Public ReadOnly Property ESRTeilnehmerNr As String
        Get
            If Me.m_ESRTeilnehmerNr Is Nothing Then
                Me.m_ESRTeilnehmerNr = VorgabeStr.GetVorgabewert("Ueberw_ESRTeilnehmerNr", "")
            End If
            Return Me.m_ESRTeilnehmerNr
        End Get
    End Property

    ''' <summary>
    ''' Both fields stay Nothing until their property is first read.
    ''' </summary>
    Private m_UBSKundenidentNr As String
    Private m_ESRTeilnehmerNr As String

    ' __________________ Statische Members
    Public Shared ReadOnly Property ÜberweisungenDruckengine As Boolean
        Get
            ' Not cached: each access reads the setting again, and the default is False.
            Return VorgabeBool.GetVorgabewert("ÜberweisungenDruckengine", False)
        End Get
    End Property

End Class
