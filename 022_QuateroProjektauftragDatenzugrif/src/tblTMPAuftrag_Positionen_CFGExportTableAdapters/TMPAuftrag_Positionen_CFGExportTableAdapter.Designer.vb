Option Strict Off
Option Explicit On

Namespace tblTMPAuftrag_Positionen_CFGExportTableAdapters
    
    Partial Public Class TMPAuftrag_Positionen_CFGExportTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(1) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ProgID, ID, AuftragNr, LfdZaehler, LfdNummer, UB, AUSNR, ZZ3, ZZ4, MENGE, E"& _ 
                "INHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, " & _ 
                "GP, Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSAR" & _ 
                "T2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3" & _ 
                ", KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, EPAUFGL, ZUSCHLAG, WIEVOR," & _ 
                " KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, H" & _ 
                "KZ, LohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, Lohng"& _ 
                "ebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAu" & _ 
                "fmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag," & _ 
                " StundenAnzahl, ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr," & _ 
                " BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLohn, PaketMenge, ZuschlagAufLohn" & _ 
                "MatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler, BisLfdZaehler, Kennung, Z" & _ 
                "uschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Materi" & _ 
                "al, Zu_Lohn, OZ, RechnungNummer, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, KalkI" & _ 
                "stOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMe" & _ 
                "nge, HatUnterPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu" & _ 
                "_Material_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmark" & _ 
                "e, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID FROM dbo.TMPAuftrag_Posi" & _ 
                "tionen_CFGExport"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT ProgID, ID, AuftragNr, LfdZaehler, LfdNummer, UB, AUSNR, ZZ3, ZZ4, MENGE, E"& _ 
                "INHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, " & _ 
                "GP, Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSAR" & _ 
                "T2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3" & _ 
                ", KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, EPAUFGL, ZUSCHLAG, WIEVOR," & _ 
                " KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, H" & _ 
                "KZ, LohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, Lohng"& _ 
                "ebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAu" & _ 
                "fmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag," & _ 
                " StundenAnzahl, ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr," & _ 
                " BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLohn, PaketMenge, ZuschlagAufLohn" & _ 
                "MatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler, BisLfdZaehler, Kennung, Z" & _ 
                "uschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Materi" & _ 
                "al, Zu_Lohn, OZ, RechnungNummer, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, KalkI" & _ 
                "stOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMe" & _ 
                "nge, HatUnterPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu" & _ 
                "_Material_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmark" & _ 
                "e, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID FROM dbo.TMPAuftrag_Posi" & _ 
                "tionen_CFGExport" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "W"& _ 
                "HERE ProgID=@ProgID"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblTMPAuftrag_Positionen_CFGExport.TMPAuftrag_Positionen_CFGExportDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As tblTMPAuftrag_Positionen_CFGExport.TMPAuftrag_Positionen_CFGExportDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblTMPAuftrag_Positionen_CFGExport.TMPAuftrag_Positionen_CFGExportDataTable = New tblTMPAuftrag_Positionen_CFGExport.TMPAuftrag_Positionen_CFGExportDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByProgID(ByVal dataTable As tblTMPAuftrag_Positionen_CFGExport.TMPAuftrag_Positionen_CFGExportDataTable, ByVal ProgID As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByProgID(ByVal ProgID As String) As tblTMPAuftrag_Positionen_CFGExport.TMPAuftrag_Positionen_CFGExportDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            Dim dataTable As tblTMPAuftrag_Positionen_CFGExport.TMPAuftrag_Positionen_CFGExportDataTable = New tblTMPAuftrag_Positionen_CFGExport.TMPAuftrag_Positionen_CFGExportDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblTMPAuftrag_Positionen_CFGExport.TMPAuftrag_Positionen_CFGExportDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblTMPAuftrag_Positionen_CFGExport) As Integer
            Return Me.Adapter.Update(dataSet, "TMPAuftrag_Positionen_CFGExport")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_ProgID As String, ByVal Original_ID As Integer, ByVal Original_Zeitmarke() As Byte) As Integer
            If (Original_ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProgID")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ProgID,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_ID,Integer)
            If (Original_Zeitmarke Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Zeitmarke")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Zeitmarke,Byte())
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
