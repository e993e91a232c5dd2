' Prints the register transaction list for a clsKasseVorgangsListeParameter filter, which builds
' the SQL command itself on a connection opened here. Without a filter, or for the designer, the
' filter is rebuilt from the latest register closing or from today, and that rebuilt filter stays
' in the field. Before the command is returned, company variables and the register range are
' registered and the layout's printer file is pointed at the closing printer. Option Compare Text
' applies to the string comparison in this file.
Option Compare Text

Public Class clsKasseVorgangsListeDruck
    Inherits clsDruckvorlage
    Private m_Filter As clsKasseVorgangsListeParameter
    Private cmdStapel As SqlClient.SqlCommand
    Public Overrides Function GetDataSet() As DataSet
        Return LoadDaten(getSQLStatement(False))
    End Function
    Public Overrides Function GetDesignDataSet() As DataSet
        Return LoadDaten(getSQLStatement(True))
    End Function
    Public Sub New(ByVal VorgangFilter As clsKasseVorgangsListeParameter)
        '#Parameterbeschreibung
        '#VorgangsFilter,Ja,clsKasseVorgangsListeParameter,0,True
        MyBase.New(22003, "Kasse.VorgangsListe", "$Daten$Formular\KasseVorgangsListe.LST", combit.ListLabel25.LlProject.List)
        m_Filter = VorgangFilter
    End Sub
    Private Function getSQLStatement(ByVal Design As Boolean) As SqlClient.SqlCommand
        ' The latest closing is the row with the highest AbschlussID, and its register number
        ' fills both ends of the range. With no closings, the range is today from 00:00:01 to
        ' 23:59:59 on register 1.
        If m_Filter Is Nothing Or Design Then
            Dim dsBeleg As New DataSet
            Dim daBeleg As New SqlClient.SqlDataAdapter("SELECT TOP 1 Kasse, VonDatum, BisDatum FROM Kasse_AbschlussDaten ORDER BY AbschlussID DESC", ConnectString)
            daBeleg.Fill(dsBeleg)
            If dsBeleg.Tables(0).Rows.Count > 0 Then


                m_Filter = New clsKasseVorgangsListeParameter(dsBeleg.Tables(0).Rows(0).Item("VonDatum"), dsBeleg.Tables(0).Rows(0).Item("BisDatum"), dsBeleg.Tables(0).Rows(0).Item("Kasse"), dsBeleg.Tables(0).Rows(0).Item("Kasse"), False)
            Else
                m_Filter = New clsKasseVorgangsListeParameter(New DateTime(Now.Year, Now.Month, Now.Day, 0, 0, 1), New DateTime(Now.Year, Now.Month, Now.Day, 23, 59, 59), 1, 1, False)
            End If
        End If
        'Verbindung herstellen
        Dim conDruck As New SqlClient.SqlConnection
        conDruck.ConnectionString = ConnectString
        conDruck.Open()
        Belletra.Basis.ObjectHandler.Ressources.SQLConnection.ConnectionString = conDruck.ConnectionString
        Dim cmd = m_Filter.CreateSQLCommand(conDruck)
        ' Shown as "from - to", for example "3 - 3" for a filter built from a closing of register
        ' 3.
        objLL.Variables.Add("KassenNr", m_Filter.KassenNr_Von & " - " & m_Filter.KassenNr_Bis)
        Dim firma = Belletra.Basis.Variables.GlobalVar.getFirmierung()
        InsertFirmenDatenAsVariables(firma)

        'Konkretisierung des Druckerauswahls
        Dim KassenAbschlussDrucker As String = Belletra.Basis.Variables.GlobalVar.KassenAbschlussDrucker()
        ' A blank configured closing printer falls back to the printer name of a new
        ' PrintDocument's settings.
        If Trim(KassenAbschlussDrucker) = "" Then
            Dim laufDrucker As New System.Drawing.Printing.PrintDocument
            KassenAbschlussDrucker = laufDrucker.PrinterSettings.PrinterName
        End If

        'Drucker einstellung
        objLL.Core.LlSetPrinterDefaultsDir(ProgVars.LokalerPfad & "FORMULAR\")
        objLL.Core.LlSetPrinterInPrinterFile(combit.ListLabel25.LlProject.List, ProgVars.GetDateinameAllgemein("$Daten$Formular\KasseVorgangsListe.lst"), combit.ListLabel25.LlPrinterIndex.LL_PRINTER_INDEX_DEFAULT, KassenAbschlussDrucker, combit.ListLabel25.LlSetPrinterInPrinterFileModes.LL_SETPRN_FLAG_PRINTERNAME)
        Return cmd
    End Function

End Class
