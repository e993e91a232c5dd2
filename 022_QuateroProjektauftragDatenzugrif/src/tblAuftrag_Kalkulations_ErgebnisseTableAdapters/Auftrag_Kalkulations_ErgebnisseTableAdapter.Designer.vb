Option Strict Off
Option Explicit On

Namespace tblAuftrag_Kalkulations_ErgebnisseTableAdapters
    
    Partial Public Class Auftrag_Kalkulations_ErgebnisseTableAdapter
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
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(2) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT AuftragNr, SonstKey, Status, MengeAusAufmaß, Netto_Material, Netto_Lohn, N" &
                "etto_Sonder, Aufschlag_Material, Aufschlag_Lohn, Aufschlag_Sonder, Zuschlag_Mat" &
                "erial, Zuschlag_Lohn, Zuschlag_Sonder, Zuschlag_MaterialEK, Zuschlag_LohnEK, Zu" &
                "schlag_SonderEK, Abschlag_Material, Abschlag_Lohn, Abschlag_Sonder, Abschlag_Ma" &
                "terialEK, Abschlag_LohnEK, Abschlag_SonderEK, Auslösung, GemeinkostenProz, LohnG" &
                "ebKostenProz, LohnSelbstkostenProStd, Aufschlag_MaterialEK, Aufschlag_SonderEK, " &
                "GeldZuschlag, GeldAbschlag, MaterialNetto_FIX, MatAufschlag_FIX, MatZuschlag_FIX" &
                ", MatAbschlag_FIX, MatAufschlagEK_FIX, MatZuschlagEK_FIX, MatAbschlagEK_FIX, Loh" &
                "nMinAnzahl_FIX, LohnStdAnzahl_FIX, LohnStdBetragSumme_FIX, LohnZuschlagSumme_FIX" &
                ", LohnAbschlagSumme_FIX, LohnZuschlagSummeEK_FIX, LohnAbschlagSummeEK_FIX, LohnN" &
                "ettoBetrag_FIX, MontageProMinSumme_FIX, OhneKalk_FIX, OhneKalkAufschlag_FIX, Ohn" &
                "eKalkZuschlag_FIX, OhneKalkAbschlag_FIX, OhneKalkAufschlagEK_FIX, OhneKalkZuschl" &
                "agEK_FIX, OhneKalkAbschlagEK_FIX, MaterialAufschlagsMulti_FIX, Leih_Netto, Leih_" &
                "Brutto, Leih_Aufschlag, Leih_Zuschlag, Leih_Abschlag, DB, DB_Std, LohnStdBetrag," &
                " MontageKostenProMin, AnzahlLohnMinuten, AnzahlLohnStd, LohnNettoBetrag, SonderB" &
                "etrag, KalkMaterial, Gemeinkosten, LohnGebKosten, Endbetrag_Netto, Endbetrag_Bru" &
                "tto, KalkDatum, Benutzer FROM dbo.Auftrag_Kalkulations_Ergebnisse"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT AuftragNr, SonstKey, Status, MengeAusAufmaß, Netto_Material, Netto_Lohn, N" &
                "etto_Sonder, Aufschlag_Material, Aufschlag_Lohn, Aufschlag_Sonder, Zuschlag_Mat" &
                "erial, Zuschlag_Lohn, Zuschlag_Sonder, Zuschlag_MaterialEK, Zuschlag_LohnEK, Zu" &
                "schlag_SonderEK, Abschlag_Material, Abschlag_Lohn, Abschlag_Sonder, Abschlag_Ma" &
                "terialEK, Abschlag_LohnEK, Abschlag_SonderEK, Auslösung, GemeinkostenProz, LohnG" &
                "ebKostenProz, LohnSelbstkostenProStd, Aufschlag_MaterialEK, Aufschlag_SonderEK, " &
                "GeldZuschlag, GeldAbschlag, MaterialNetto_FIX, MatAufschlag_FIX, MatZuschlag_FIX" &
                ", MatAbschlag_FIX, MatAufschlagEK_FIX, MatZuschlagEK_FIX, MatAbschlagEK_FIX, Loh" &
                "nMinAnzahl_FIX, LohnStdAnzahl_FIX, LohnStdBetragSumme_FIX, LohnZuschlagSumme_FIX" &
                ", LohnAbschlagSumme_FIX, LohnZuschlagSummeEK_FIX, LohnAbschlagSummeEK_FIX, LohnN" &
                "ettoBetrag_FIX, MontageProMinSumme_FIX, OhneKalk_FIX, OhneKalkAufschlag_FIX, Ohn" &
                "eKalkZuschlag_FIX, OhneKalkAbschlag_FIX, OhneKalkAufschlagEK_FIX, OhneKalkZuschl" &
                "agEK_FIX, OhneKalkAbschlagEK_FIX, MaterialAufschlagsMulti_FIX, Leih_Netto, Leih_" &
                "Brutto, Leih_Aufschlag, Leih_Zuschlag, Leih_Abschlag, DB, DB_Std, LohnStdBetrag," &
                " MontageKostenProMin, AnzahlLohnMinuten, AnzahlLohnStd, LohnNettoBetrag, SonderB" &
                "etrag, KalkMaterial, Gemeinkosten, LohnGebKosten, Endbetrag_Netto, Endbetrag_Bru" &
                "tto, KalkDatum, Benutzer FROM dbo.Auftrag_Kalkulations_Ergebnisse" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE AuftragNr=@AuftragNr AND Status=@AuftragStatus AND MengeAusAufmaß=@Men" &
                "geAusAufmaß"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeAusAufmaß", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAusAufmaß", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT AuftragNr, SonstKey, Status, MengeAusAufmaß, Netto_Material, Netto_Lohn, N" &
                "etto_Sonder, Aufschlag_Material, Aufschlag_Lohn, Aufschlag_Sonder, Zuschlag_Mat" &
                "erial, Zuschlag_Lohn, Zuschlag_Sonder, Zuschlag_MaterialEK, Zuschlag_LohnEK, Zu" &
                "schlag_SonderEK, Abschlag_Material, Abschlag_Lohn, Abschlag_Sonder, Abschlag_Ma" &
                "terialEK, Abschlag_LohnEK, Abschlag_SonderEK, Auslösung, GemeinkostenProz, LohnG" &
                "ebKostenProz, LohnSelbstkostenProStd, Aufschlag_MaterialEK, Aufschlag_SonderEK, " &
                "GeldZuschlag, GeldAbschlag, MaterialNetto_FIX, MatAufschlag_FIX, MatZuschlag_FIX" &
                ", MatAbschlag_FIX, MatAufschlagEK_FIX, MatZuschlagEK_FIX, MatAbschlagEK_FIX, Loh" &
                "nMinAnzahl_FIX, LohnStdAnzahl_FIX, LohnStdBetragSumme_FIX, LohnZuschlagSumme_FIX" &
                ", LohnAbschlagSumme_FIX, LohnZuschlagSummeEK_FIX, LohnAbschlagSummeEK_FIX, LohnN" &
                "ettoBetrag_FIX, MontageProMinSumme_FIX, OhneKalk_FIX, OhneKalkAufschlag_FIX, Ohn" &
                "eKalkZuschlag_FIX, OhneKalkAbschlag_FIX, OhneKalkAufschlagEK_FIX, OhneKalkZuschl" &
                "agEK_FIX, OhneKalkAbschlagEK_FIX, MaterialAufschlagsMulti_FIX, Leih_Netto, Leih_" &
                "Brutto, Leih_Aufschlag, Leih_Zuschlag, Leih_Abschlag, DB, DB_Std, LohnStdBetrag," &
                " MontageKostenProMin, AnzahlLohnMinuten, AnzahlLohnStd, LohnNettoBetrag, SonderB" &
                "etrag, KalkMaterial, Gemeinkosten, LohnGebKosten, Endbetrag_Netto, Endbetrag_Bru" &
                "tto, KalkDatum, Benutzer FROM dbo.Auftrag_Kalkulations_Ergebnisse" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE AuftragNr=@AuftragNr AND Status=@AuftragStatus AND SonstKey=@SonstKey" &
                " AND MengeAusAufmaß=@MengeAusAufmaß"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeAusAufmaß", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAusAufmaß", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overridable Overloads Function Fill(ByVal dataTable As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable) As Integer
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
        Public Overridable Overloads Function GetData() As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable = New tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByAuftragNrAuftragStatusMengeAus(ByVal dataTable As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable, ByVal AuftragNr As String, ByVal AuftragStatus As Short, ByVal MengeAusAufmaß As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(AuftragStatus,Short)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(MengeAusAufmaß,Boolean)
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
        Public Overridable Overloads Function GetDataByAuftragNrAuftragStatusMengeAus(ByVal AuftragNr As String, ByVal AuftragStatus As Short, ByVal MengeAusAufmaß As Boolean) As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(AuftragStatus,Short)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(MengeAusAufmaß,Boolean)
            Dim dataTable As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable = New tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByAuftragNrAuftragStatusSonstKeyMengeAus(ByVal dataTable As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable, ByVal AuftragNr As String, ByVal AuftragStatus As Short, ByVal SonstKey As String, ByVal MengeAusAufmaß As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(AuftragStatus,Short)
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(SonstKey,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(MengeAusAufmaß,Boolean)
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
        Public Overridable Overloads Function GetDataByAuftragNrAuftragStatusSonstKeyMengeAus(ByVal AuftragNr As String, ByVal AuftragStatus As Short, ByVal SonstKey As String, ByVal MengeAusAufmaß As Boolean) As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(AuftragStatus,Short)
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(SonstKey,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(MengeAusAufmaß,Boolean)
            Dim dataTable As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable = New tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overridable Overloads Function Update(ByVal dataTable As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overridable Overloads Function Update(ByVal dataSet As tblAuftrag_Kalkulations_Ergebnisse) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_Kalkulations_Ergebnisse")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overridable Overloads Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overridable Overloads Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overridable Overloads Function Delete(ByVal Original_AuftragNr As String, ByVal Original_SonstKey As String, ByVal Original_Status As Short, ByVal Original_MengeAusAufmaß As Boolean) As Integer
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_AuftragNr,String)
            End If
            If (Original_SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SonstKey")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_SonstKey,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Status,Short)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_MengeAusAufmaß,Boolean)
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
