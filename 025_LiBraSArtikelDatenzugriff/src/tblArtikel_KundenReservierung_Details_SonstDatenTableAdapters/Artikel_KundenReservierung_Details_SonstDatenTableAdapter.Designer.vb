Namespace tblArtikel_KundenReservierung_Details_SonstDatenTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class Artikel_KundenReservierung_Details_SonstDatenTableAdapter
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
            tableMapping.DataSetTable = "Artikel_KundenReservierung_Details_SonstDaten"
            tableMapping.ColumnMappings.Add("ReservierungVorgangNr", "ReservierungVorgangNr")
            tableMapping.ColumnMappings.Add("ReservierungLfdNr", "ReservierungLfdNr")
            tableMapping.ColumnMappings.Add("Art", "Art")
            tableMapping.ColumnMappings.Add("LfdNr", "LfdNr")
            tableMapping.ColumnMappings.Add("Datum", "Datum")
            tableMapping.ColumnMappings.Add("MAKuerzel", "MAKuerzel")
            tableMapping.ColumnMappings.Add("Bemerkung", "Bemerkung")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Artikel_KundenReservierung_Details_SonstDaten] WHERE (([Reser"& _ 
                "vierungVorgangNr] = @Original_ReservierungVorgangNr) AND ([ReservierungLfdNr] ="& _ 
                " @Original_ReservierungLfdNr) AND ([Art] = @Original_Art) AND ([LfdNr] = @Origin"& _ 
                "al_LfdNr) AND ((@IsNull_Datum = 1 AND [Datum] IS NULL) OR ([Datum] = @Original_D"& _ 
                "atum)) AND ([MAKuerzel] = @Original_MAKuerzel))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReservierungVorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReservierungVorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReservierungLfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReservierungLfdNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Art", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Art", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Datum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Datum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MAKuerzel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MAKuerzel", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Artikel_KundenReservierung_Details_SonstDaten] ([ReservierungV"& _ 
                "organgNr], [ReservierungLfdNr], [Art], [LfdNr], [Datum], [MAKuerzel], [Bemerkun"& _ 
                "g]) VALUES (@ReservierungVorgangNr, @ReservierungLfdNr, @Art, @LfdNr, @Datum, @M"& _ 
                "AKuerzel, @Bemerkung);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ReservierungVorgangNr,"& _ 
                " ReservierungLfdNr, Art, LfdNr, Datum, MAKuerzel, Bemerkung FROM Artikel_Kunden"& _ 
                "Reservierung_Details_SonstDaten WHERE (Art = @Art) AND (LfdNr = @LfdNr) AND (Res"& _ 
                "ervierungLfdNr = @ReservierungLfdNr) AND (ReservierungVorgangNr = @ReservierungV"& _ 
                "organgNr)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReservierungVorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReservierungVorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReservierungLfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReservierungLfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Art", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Art", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Datum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MAKuerzel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MAKuerzel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Artikel_KundenReservierung_Details_SonstDaten] SET [ReservierungVor"& _ 
                "gangNr] = @ReservierungVorgangNr, [ReservierungLfdNr] = @ReservierungLfdNr, [Art"& _ 
                "] = @Art, [LfdNr] = @LfdNr, [Datum] = @Datum, [MAKuerzel] = @MAKuerzel, [Bemerku"& _ 
                "ng] = @Bemerkung WHERE (([ReservierungVorgangNr] = @Original_ReservierungVorgang"& _ 
                "Nr) AND ([ReservierungLfdNr] = @Original_ReservierungLfdNr) AND ([Art] = @Origin"& _ 
                "al_Art) AND ([LfdNr] = @Original_LfdNr) AND ((@IsNull_Datum = 1 AND [Datum] IS NU"& _ 
                "LL) OR ([Datum] = @Original_Datum)) AND ([MAKuerzel] = @Original_MAKuerzel));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""& _ 
                "SELECT ReservierungVorgangNr, ReservierungLfdNr, Art, LfdNr, Datum, MAKuerzel, B"& _ 
                "emerkung FROM Artikel_KundenReservierung_Details_SonstDaten WHERE (Art = @Art) A"& _ 
                "ND (LfdNr = @LfdNr) AND (ReservierungLfdNr = @ReservierungLfdNr) AND (Reservierung"& _ 
                "VorgangNr = @ReservierungVorgangNr)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReservierungVorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReservierungVorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReservierungLfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReservierungLfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Art", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Art", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Datum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MAKuerzel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MAKuerzel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReservierungVorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReservierungVorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReservierungLfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReservierungLfdNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Art", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Art", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Datum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Datum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MAKuerzel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MAKuerzel", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.LiBraSVVAConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(2) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ReservierungVorgangNr, ReservierungLfdNr, Art, LfdNr, Datum, MAKuerzel, B"& _ 
                "emerkung FROM dbo.Artikel_KundenReservierung_Details_SonstDaten"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT ReservierungVorgangNr, ReservierungLfdNr, Art, LfdNr, Datum, MAKuerzel, B"& _ 
                "emerkung FROM dbo.Artikel_KundenReservierung_Details_SonstDaten WHERE Reservieru"& _ 
                "ngVorgangNr=@ReservierungVorgangNr AND ReservierungLfdNr=@ReservierungLfdNr"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReservierungVorgangNr", Global.System.Data.SqlDbType.VarChar, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "ReservierungVorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReservierungLfdNr", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ReservierungLfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT ReservierungVorgangNr, ReservierungLfdNr, Art, LfdNr, Datum, MAKuerzel, B"& _ 
                "emerkung FROM dbo.Artikel_KundenReservierung_Details_SonstDaten WHERE Reservieru"& _ 
                "ngVorgangNr=@ReservierungVorgangNr AND ReservierungLfdNr=@ReservierungLfdNr AND "& _ 
                "Art=@Art"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReservierungVorgangNr", Global.System.Data.SqlDbType.VarChar, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "ReservierungVorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReservierungLfdNr", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ReservierungLfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Art", Global.System.Data.SqlDbType.TinyInt, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Art", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable = New tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByResNr_LfdNr(ByVal dataTable As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable, ByVal ReservierungVorgangNr As String, ByVal ReservierungLfdNr As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (ReservierungVorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReservierungVorgangNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(ReservierungVorgangNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ReservierungLfdNr,Integer)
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
        Public Overloads Overridable Function GetDataByResNr_LfdNr(ByVal ReservierungVorgangNr As String, ByVal ReservierungLfdNr As Integer) As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (ReservierungVorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReservierungVorgangNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(ReservierungVorgangNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ReservierungLfdNr,Integer)
            Dim dataTable As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable = New tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByResNr_LfdNr_Art(ByVal dataTable As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable, ByVal ReservierungVorgangNr As String, ByVal ReservierungLfdNr As Integer, ByVal Art As Byte) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (ReservierungVorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReservierungVorgangNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(ReservierungVorgangNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ReservierungLfdNr,Integer)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Art,Byte)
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
        Public Overloads Overridable Function GetDataByResNr_LfdNr_Art(ByVal ReservierungVorgangNr As String, ByVal ReservierungLfdNr As Integer, ByVal Art As Byte) As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (ReservierungVorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReservierungVorgangNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(ReservierungVorgangNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ReservierungLfdNr,Integer)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Art,Byte)
            Dim dataTable As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable = New tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblArtikel_KundenReservierung_Details_SonstDaten) As Integer
            Return Me.Adapter.Update(dataSet, "Artikel_KundenReservierung_Details_SonstDaten")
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
        Public Overloads Overridable Function Delete(ByVal Original_ReservierungVorgangNr As String, ByVal Original_ReservierungLfdNr As Integer, ByVal Original_Art As Byte, ByVal Original_LfdNr As Integer, ByVal Original_Datum As Global.System.Nullable(Of Date), ByVal Original_MAKuerzel As String) As Integer
            If (Original_ReservierungVorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ReservierungVorgangNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ReservierungVorgangNr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_ReservierungLfdNr,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Art,Byte)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_LfdNr,Integer)
            If (Original_Datum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_Datum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Original_MAKuerzel Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MAKuerzel")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_MAKuerzel,String)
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
        Public Overloads Overridable Function Insert(ByVal ReservierungVorgangNr As String, ByVal ReservierungLfdNr As Integer, ByVal Art As Byte, ByVal LfdNr As Integer, ByVal Datum As Global.System.Nullable(Of Date), ByVal MAKuerzel As String, ByVal Bemerkung As String) As Integer
            If (ReservierungVorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReservierungVorgangNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ReservierungVorgangNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(ReservierungLfdNr,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(Art,Byte)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(LfdNr,Integer)
            If (Datum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Datum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (MAKuerzel Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MAKuerzel")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(MAKuerzel,String)
            End If
            If (Bemerkung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Bemerkung,String)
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
        Public Overloads Overridable Function Update(ByVal ReservierungVorgangNr As String, ByVal ReservierungLfdNr As Integer, ByVal Art As Byte, ByVal LfdNr As Integer, ByVal Datum As Global.System.Nullable(Of Date), ByVal MAKuerzel As String, ByVal Bemerkung As String, ByVal Original_ReservierungVorgangNr As String, ByVal Original_ReservierungLfdNr As Integer, ByVal Original_Art As Byte, ByVal Original_LfdNr As Integer, ByVal Original_Datum As Global.System.Nullable(Of Date), ByVal Original_MAKuerzel As String) As Integer
            If (ReservierungVorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReservierungVorgangNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ReservierungVorgangNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ReservierungLfdNr,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Art,Byte)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(LfdNr,Integer)
            If (Datum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Datum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (MAKuerzel Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MAKuerzel")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(MAKuerzel,String)
            End If
            If (Bemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Bemerkung,String)
            End If
            If (Original_ReservierungVorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ReservierungVorgangNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Original_ReservierungVorgangNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_ReservierungLfdNr,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Original_Art,Byte)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_LfdNr,Integer)
            If (Original_Datum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_Datum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Original_MAKuerzel Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MAKuerzel")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_MAKuerzel,String)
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
        Public Overloads Overridable Function Update(ByVal Datum As Global.System.Nullable(Of Date), ByVal MAKuerzel As String, ByVal Bemerkung As String, ByVal Original_ReservierungVorgangNr As String, ByVal Original_ReservierungLfdNr As Integer, ByVal Original_Art As Byte, ByVal Original_LfdNr As Integer, ByVal Original_Datum As Global.System.Nullable(Of Date), ByVal Original_MAKuerzel As String) As Integer
            Return Me.Update(Original_ReservierungVorgangNr, Original_ReservierungLfdNr, Original_Art, Original_LfdNr, Datum, MAKuerzel, Bemerkung, Original_ReservierungVorgangNr, Original_ReservierungLfdNr, Original_Art, Original_LfdNr, Original_Datum, Original_MAKuerzel)
        End Function
    End Class
    
End Namespace
