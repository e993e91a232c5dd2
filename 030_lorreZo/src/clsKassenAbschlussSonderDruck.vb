' Prepares the data and print variables for the special-receipts list of a cash closing under form
' type 21001. The caller uses the parameterless constructor and sets AbschlussID, or AbschlussNr
' together with KassenNr, before calling GetDataSet or GetDesignDataSet. Both of those go through
' LoadDaten, which fills the KassenAbschlussDaten rows, filtered by register when one is given. It
' then reads the closing's date range from Kasse_AbschlussDaten and publishes closing variables,
' using fixed sample values in design mode. Printer selection follows the same property, global
' and system-default fallback, with remote names mapped to an installed printer.
Option Compare Text
Imports combit.ListLabel25
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Belletra.Basis.Variables
Imports System.Drawing.Printing
Public Class clsKassenAbschlussSonderDruck
    Inherits clsDruckvorlage

    ''' <summary>
    ''' Held as text but compared with numbers in LoadDaten through VB's implicit conversion.
    ''' </summary>
    Dim m_AbschlussID As String
    Dim m_AbschlussNr As Long
    Dim m_KassenNr As Integer

    Dim objDAKassenAbschlussDatenSonderbelege As SqlDataAdapter
    Dim objDS As DataSet
    Private m_Druckername As String

    Public Property Druckername() As String
        Get
            Return m_Druckername
        End Get
        Set(ByVal Value As String)
            m_Druckername = Value
        End Set
    End Property

    Public Overrides Function GetDataSet() As DataSet
        Return LoadDaten(False)
    End Function

    Public Overrides Function GetDesignDataSet() As DataSet
        Return LoadDaten(True)
    End Function
    ''' <summary>
    ''' Only prepares an empty data set; the closing properties must be set before a load, since
    ''' LoadDaten reads them.
    ''' </summary>
    Public Sub New()
        MyBase.New(21001, "Kassenabschluss Sonderbelege", "$Daten$Formular\KassenabschlussSonderbelege.lst", LlProject.List)
        objDS = New DataSet
    End Sub

    ''' <summary>
    ''' Takes precedence over AbschlussNr/KassenNr when the closing's date range is looked up.
    ''' </summary>
    Public Property AbschlussID() As String
        Get
            Return m_AbschlussID
        End Get
        Set(ByVal Value As String)
            m_AbschlussID = Value
        End Set
    End Property

    Public Property AbschlussNr() As Long
        Get
            Return m_AbschlussNr
        End Get
        Set(ByVal Value As Long)
            m_AbschlussNr = Value
        End Set
    End Property

    ''' <summary>
    ''' When positive, filters the special receipts to this register; zero loads rows of all
    ''' registers. The date lookup by number also needs it.
    ''' </summary>
    Public Property KassenNr() As Integer
        Get
            Return m_KassenNr
        End Get
        Set(ByVal Value As Integer)
            m_KassenNr = Value
        End Set
    End Property
    Private Function LoadDaten(ByVal Design As Boolean) As DataSet

        Dim objDA As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
        Dim objDT As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable = objDA.GetDataBy(21001, Me.VorlageNr)
        ' Creates the form type entry for 21001 when the form table has none for this template
        ' number.
        If objDT.Rows.Count = 0 Then
            CreateFormulartyp(21001, "Kasse.Kassenabschluss SonderBelege", "$Daten$Formular\KassenabschlussSonderbelege.lst", LlProject.List)
        End If
        Dim objConn As New SqlConnection

        objConn.ConnectionString = Me.ConnectString
        objConn.Open()



        ' The data member and the table share one name so the layout binds to the filled rows.
        DataMember = "KassenAbschlussDaten"
        objDS = New DataSet
        objDS.Tables.Add(New DataTable)
        objDS.Tables(0).TableName = "KassenAbschlussDaten"

        ' Rows come sorted by Storniert, then VorgangsArt, then Betrag, whichever filter applies.
        If KassenNr > 0 Then
            objDAKassenAbschlussDatenSonderbelege = New SqlDataAdapter("SELECT * FROM KassenAbschlussDaten WHERE KassenNr=" & KassenNr.ToString & " ORDER BY Storniert, VorgangsArt, Betrag", ConnectString)
        Else
            objDAKassenAbschlussDatenSonderbelege = New SqlDataAdapter("SELECT * FROM KassenAbschlussDaten ORDER BY Storniert, VorgangsArt, Betrag", ConnectString)
        End If


        objDAKassenAbschlussDatenSonderbelege.Fill(objDS.Tables(0))

        ' Passes the Gutschein_Offline custom property to the layout, with "-1" given as the
        ' default value.
        ParentFormAusdrucke.objLL.Variables.Add("Vorgaben.GutscheinOffline", GlobalVar.GetCustomPropertyDefault("Gutschein_Offline", "-1"))

        Dim objDTAbschluss As New DataSet
        Dim objDAAbschluss As New SqlDataAdapter
        ' Looks up the closing's VonDatum and BisDatum: by ID first, otherwise by number and
        ' register; with neither, no lookup is done.
        If m_AbschlussID > 0 Then

            objDAAbschluss = New SqlDataAdapter("Select VonDatum, BisDatum FROM Kasse_AbschlussDaten WHERE AbschlussID=@AbschlussID", ConnectString)
            objDAAbschluss.SelectCommand.Parameters.AddWithValue("@AbschlussID", m_AbschlussID.ToString)
            objDAAbschluss.Fill(objDTAbschluss)
        ElseIf m_AbschlussNr > 0 And m_KassenNr > 0 Then
            objDAAbschluss = New SqlDataAdapter("SELECT VonDatum, BisDatum FROM Kasse_AbschlussDaten WHERE AbschlussNr=" & m_AbschlussNr.ToString & " AND Kasse=" & m_KassenNr.ToString, ConnectString)
            objDAAbschluss.Fill(objDTAbschluss)
        Else
            objDTAbschluss = Nothing
        End If
        ' Design mode publishes fixed sample values so the layout can be edited without a real
        ' closing; otherwise the property values are used.
        If Design = True Then
            ParentFormAusdrucke.objLL.Variables.Add("Abschluss.AbschlussNr", 1)
            ParentFormAusdrucke.objLL.Variables.Add("Abschluss.AbschlussID", "20161129")
            ParentFormAusdrucke.objLL.Variables.Add("Abschluss.KassenNr", 1)
        Else

            ParentFormAusdrucke.objLL.Variables.Add("Abschluss.AbschlussNr", AbschlussNr)
            ParentFormAusdrucke.objLL.Variables.Add("Abschluss.AbschlussID", AbschlussID)
            ParentFormAusdrucke.objLL.Variables.Add("Abschluss.KassenNr", KassenNr)
        End If
        ' If there was no lookup or it found no row, both dates fall back to the current time,
        ' e.g. a closing number for the wrong register prints today's date twice.
        If objDTAbschluss IsNot Nothing AndAlso objDTAbschluss.Tables.Count > 0 AndAlso objDTAbschluss.Tables(0).Rows.Count > 0 Then
            ParentFormAusdrucke.objLL.Variables.Add("Abschluss.VonDatum", objDTAbschluss.Tables(0).Rows(0).Item("VonDatum"))
            ParentFormAusdrucke.objLL.Variables.Add("Abschluss.BisDatum", objDTAbschluss.Tables(0).Rows(0).Item("BisDatum"))
        Else
            ParentFormAusdrucke.objLL.Variables.Add("Abschluss.VonDatum", Now)
            ParentFormAusdrucke.objLL.Variables.Add("Abschluss.BisDatum", Now)
        End If

        ' Fallback order: property value, then the global closing printer, then the default
        ' printer of a new PrintDocument.
        If Trim(Druckername) = "" Then
            Druckername = Belletra.Basis.Variables.GlobalVar.KassenAbschlussDrucker
            If Trim(Druckername) = "" Then
                Dim myPrintdoc As New PrintDocument
                Druckername = myPrintdoc.PrinterSettings.PrinterName
            End If
        End If

        Me.ParentFormAusdrucke.objLL.Core.LlSetPrinterDefaultsDir(Me.ParentFormAusdrucke.ProgVars.LokalerPfad & "FORMULAR\")
        ' The printer is written into the printer file of the fixed special-receipts layout, not
        ' the layout chosen by VAT settings.
        ParentFormAusdrucke.objLL.Core.LlSetPrinterInPrinterFile(LlProject.List, Me.ParentFormAusdrucke.ProgVars.GetDateinameAllgemein("$Daten$Formular\KassenabschlussSonderbelege.lst"), CType(-1, LlPrinterIndex), Me.Druckername, CType(0, LlSetPrinterInPrinterFileModes))

        ' For names containing the remote recognition text, the part cut at "(" is trimmed and
        ' matched against installed printers. The first match replaces Druckername and is written
        ' again, and without a match the earlier setting stays.
        If Belletra.Basis.Variables.GlobalVar.RemoteDruckerAktiv = True Then

            If Me.Druckername.Contains(Belletra.Basis.Variables.GlobalVar.RemoteDruckernameErkennungstext) Then

                Dim sort As String = Me.Druckername.ToString
                Dim druck As String = Trim(Datentypen.UtilString.CutBeforeChar(sort, "(", "l"))

                For Each printer As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                    If printer.Contains(druck) Then
                        Me.Druckername = printer
                        Me.ParentFormAusdrucke.objLL.Core.LlSetPrinterInPrinterFile(LlProject.List, Me.ParentFormAusdrucke.ProgVars.GetDateinameAllgemein("$Daten$Formular\KassenabschlussSonderbelege.lst"), CType(-1, LlPrinterIndex), Me.Druckername, CType(0, LlSetPrinterInPrinterFileModes))
                        Exit For
                    End If
                Next
            End If
        End If
        Return objDS

    End Function

End Class
