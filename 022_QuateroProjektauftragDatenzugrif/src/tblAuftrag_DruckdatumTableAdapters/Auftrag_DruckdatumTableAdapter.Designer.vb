Option Strict Off
Option Explicit On

Namespace tblAuftrag_DruckdatumTableAdapters
	
	'''<summary>
	'''Represents the connection and commands used to retrieve and save data.
	'''</summary>
	<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 Global.System.ComponentModel.ToolboxItem(true),  _
	 Global.System.ComponentModel.DataObjectAttribute(true),  _
	 Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
	 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
	Public Class Auftrag_DruckdatumTableAdapter
		Inherits Global.System.ComponentModel.Component
		
		Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
		
		Private _connection As Global.System.Data.SqlClient.SqlConnection
		
		Private _transaction As Global.System.Data.SqlClient.SqlTransaction
		
		Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
		
		Private _clearBeforeFill As Boolean
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public Sub New()
			MyBase.New
			Me.ClearBeforeFill = true
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
			Get
				If (Me._adapter Is Nothing) Then
					Me.InitAdapter
				End If
				Return Me._adapter
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
			Get
				If (Me._connection Is Nothing) Then
					Me.InitConnection
				End If
				Return Me._connection
			End Get
			Set
				Me._connection = value
				If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
					Me.Adapter.InsertCommand.Connection = value
				End If
				If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
					Me.Adapter.DeleteCommand.Connection = value
				End If
				If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
					Me.Adapter.UpdateCommand.Connection = value
				End If
				Dim i As Integer = 0
				Do While (i < Me.CommandCollection.Length)
					If (Not (Me.CommandCollection(i)) Is Nothing) Then
						CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
					End If
					i = (i + 1)
				Loop
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
			Get
				Return Me._transaction
			End Get
			Set
				Me._transaction = value
				Dim i As Integer = 0
				Do While (i < Me.CommandCollection.Length)
					Me.CommandCollection(i).Transaction = Me._transaction
					i = (i + 1)
				Loop
				If ((Not (Me.Adapter) Is Nothing)  _
							AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
					Me.Adapter.DeleteCommand.Transaction = Me._transaction
				End If
				If ((Not (Me.Adapter) Is Nothing)  _
							AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
					Me.Adapter.InsertCommand.Transaction = Me._transaction
				End If
				If ((Not (Me.Adapter) Is Nothing)  _
							AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
					Me.Adapter.UpdateCommand.Transaction = Me._transaction
				End If
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
			Get
				If (Me._commandCollection Is Nothing) Then
					Me.InitCommandCollection
				End If
				Return Me._commandCollection
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public Property ClearBeforeFill() As Boolean
			Get
				Return Me._clearBeforeFill
			End Get
			Set
				Me._clearBeforeFill = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Private Sub InitAdapter()
			Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
			Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
			tableMapping.SourceTable = "Table"
			tableMapping.DataSetTable = "Auftrag_Druckdatum"
			tableMapping.ColumnMappings.Add("AuftragNr", "AuftragNr")
			tableMapping.ColumnMappings.Add("Status", "Status")
			tableMapping.ColumnMappings.Add("Nummer", "Nummer")
			tableMapping.ColumnMappings.Add("DruckDatum", "DruckDatum")
			tableMapping.ColumnMappings.Add("MengeAus", "MengeAus")
			Me._adapter.TableMappings.Add(tableMapping)
			Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
			Me._adapter.DeleteCommand.Connection = Me.Connection
			Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Auftrag_Druckdatum] WHERE (([AuftragNr] = @Original_AuftragNr"& _ 
                ") AND ([Status] = @Original_Status) AND ([Nummer] = @Original_Nummer) AND ((@Is"& _ 
                "Null_DruckDatum = 1 AND [DruckDatum] IS NULL) OR ([DruckDatum] = @Original_Druck"& _ 
                "Datum)) AND ((@IsNull_MengeAus = 1 AND [MengeAus] IS NULL) OR ([MengeAus] = @Ori"& _ 
                "ginal_MengeAus)))"
			Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
			Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
			Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Status", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
			Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Nummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
			Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DruckDatum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckDatum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
			Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DruckDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
			Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MengeAus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAus", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
			Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeAus", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
			Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
			Me._adapter.InsertCommand.Connection = Me.Connection
			Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Auftrag_Druckdatum] ([AuftragNr], [Status], [Nummer], [DruckDa"& _ 
                "tum], [MengeAus]) VALUES (@AuftragNr, @Status, @Nummer, @DruckDatum, @MengeAus);"& _ 
                vbCrLf & "SELECT AuftragNr, Status, Nummer, DruckDatum, MengeAus FROM Auftrag_Druckda"& _ 
                "tum WHERE (AuftragNr = @AuftragNr) AND (Nummer = @Nummer) AND (Status = @Status)"
			Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
			Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DruckDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeAus", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
			Me._adapter.UpdateCommand.Connection = Me.Connection
			Me._adapter.UpdateCommand.CommandText = "UPDATE       Auftrag_Druckdatum"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SET                AuftragNr"& _ 
                " = @AuftragNr, Status = @Status, Nummer = @Nummer, DruckDatum = @DruckDatum, Men"& _ 
                "geAus = @MengeAus"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (AuftragNr = @Orig"& _ 
                "inal_AuftragNr) AND (Status = @Original_Status) AND (@Original_Status = 30 OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                   "& _ 
                "      @Original_Status = 40 OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         @Orig"& _ 
                "inal_Status = 70) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         (AuftragNr = @Ori"& _ 
                "ginal_AuftragNr) AND (Status = @Original_Status) AND (Nummer = @Original_Nummer"& _ 
                ");  "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr, Status, Nummer, DruckDatum, MengeAus FR"& _ 
                "OM Auftrag_Druckdatum WHERE (AuftragNr = @AuftragNr) AND (Nummer = @Nummer) AND "& _ 
                "(Status = @Status)"
			Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
			Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DruckDatum", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeAus", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
			Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Status", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
			Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Nummer", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Private Sub InitConnection()
			Me._connection = New Global.System.Data.SqlClient.SqlConnection()
			Me._connection.ConnectionString = Global.Quatero.Projektauftrag.Datenzugriff.My.MySettings.Default.DBConnect
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Private Sub InitCommandCollection()
			Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(4) {}
			Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
			Me._commandCollection(0).Connection = Me.Connection
			Me._commandCollection(0).CommandText = "SELECT AuftragNr, Status, Nummer, DruckDatum, MengeAus FROM dbo.Auftrag_Druckdatu"& _ 
                "m"
			Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
			Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
			Me._commandCollection(1).Connection = Me.Connection
			Me._commandCollection(1).CommandText = "SELECT AuftragNr, Status, Nummer, DruckDatum, MengeAus FROM dbo.Auftrag_Druckdatu"& _ 
                "m WHERE AuftragNr=@AuftragNr AND Status=@Status AND Nummer=@Nummer"
			Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
			Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
			Me._commandCollection(2).Connection = Me.Connection
			Me._commandCollection(2).CommandText = "SELECT AuftragNr, Status, Nummer, DruckDatum, MengeAus FROM dbo.Auftrag_Druckdatu"& _ 
                "m WHERE AuftragNr=@AuftragNr ORDER BY DruckDatum"
			Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
			Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
			Me._commandCollection(3).Connection = Me.Connection
			Me._commandCollection(3).CommandText = "SELECT AuftragNr, Status, Nummer, DruckDatum, MengeAus FROM dbo.Auftrag_Druckdatu"& _ 
                "m WHERE AuftragNr=@AuftragNr AND Status=@AuftragStatus"
			Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
			Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
			Me._commandCollection(4).Connection = Me.Connection
			Me._commandCollection(4).CommandText = "SELECT AuftragNr, Status, Nummer, DruckDatum, MengeAus FROM dbo.Auftrag_Druckdatu"& _ 
                "m WHERE AuftragNr=@AuftragNr AND Status=@Status AND Nummer=@Nummer"
			Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
			Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
			Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
		 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
		Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable) As Integer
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
		Public Overloads Overridable Function GetData() As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable
			Me.Adapter.SelectCommand = Me.CommandCollection(0)
			Dim dataTable As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable = New tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable()
			Me.Adapter.Fill(dataTable)
			Return dataTable
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
		 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
		Public Overloads Overridable Function FillBy(ByVal dataTable As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable, ByVal AuftragNr As String, ByVal Status As Integer, ByVal Nummer As String) As Integer
			Me.Adapter.SelectCommand = Me.CommandCollection(1)
			If (AuftragNr Is Nothing) Then
				Throw New Global.System.ArgumentNullException("AuftragNr")
			Else
				Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
			End If
			Me.Adapter.SelectCommand.Parameters(1).Value = CType(Status,Integer)
			If (Nummer Is Nothing) Then
				Throw New Global.System.ArgumentNullException("Nummer")
			Else
				Me.Adapter.SelectCommand.Parameters(2).Value = CType(Nummer,String)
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
		Public Overloads Overridable Function GetDataBy(ByVal AuftragNr As String, ByVal Status As Integer, ByVal Nummer As String) As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable
			Me.Adapter.SelectCommand = Me.CommandCollection(1)
			If (AuftragNr Is Nothing) Then
				Throw New Global.System.ArgumentNullException("AuftragNr")
			Else
				Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
			End If
			Me.Adapter.SelectCommand.Parameters(1).Value = CType(Status,Integer)
			If (Nummer Is Nothing) Then
				Throw New Global.System.ArgumentNullException("Nummer")
			Else
				Me.Adapter.SelectCommand.Parameters(2).Value = CType(Nummer,String)
			End If
			Dim dataTable As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable = New tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable()
			Me.Adapter.Fill(dataTable)
			Return dataTable
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
		 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
		Public Overloads Overridable Function FillByAuftragNr(ByVal dataTable As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable, ByVal AuftragNr As String) As Integer
			Me.Adapter.SelectCommand = Me.CommandCollection(2)
			If (AuftragNr Is Nothing) Then
				Throw New Global.System.ArgumentNullException("AuftragNr")
			Else
				Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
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
		Public Overloads Overridable Function GetDataByAuftragNr(ByVal AuftragNr As String) As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable
			Me.Adapter.SelectCommand = Me.CommandCollection(2)
			If (AuftragNr Is Nothing) Then
				Throw New Global.System.ArgumentNullException("AuftragNr")
			Else
				Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
			End If
			Dim dataTable As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable = New tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable()
			Me.Adapter.Fill(dataTable)
			Return dataTable
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
		 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
		Public Overloads Overridable Function FillByAuftragNr_AuftragStatus(ByVal dataTable As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable, ByVal AuftragNr As String, ByVal AuftragStatus As Integer) As Integer
			Me.Adapter.SelectCommand = Me.CommandCollection(3)
			If (AuftragNr Is Nothing) Then
				Throw New Global.System.ArgumentNullException("AuftragNr")
			Else
				Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
			End If
			Me.Adapter.SelectCommand.Parameters(1).Value = CType(AuftragStatus,Integer)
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
		Public Overloads Overridable Function GetDataByAuftragNr_AuftragStatus(ByVal AuftragNr As String, ByVal AuftragStatus As Integer) As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable
			Me.Adapter.SelectCommand = Me.CommandCollection(3)
			If (AuftragNr Is Nothing) Then
				Throw New Global.System.ArgumentNullException("AuftragNr")
			Else
				Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
			End If
			Me.Adapter.SelectCommand.Parameters(1).Value = CType(AuftragStatus,Integer)
			Dim dataTable As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable = New tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable()
			Me.Adapter.Fill(dataTable)
			Return dataTable
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
		 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
		Public Overloads Overridable Function FillByAuftragNr_Status_Nummer(ByVal dataTable As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable, ByVal AuftragNr As String, ByVal Status As Integer, ByVal Nummer As String) As Integer
			Me.Adapter.SelectCommand = Me.CommandCollection(4)
			If (AuftragNr Is Nothing) Then
				Throw New Global.System.ArgumentNullException("AuftragNr")
			Else
				Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
			End If
			Me.Adapter.SelectCommand.Parameters(1).Value = CType(Status,Integer)
			If (Nummer Is Nothing) Then
				Throw New Global.System.ArgumentNullException("Nummer")
			Else
				Me.Adapter.SelectCommand.Parameters(2).Value = CType(Nummer,String)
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
		Public Overloads Overridable Function GetDataByAuftragNr_Status_Nummer(ByVal AuftragNr As String, ByVal Status As Integer, ByVal Nummer As String) As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable
			Me.Adapter.SelectCommand = Me.CommandCollection(4)
			If (AuftragNr Is Nothing) Then
				Throw New Global.System.ArgumentNullException("AuftragNr")
			Else
				Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
			End If
			Me.Adapter.SelectCommand.Parameters(1).Value = CType(Status,Integer)
			If (Nummer Is Nothing) Then
				Throw New Global.System.ArgumentNullException("Nummer")
			Else
				Me.Adapter.SelectCommand.Parameters(2).Value = CType(Nummer,String)
			End If
			Dim dataTable As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable = New tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable()
			Me.Adapter.Fill(dataTable)
			Return dataTable
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
		 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
		Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable) As Integer
			Return Me.Adapter.Update(dataTable)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
		 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
		Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Druckdatum) As Integer
			Return Me.Adapter.Update(dataSet, "Auftrag_Druckdatum")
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
		Public Overloads Overridable Function Delete(ByVal Original_AuftragNr As String, ByVal Original_Status As Integer, ByVal Original_Nummer As String, ByVal Original_DruckDatum As Global.System.Nullable(Of Date), ByVal Original_MengeAus As Global.System.Nullable(Of Short)) As Integer
			If (Original_AuftragNr Is Nothing) Then
				Throw New Global.System.ArgumentNullException("Original_AuftragNr")
			Else
				Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_AuftragNr,String)
			End If
			Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Status,Integer)
			If (Original_Nummer Is Nothing) Then
				Throw New Global.System.ArgumentNullException("Original_Nummer")
			Else
				Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Nummer,String)
			End If
			If (Original_DruckDatum.HasValue = true) Then
				Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
				Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_DruckDatum.Value,Date)
			Else
				Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
				Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
			End If
			If (Original_MengeAus.HasValue = true) Then
				Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
				Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_MengeAus.Value,Short)
			Else
				Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
				Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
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
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
		 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
		Public Overloads Overridable Function Insert(ByVal AuftragNr As String, ByVal Status As Integer, ByVal Nummer As String, ByVal DruckDatum As Global.System.Nullable(Of Date), ByVal MengeAus As Global.System.Nullable(Of Short)) As Integer
			If (AuftragNr Is Nothing) Then
				Throw New Global.System.ArgumentNullException("AuftragNr")
			Else
				Me.Adapter.InsertCommand.Parameters(0).Value = CType(AuftragNr,String)
			End If
			Me.Adapter.InsertCommand.Parameters(1).Value = CType(Status,Integer)
			If (Nummer Is Nothing) Then
				Throw New Global.System.ArgumentNullException("Nummer")
			Else
				Me.Adapter.InsertCommand.Parameters(2).Value = CType(Nummer,String)
			End If
			If (DruckDatum.HasValue = true) Then
				Me.Adapter.InsertCommand.Parameters(3).Value = CType(DruckDatum.Value,Date)
			Else
				Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
			End If
			If (MengeAus.HasValue = true) Then
				Me.Adapter.InsertCommand.Parameters(4).Value = CType(MengeAus.Value,Short)
			Else
				Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
			End If
			Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
			If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
						<> Global.System.Data.ConnectionState.Open) Then
				Me.Adapter.InsertCommand.Connection.Open
			End If
			Try 
				Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
				Return returnValue
			Finally
				If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
					Me.Adapter.InsertCommand.Connection.Close
				End If
			End Try
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
		 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
		Public Overloads Overridable Function Update(ByVal AuftragNr As String, ByVal Status As Integer, ByVal Nummer As String, ByVal DruckDatum As Global.System.Nullable(Of Date), ByVal MengeAus As Global.System.Nullable(Of Short), ByVal Original_AuftragNr As String, ByVal Original_Status As Integer, ByVal Original_Nummer As String) As Integer
			If (AuftragNr Is Nothing) Then
				Throw New Global.System.ArgumentNullException("AuftragNr")
			Else
				Me.Adapter.UpdateCommand.Parameters(0).Value = CType(AuftragNr,String)
			End If
			Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Status,Integer)
			If (Nummer Is Nothing) Then
				Throw New Global.System.ArgumentNullException("Nummer")
			Else
				Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Nummer,String)
			End If
			If (DruckDatum.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(3).Value = CType(DruckDatum.Value,Date)
			Else
				Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
			End If
			If (MengeAus.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(4).Value = CType(MengeAus.Value,Short)
			Else
				Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
			End If
			If (Original_AuftragNr Is Nothing) Then
				Throw New Global.System.ArgumentNullException("Original_AuftragNr")
			Else
				Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Original_AuftragNr,String)
			End If
			Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Original_Status,Integer)
			If (Original_Nummer Is Nothing) Then
				Throw New Global.System.ArgumentNullException("Original_Nummer")
			Else
				Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Original_Nummer,String)
			End If
			Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
			If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
						<> Global.System.Data.ConnectionState.Open) Then
				Me.Adapter.UpdateCommand.Connection.Open
			End If
			Try 
				Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
				Return returnValue
			Finally
				If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
					Me.Adapter.UpdateCommand.Connection.Close
				End If
			End Try
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
		 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
		Public Overloads Overridable Function Update(ByVal DruckDatum As Global.System.Nullable(Of Date), ByVal MengeAus As Global.System.Nullable(Of Short), ByVal Original_AuftragNr As String, ByVal Original_Status As Integer, ByVal Original_Nummer As String) As Integer
			Return Me.Update(Original_AuftragNr, Original_Status, Original_Nummer, DruckDatum, MengeAus, Original_AuftragNr, Original_Status, Original_Nummer)
		End Function
		
		Public Sub New(ByVal Con As Global.System.Data.SqlClient.SqlConnection)
			MyBase.New
			Me.Connection = Con
		End Sub
	End Class
	
End Namespace
