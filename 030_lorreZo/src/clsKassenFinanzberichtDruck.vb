' Prints the financial report of the registers from a clsFinanzberichtDaten given to the
' constructor. LoadDaten first makes sure a form record for type 21002 exists, then chooses a
' printer and writes it into the layout's printer file. It then hands every public property of the
' data object and the company data to the layout as variables. The returned DataSet holds one
' table named Kasse_FinanzberichtDaten with no rows, so the layout's content comes from the
' variables, not from data rows. Without a data object LoadDaten returns Nothing and sets no
' printer or variables.
Option Compare Text

Public Class clsKassenFinanzberichtDruck
    Inherits clsDruckvorlage

#Region "Eigenschaften"

    ''' <summary>
    ''' An empty or unset value, since Trim of Nothing gives "", starts the fallback to the
    ''' register-closing printer and then the Windows default.
    ''' </summary>
    Public Property Druckername As String
    ''' <summary>
    ''' Die Finanzberichtdaten
    ''' </summary>
    Dim m_FinanzberichtDaten As clsFinanzberichtDaten

    ''' <summary>
    ''' Sollen wirklich alle Sonderbelege mitgedruckt werden?
    ''' </summary>
    Dim m_SonderbelegeDrucken As Boolean = False
#End Region

#Region "Datenbank Variablen..."
    Dim objDAKassenAbschluss As New SqlClient.SqlDataAdapter
    Dim objDS As DataSet = New DataSet

#End Region

#Region "Listendruck..."


#End Region

#Region "Dataset..."
    ''' <summary>
    ''' Datenzubgriff in Listendruck
    ''' </summary>
    Public Overrides Function GetDataSet() As DataSet
        Return LoadDaten(False)
    End Function

    Public Overrides Function GetDesignDataSet() As DataSet
        Return LoadDaten(True)
    End Function

    ''' <summary>
    ''' Konstruktor mit Übergabe der Finanzberichtsdaten
    ''' </summary>
    Public Sub New(ByVal objFinanzberichtDaten As clsFinanzberichtDaten,
                   Optional SonderbelegeDrucken As Boolean = False)
        ' Form number 21002 and the layout path here must match those used in LoadDaten.
        MyBase.New(21002, "Finanzbericht", "$Daten$Formular\KassenFinanzbericht.lst", combit.ListLabel25.LlProject.List)
        m_FinanzberichtDaten = objFinanzberichtDaten
        m_SonderbelegeDrucken = SonderbelegeDrucken
    End Sub

#End Region

#Region "Basisklasse Dataset-Create"
    ''' <summary>
    ''' Hier wird das DataSet mit der Tabelle Kasse_FinanzberichtDaten erstellt und die Finanzberichtsdaten als Variablen übergeben
    ''' </summary>
    Private Function LoadDaten(ByVal Design As Boolean) As DataSet
        Dim objDAAbschluss As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
        Dim cAbschluss As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
        ' Looks up the form record for 21002 and this template number; when none exists one is
        ' created under the name "Kasse.Finanzbericht".
        cAbschluss = objDAAbschluss.GetDataBy(21002, Me.VorlageNr)
        If cAbschluss.Rows.Count = 0 Then
            'Ausdruck noch neu anlegen
            CreateFormulartyp(21002, "Kasse.Finanzbericht", "$Daten$Formular\KassenFinanzbericht.lst", combit.ListLabel25.LlProject.List)
        End If

        ' Returning Nothing here skips the printer selection and all variables.
        If m_FinanzberichtDaten Is Nothing Then
            Return Nothing
        Else

            ' Builds a new DataSet on each call and replaces the field's earlier instance.
            objDS = New DataSet
            objDS.Tables.Add(New DataTable)
            objDS.Tables(0).TableName = "Kasse_FinanzberichtDaten"
            'Fehlt der Druckername, so Nehmen wir den DefaultDrucker für diesen Formulartyp 
            'falls auch keiner vorhanden, dann den Windows-Standard
            If Trim(Druckername) = "" Then
                ' The chosen name is written back to Druckername, so later calls on this object
                ' skip the fallback; a new PrintDocument reports the Windows default printer.
                Druckername = Belletra.Basis.Variables.GlobalVar.KassenAbschlussDrucker
                If Trim(Druckername) = "" Then
                    Dim PrintDoc As New Drawing.Printing.PrintDocument
                    Druckername = PrintDoc.PrinterSettings.PrinterName
                End If
            End If

            'Doch noch die Systemseitenvorgabe mit auswerten
            objLL.Core.LlSetPrinterDefaultsDir(ProgVars.LokalerPfad & "FORMULAR\")
            ' Writes the printer into the layout's printer file for index -1, applied together
            ' with the defaults directory set just before.
            objLL.Core.LlSetPrinterInPrinterFile(combit.ListLabel25.LlProject.List, ProgVars.GetDateinameAllgemein("$Daten$Formular\KassenFinanzbericht.lst"), CType(-1, combit.ListLabel25.LlPrinterIndex), Druckername, 0)

            If Belletra.Basis.Variables.GlobalVar.RemoteDruckerAktiv Then
                ' A remote printer name is reduced to the part before "(" and trimmed, and the
                ' first installed printer containing that part replaces it and is written to the
                ' printer file again; with no match the remote name stays.
                If Druckername.Contains(Belletra.Basis.Variables.GlobalVar.RemoteDruckernameErkennungstext) Then
                    'In unserem Fall : "Remote Drucker (Rechnername)"
                    Dim fertigerString As String = Druckername.ToString
                    'Nur den reinen Druckernamen extrahieren 
                    Dim tmpName As String = Quatero.Basis.Datentypen.UtilString.CutBeforeChar(fertigerString, "(", "l")
                    tmpName = Trim(tmpName)
                    For Each strPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                        If strPrinter.Contains(tmpName) Then
                            Druckername = strPrinter
                            objLL.Core.LlSetPrinterInPrinterFile(combit.ListLabel25.LlProject.List, ProgVars.GetDateinameAllgemein("$Daten$Formular\KassenFinanzbericht.lst"), CType(-1, combit.ListLabel25.LlPrinterIndex), Druckername, 0)
                            Exit For
                        End If
                    Next
                End If
            End If


            With objLL
                ' Every public property, including the derived read-only totals, is read at this
                ' moment and added under its exact name, so the data object must be complete
                ' before printing starts.
                For Each objPI As System.Reflection.PropertyInfo In m_FinanzberichtDaten.GetType.GetProperties
                    .Variables.Add(objPI.Name, objPI.GetValue(m_FinanzberichtDaten, Nothing))
                Next

            End With


            ' Adds the company data as further layout variables.
            InsertFirmenDatenAsVariables(Belletra.Basis.Variables.GlobalVar.getFirmierung)

            ' The table has neither columns nor rows.
            Return objDS

        End If
    End Function

#End Region

End Class
