Imports combit.ListLabel25
Imports lorreZo.Interfaces
Imports Quatero.Basis.DataSets.tblDruck_FormulartypenTableAdapters
Imports Quatero.Basis.DataSets

''' <summary>
''' Oberklasse für die spezifischen Klassen der Druckvorlagen
''' </summary>
Public MustInherit Class clsDruckvorlage

    Private objParentFormAusdrucke As FormAusdrucke

    ''' <summary>
    ''' Bezug zur übergeordneten Klasse, um Ressourcen nutzen zu können.
    ''' </summary>
    Public Property ParentFormAusdrucke() As FormAusdrucke
        Get
            ParentFormAusdrucke = objParentFormAusdrucke
        End Get
        Set(ByVal value As FormAusdrucke)
            objParentFormAusdrucke = value
        End Set
    End Property

    ''' <summary>
    ''' Hier wird das DataMember festgelegt.
    ''' </summary>
    ''' <remarks>
    ''' Das <em>Data Member</em> wird verwendet, wenn aus dem <em>DataSet</em> andere Strukturen als Datentabellen
    ''' übernommen werden sollen. Beispiel: Übergabe aller Datentabellen des <em>DataSets</em> an die Druckengine,
    ''' aber nur der Auszug der Sichtmerkmale soll gedruckt werden. Dies kann sehr viel Performance-Vorteilen bringen.
    ''' Das <em>Data Member</em> ist nur für die Druckvorlage vonnöten, die die Auswahl enthält.
    ''' </remarks>
    Public Property DataMember() As String

    Public Property FormNummer() As RegistrierteDruckvorlagen.DruckFormnummern
    Public Property VorlageNr() As Integer
    Public Property Bezeichnung() As String
    Public Property Formatdatei() As String
    Public Property PDFArchivDatei() As String
    Public Property Art() As LlProject
    Public Property ConnectString() As String

    ''' <summary>The List &amp; Label job and the program paths of the engine that prints this template.</summary>
    Protected ReadOnly Property objLL As ListLabel
        Get
            Return ParentFormAusdrucke.objLL
        End Get
    End Property

    Protected ReadOnly Property ProgVars As Quatero.Basis.ProgPfad
        Get
            Return ParentFormAusdrucke.ProgVars
        End Get
    End Property

    Protected Sub InsertFirmenDatenAsVariables(ByVal Firma As Belletra.Basis.Firmierung)
        ParentFormAusdrucke.InsertFirmenDatenAsVariables(Firma)
    End Sub

    ''' <summary>
    ''' Each derived template must supply the data for printing and for the designer.
    ''' </summary>
    Public MustOverride Function GetDataSet() As System.Data.DataSet
    Public MustOverride Function GetDesignDataSet() As System.Data.DataSet

    Friend Overridable Sub LLNewPage(ByVal sender As Object, e As AutoDefineNewPageEventArgs)
        ' Without a parent form there is nothing to pass variables to, so nothing happens.
        If Not ParentFormAusdrucke Is Nothing Then
            Try
                ' The parent form is passed as the interface that receives the variables.
                ' Exceptions are swallowed so a failing definition does not stop printing or the
                ' designer.
                Me.DruckvariablenDefinieren(ParentFormAusdrucke, e.IsDesignMode)
            Catch exc As Exception
            End Try
        End If
    End Sub

    Friend Overridable Sub LLNewLine(ByVal sender As Object, e As AutoDefineNewLineEventArgs)
        If Not ParentFormAusdrucke Is Nothing Then
            Try
                ' The same rule applies to fields on each new line.
                Me.DruckfelderDefinieren(ParentFormAusdrucke, e.IsDesignMode)
            Catch exc As Exception
            End Try
        End If
    End Sub

    Friend Overridable Sub LLDefineVariable(ByVal sender As Object, e As AutoDefineElementEventArgs)

    End Sub

    Friend Overridable Sub LLDefineField(ByVal sender As Object, e As AutoDefineElementEventArgs)

    End Sub

    Friend Overridable Sub LLVariableHilfe(ByVal sender As Object, e As VariableHelpTextEventArgs)

    End Sub

    Public Overridable Sub DruckvariablenDefinieren(ByVal E As IVariablenÜbergabe, ByVal DesignModus As Boolean)

    End Sub

    Public Overridable Sub DruckfelderDefinieren(ByVal E As IFelderÜbergabe, ByVal DesignModus As Boolean)

    End Sub

    ''' <summary>
    ''' Nach dem Druck kann eine Nachbearbeitung erfolgen. Für die Basisklasse wird nichts gemacht.
    ''' </summary>
    Friend Overridable Sub AfterPrinting()

        'Basisklasse
    End Sub

    ''' <summary>
    ''' Nach der Vorschau über den Bildschirm kann eine Nachbearbeitung erfolgen. Für die Basisklasse wird nichts gemacht.
    ''' </summary>
    Friend Overridable Sub AfterPreview()
        'Basisklasse
    End Sub

    ''' <summary>
    ''' Nach dem PDF-Export kann eine Nachbearbeitung erfolgen. Für die Basisklasse wird nichts gemacht.
    ''' </summary>
    Friend Overridable Sub AfterPDF()
        'Basisklasse
    End Sub

    Public Sub New(ByVal FormNummer As Integer, ByVal Bezeichnung As String, ByVal Formatdatei As String, ByVal Art As LlProject)
        ' Without a layout number, layout 1 is used.
        Call Me.New(FormNummer, 1, Bezeichnung, Formatdatei, Art)
    End Sub

    ''' <summary>
    ''' Properties only; no database access happens until LoadFormVorgaben or CreateFormulartyp is
    ''' called.
    ''' </summary>
    Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal Bezeichnung As String, ByVal Formatdatei As String, ByVal Art As LlProject)
        Me.FormNummer = FormNummer
        Me.VorlageNr = VorlageNr
        Me.Formatdatei = Formatdatei
        Me.Bezeichnung = Bezeichnung
        Me.Art = Art

    End Sub

    Public Sub CreateFormulartyp(ByVal FormNummer As Integer, ByVal BezeichnungImBaum As String, ByVal Formatdatei As String, ByVal ProjektArt As LlProject)

        Dim TableAdapterDruckformular As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
        Dim tblAuftrag_Formular_Neu As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
        Dim tblAuftrag_Formular_NeuVorgabe As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
        Dim TableAdapterDruckFormulartyp As New Druck_FormulartypenTableAdapter
        Dim tblDruck_Formulartyp As tblDruck_Formulartypen.Druck_FormulartypenDataTable

        Dim cn As New System.Data.SqlClient.SqlConnection(ConnectString)
        cn.Open()

        ' Only layout number 1 is checked and created here, whatever layout the caller later asks
        ' for.
        tblAuftrag_Formular_Neu = TableAdapterDruckformular.GetDataBy(FormNummer, 1)
        ' The row with form number 102 and layout 1 serves as the default; its sender text is
        ' copied into new layout rows.
        tblAuftrag_Formular_NeuVorgabe = TableAdapterDruckformular.GetDataBy(102, 1)
        tblDruck_Formulartyp = TableAdapterDruckFormulartyp.GetDataBy(FormNummer)
        ' The form type row is added only when none exists, so repeated calls do not insert
        ' duplicates.
        If tblDruck_Formulartyp.Rows.Count = 0 Then
            tblDruck_Formulartyp.AddDruck_FormulartypenRow(FormNummer, BezeichnungImBaum, "", False, 0)
            TableAdapterDruckFormulartyp.Update(tblDruck_Formulartyp)
        End If
        ' An existing layout row is never overwritten; only a missing one is inserted.
        If tblAuftrag_Formular_Neu.Rows.Count = 0 Then
            Try

                ' If the default row is missing, Rows(0) throws, and the catch below writes the
                ' fixed sender text instead.
                tblAuftrag_Formular_Neu.AddAuftrag_Formular_NeuRow(1, FormNummer, Formatdatei, "", CType(tblAuftrag_Formular_NeuVorgabe.Rows(0), tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow).Absender.ToString, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 1, "", 2, "", 0, False, False, False, False, 0, "", "", "", "", "", "", "", "", "", "", "", "1.Vorlage", 0, "", "", "")
            Catch exc As Exception
                tblAuftrag_Formular_Neu.AddAuftrag_Formular_NeuRow(1, FormNummer, Formatdatei, "", "Absender-Sichtfenster-Text", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 1, "", 2, "", 0, False, False, False, False, 0, "", "", "", "", "", "", "", "", "", "", "", "1.Vorlage", 0, "", "", "")
            End Try
            TableAdapterDruckformular.Update(tblAuftrag_Formular_Neu)
        End If
    End Sub

    ''' <summary>
    ''' Die Daten zur Formularübergabe werden aus der Datenbank geholt. Vor allem wird das Format-Dokument verwaltet.
    ''' </summary>
    Public Function LoadFormVorgaben()
        ' This overload uses the form and layout number of this instance.
        Return LoadFormVorgaben(FormNummer, VorlageNr)
    End Function

    ''' <summary>
    ''' Die Daten zur Formularübergabe werden aus der Datenbank geholt. Vor allem wird das Format-Dokument verwaltet.
    ''' </summary>
    Public Function LoadFormVorgaben(ByVal FormNummer As RegistrierteDruckvorlagen.DruckFormnummern, ByVal VorlageNr As Integer) As Boolean
        Dim TableAdapterDruckformular As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
        Dim tblAuftrag_Formular_Neu As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
        Dim ert As clsDruckvorlage

        ' The registered template for this form and layout number creates the records, so its
        ' name, layout file and project type go into the database.
        ert = RegistrierteDruckvorlagen.GetDruckvorlage(FormNummer, VorlageNr)
        ' The connect string is passed on so the records are created against the same database.
        ert.ConnectString = ConnectString
        Try
            tblAuftrag_Formular_Neu = TableAdapterDruckformular.GetDataBy(FormNummer, VorlageNr)
            If tblAuftrag_Formular_Neu.Rows.Count = 0 Then
                ert.CreateFormulartyp(ert.FormNummer, ert.Bezeichnung, ert.Formatdatei, ert.Art)
                ' This re-read follows the creation. If the layout number is not 1 and still has
                ' no row, Rows(0) below throws and the method returns False.
                tblAuftrag_Formular_Neu = TableAdapterDruckformular.GetDataBy(FormNummer, VorlageNr)
            End If
            Dim tblRow As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow
            tblRow = TryCast(tblAuftrag_Formular_Neu.Rows(0), tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow)
            ' This replaces the layout file set in the constructor with the stored one, passed
            ' through GetDateinameAllgemein. ParentFormAusdrucke must be set first, or the error
            ' path is taken.
            Formatdatei = ParentFormAusdrucke.ProgVars.GetDateinameAllgemein(tblRow.Formatdatei)
            PDFArchivDatei = tblRow.PDFArchivDatei.ToString
            tblRow = Nothing
            Return True

        Catch exc As Exception
            MsgBox(exc.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Der SQL-Befehl wird ausgeführt und das DataSet wird geliefert.
    ''' </summary>
    ''' <param name="strSQL">Der SQL-Befehl.</param>
    ''' <returns>Das DataSet mit den Daten.</returns>
    Public Function LoadDaten(ByVal strSQL As String) As System.Data.DataSet
        'use objCn to connect to the  database
        Dim objCn As Data.SqlClient.SqlConnection = New Data.SqlClient.SqlConnection()
        Dim SqlAdap As System.Data.SqlClient.SqlDataAdapter
        Dim commSQL As SqlClient.SqlCommand
        Dim dsDaten As New DataSet

        objCn.ConnectionString = ConnectString
        Try
            ' If connecting fails, an empty DataSet is returned. The message appears only with a
            ' debugger attached.
            objCn.Open()
        Catch
            If Diagnostics.Debugger.IsAttached Then
                MsgBox("Fehler beim Verbinden mit der Datenbank - LoadDaten(SQL)")
            End If
            Return dsDaten
        End Try

        commSQL = objCn.CreateCommand
        commSQL.CommandText = strSQL

        SqlAdap = New Data.SqlClient.SqlDataAdapter(commSQL)
        ' Errors in the SQL itself are not caught here and reach the caller.
        SqlAdap.Fill(dsDaten)
        Return dsDaten
    End Function

    ''' <summary>
    ''' Der SQL-Befehl wird ausgeführt und das DataSet wird geliefert.
    ''' </summary>
    ''' <param name="cmd">Der SQL-Befehl.</param>
    ''' <returns>Das DataSet mit den Daten.</returns>
    Public Function LoadDaten(ByVal cmd As SqlClient.SqlCommand) As System.Data.DataSet
        'use objCn to connect to the  database

        If cmd Is Nothing Then
            ' This message also appears when createSQLCommand could not connect and returned
            ' Nothing.
            MsgBox("Keine Daten vorhanden. Aktion wird abgebrochen.")
            Return New DataSet
        End If

        Dim objCn As Data.SqlClient.SqlConnection = New Data.SqlClient.SqlConnection()
        Dim SqlAdap As System.Data.SqlClient.SqlDataAdapter
        Dim dsDaten As New DataSet

        objCn.ConnectionString = ConnectString
        Try
            objCn.Open()
        Catch
            If Diagnostics.Debugger.IsAttached Then
                MsgBox("Fehler beim Verbinden mit der Datenbank - LoadDaten(SQLCommand)")
            End If
            Return dsDaten
        End Try

        ' The adapter works on the connection already set on cmd.
        SqlAdap = New Data.SqlClient.SqlDataAdapter(cmd)
        SqlAdap.Fill(dsDaten)
        Return dsDaten
    End Function

    ''' <summary>
    ''' Kommando zur Datengewinnung aufbauen und übergeben.
    ''' </summary>
    ''' <returns>Das SQL-Kommandoobjekt.</returns>
    Public Function createSQLCommand() As SqlClient.SqlCommand
        'use objCn to connect to the  database
        Dim objCn As Data.SqlClient.SqlConnection = New Data.SqlClient.SqlConnection()
        Dim SqlCmd As System.Data.SqlClient.SqlCommand = New SqlClient.SqlCommand

        objCn.ConnectionString = ConnectString
        Try
            ' Returns Nothing on failure. Otherwise the command is bound to the open connection,
            ' and the caller sets CommandText.
            objCn.Open()
        Catch
            If Diagnostics.Debugger.IsAttached Then
                MsgBox("Fehler beim Verbinden mit der Datenbank - createSQLCommand")
            End If
            Return Nothing
        End Try

        SqlCmd = objCn.CreateCommand
        Return SqlCmd
    End Function


End Class
