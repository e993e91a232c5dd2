' Prepares the data and List & Label printer settings for printing a cash register closing under
' form type 21000. Each constructor records either a closing ID or a closing number plus register
' number, then replaces the base layout path with the one from getAbschlussVorlagenPfad.
' GetDataSet and GetDesignDataSet both go through LoadDaten. LoadDaten registers the form type if
' needed, settles which closing to load, fills the closing table and an empty Details table,
' publishes company and discount variables, and finally picks the printer. The printer is taken
' from the property, then the global closing printer, then the system default, and remote printer
' names are mapped to an installed printer.
Option Compare Text
Imports combit.ListLabel25
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Belletra.Basis.Variables
Imports System.Drawing.Printing


Public Class clsKassenAbschlussDruck
    Inherits clsDruckvorlage

    ''' <summary>
    ''' Held as text but compared with numbers in LoadDaten through VB's implicit conversion; it is
    ''' also passed to SQL as a string parameter.
    ''' </summary>
    Dim m_AbschlussID As String
    Dim m_AbschlussNr As Long
    Dim m_KassenNr As Integer
    Dim objDAKassenAbschluss As New SqlDataAdapter
    Private SonderBelegeDrucken As Boolean = True
    Private m_Druckername As String
    ''' <summary>
    ''' Reused by LoadDaten: first for the newest-ID lookup, then replaced by the fresh data set
    ''' that is returned.
    ''' </summary>
    Dim objDS As New DataSet

    ''' <summary>
    ''' When blank at load time, LoadDaten fills it from the fallback chain, so after a load it
    ''' holds the printer actually configured.
    ''' </summary>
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
    ''' Picks the extended layout when electronic sales are to be split by VAT, otherwise the
    ''' standard one; the result is used again in LoadDaten for form registration and printer setup.
    ''' </summary>
    Public Function getAbschlussVorlagenPfad() As String
        If GlobalVar.Kasse_ElektronischeUmsätzeNachMWST Then
            getAbschlussVorlagenPfad = "$Daten$Formular\KassenabschlussErweitert.lst"
        Else
            getAbschlussVorlagenPfad = "$Daten$Formular\Kassenabschluss.lst"
        End If

    End Function


    Public Sub New(ByVal AbschlussID As String, Optional ByVal Druckername As String = "")
        MyBase.New(21000, "Kassenabschluss", "$Daten$Formular\Kassenabschluss.lst", LlProject.List)
        Formatdatei = getAbschlussVorlagenPfad()

        m_AbschlussID = AbschlussID
        SonderBelegeDrucken = True

    End Sub

    ''' <summary>
    ''' Both numbers must be positive, or LoadDaten will not query by them.
    ''' </summary>
    Public Sub New(ByVal AbschlussNr As Long, ByVal KassenNr As Integer, Optional ByVal Druckername As String = "")
        MyBase.New(21000, "Kassenabschluss", "$Daten$Formular\Kassenabschluss.lst", LlProject.List)
        Formatdatei = getAbschlussVorlagenPfad()
        m_AbschlussNr = AbschlussNr
        m_KassenNr = KassenNr
        SonderBelegeDrucken = True
    End Sub
    Public Sub New(ByVal AbschlussNr As Long, ByVal KassenNr As Integer, Optional ByVal Druckername As String = "", Optional ByVal SonderBelegeDrucken As Boolean = True)
        MyBase.New(21000, "Kassenabschluss", "$Daten$Formular\Kassenabschluss.lst", LlProject.List)
        Formatdatei = getAbschlussVorlagenPfad()
        m_AbschlussNr = AbschlussNr
        m_KassenNr = KassenNr
        Me.SonderBelegeDrucken = SonderBelegeDrucken

    End Sub
    Private Function LoadDaten(ByVal Design As Boolean) As DataSet
        Dim objDA As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
        Dim objDT As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable = objDA.GetDataBy(21000, Me.VorlageNr)
        ' Creates the form type entry for 21000 with the current layout path when the form table
        ' has none for this template number.
        If objDT.Rows.Count = 0 Then
            CreateFormulartyp(21000, "Kasse.Kassenabschluss", getAbschlussVorlagenPfad, LlProject.List)
        End If


        Dim objConn As New SqlConnection


        objConn.ConnectionString = Me.ConnectString
        objConn.Open()


        Dim objDAObsolet As SqlDataAdapter

        ' With no ID and no number/register pair, falls back to the newest closing by ID. Example:
        ' nothing set, newest row has AbschlussID 57, so m_AbschlussID becomes 57 and the
        ' parameterised query below loads that closing.
        If m_AbschlussID = 0 And (m_AbschlussNr = 0 And m_KassenNr = 0) Then
            objDAObsolet = New SqlDataAdapter("SELECT TOP 1 AbschlussID FROM Kasse_AbschlussDaten ORDER BY ID DESC", Me.ConnectString)
            objDAObsolet.Fill(Me.objDS)
            m_AbschlussNr = 0
            m_KassenNr = 0
            If Me.objDS.Tables(0).Rows.Count > 0 Then
                m_AbschlussID = Me.objDS.Tables(0).Rows(0).Item("AbschlussID")
            Else
                m_AbschlussID = 0
            End If
        End If
        ' The data member and the first table share the name Kasse_AbschlussDaten so the layout
        ' binds to it; the new DataSet discards the lookup result above.
        DataMember = "Kasse_AbschlussDaten"
        Me.objDS = New DataSet
        Me.objDS.Tables.Add(New DataTable)
        Me.objDS.Tables(0).TableName = "Kasse_AbschlussDaten"
        Dim objDTAbschlussDetails As New DataTable

        ' The ID takes precedence over the number/register pair; only the ID query uses a
        ' parameter, while the other builds its SQL from the two numbers.
        If m_AbschlussID > 0 Then
            Me.objDAKassenAbschluss = New SqlDataAdapter("SELECT * FROM Kasse_AbschlussDaten WHERE AbschlussID=@AbschlussID", Me.ConnectString)
            Me.objDAKassenAbschluss.SelectCommand.Parameters.AddWithValue("@AbschlussID", m_AbschlussID.ToString)
        ElseIf m_AbschlussNr > 0 And m_KassenNr > 0 Then
            Me.objDAKassenAbschluss = New SqlDataAdapter("SELECT * FROM Kasse_AbschlussDaten WHERE AbschlussNr=" & m_AbschlussNr.ToString & " AND Kasse=" & m_KassenNr.ToString, Me.ConnectString)
        Else
            Me.objDS = Nothing
        End If

        Me.objDAKassenAbschluss.Fill(Me.objDS.Tables(0))


        ' Details is added empty, after the closing table, so it sits at index 1.
        objDTAbschlussDetails.TableName = "Details"
        Me.objDS.Tables.Add(objDTAbschlussDetails)
        ' Die Firmendaten-Variablen: 
        Me.ParentFormAusdrucke.InsertFirmenDatenAsVariables(GlobalVar.getFirmierung)
        ' Exposes the global discount-totals setting to the layout under the name
        ' RabattSummenAusweisen.
        Me.ParentFormAusdrucke.objLL.Variables.Add("RabattSummenAusweisen", GlobalVar.Kasse_RabattSummenAufAbschluss)

        ' Fallback order: property value, then the global closing printer, then the default
        ' printer of a new PrintDocument.
        If Trim(Druckername) = "" Then
            Druckername = Belletra.Basis.Variables.GlobalVar.KassenAbschlussDrucker
            If Trim(Druckername) = "" Then
                Dim myPrintdoc As New PrintDocument
                Druckername = myPrintdoc.PrinterSettings.PrinterName
            End If
        End If

        ' Sets the folder for printer defaults, then writes the chosen printer into the printer
        ' file of the same layout that getAbschlussVorlagenPfad returns.
        Me.ParentFormAusdrucke.objLL.Core.LlSetPrinterDefaultsDir(Me.ParentFormAusdrucke.ProgVars.LokalerPfad & "FORMULAR\")
        ParentFormAusdrucke.objLL.Core.LlSetPrinterInPrinterFile(LlProject.List, Me.ParentFormAusdrucke.ProgVars.GetDateinameAllgemein(getAbschlussVorlagenPfad), CType(-1, LlPrinterIndex), Me.Druckername, CType(0, LlSetPrinterInPrinterFileModes))


        ' Remote printer names contain the configured recognition text. The part cut at "(" is
        ' trimmed and matched against installed printers, and the first match replaces Druckername
        ' and is written to the printer file again. If nothing matches, the earlier setting stays.
        If Belletra.Basis.Variables.GlobalVar.RemoteDruckerAktiv = True Then

            If Me.Druckername.Contains(Belletra.Basis.Variables.GlobalVar.RemoteDruckernameErkennungstext) Then

                Dim sort As String = Me.Druckername.ToString
                Dim druck As String = Trim(Datentypen.UtilString.CutBeforeChar(sort, "(", "l"))

                For Each printer As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                    If printer.Contains(druck) Then
                        Me.Druckername = printer
                        Me.ParentFormAusdrucke.objLL.Core.LlSetPrinterInPrinterFile(LlProject.List, Me.ParentFormAusdrucke.ProgVars.GetDateinameAllgemein(getAbschlussVorlagenPfad), CType(-1, LlPrinterIndex), Me.Druckername, CType(0, LlSetPrinterInPrinterFileModes))
                        Exit For
                    End If
                Next
            End If
        End If
        Return Me.objDS


    End Function

End Class
