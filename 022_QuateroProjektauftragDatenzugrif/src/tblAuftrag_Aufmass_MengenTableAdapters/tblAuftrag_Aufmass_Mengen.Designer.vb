Namespace tblAuftrag_Aufmass_MengenTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Auftrag_Aufmaß_MengenTableAdapter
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
            tableMapping.DataSetTable = "Auftrag_Aufmaß_Mengen"
            tableMapping.ColumnMappings.Add("Aufmaß_Mengen_AuftragNr", "Aufmaß_Mengen_AuftragNr")
            tableMapping.ColumnMappings.Add("BlattNr", "BlattNr")
            tableMapping.ColumnMappings.Add("Auftrag_Position_AuftragNr", "Auftrag_Position_AuftragNr")
            tableMapping.ColumnMappings.Add("Position_LfdZaehler", "Position_LfdZaehler")
            tableMapping.ColumnMappings.Add("Menge", "Menge")
            tableMapping.ColumnMappings.Add("BerechnungsFeld", "BerechnungsFeld")
            tableMapping.ColumnMappings.Add("SortKey", "SortKey")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM Auftrag_Aufmaß_Mengen"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (Aufmaß_Mengen_AuftragNr = @Original_Aufmaß_Mengen_AuftragNr) AND " &
                "(BlattNr = @Original_BlattNr) AND (Position_LfdZaehler = @Original_Position_LfdZ"& _ 
                "aehler)"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Aufmaß_Mengen_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufmaß_Mengen_AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BlattNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Position_LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Position_LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Auftrag_Aufmaß_Mengen] ([Aufmaß_Mengen_AuftragNr], [BlattNr], ["& _ 
                "Auftrag_Position_AuftragNr], [Position_LfdZaehler], [Menge], [BerechnungsFeld], "& _ 
                "[SortKey]) VALUES (@Aufmaß_Mengen_AuftragNr, @BlattNr, @Auftrag_Position_Auftrag"& _ 
                "Nr, @Position_LfdZaehler, @Menge, @BerechnungsFeld, @SortKey);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Aufmaß_Mengen_Auf"& _ 
                "tragNr, BlattNr, Auftrag_Position_AuftragNr, Position_LfdZaehler, Menge, Berechnu"& _ 
                "ngsFeld, SortKey FROM Auftrag_Aufmaß_Mengen WHERE (Aufmaß_Mengen_AuftragNr = @Aufmaß_Mengen_AuftragNr)"& _ 
                " AND (BlattNr = @BlattNr) AND (Position_LfdZaehler = @Position_LfdZaehler)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aufmaß_Mengen_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufmaß_Mengen_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BlattNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Auftrag_Position_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Auftrag_Position_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Position_LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Position_LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BerechnungsFeld", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BerechnungsFeld", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SortKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Auftrag_Aufmaß_Mengen] SET [Aufmaß_Mengen_AuftragNr] = @Aufmaß_Meng"& _ 
                "en_AuftragNr, [BlattNr] = @BlattNr, [Auftrag_Position_AuftragNr] = @Auftrag_Posi"& _ 
                "tion_AuftragNr, [Position_LfdZaehler] = @Position_LfdZaehler, [Menge] = @Menge,"& _ 
                " [BerechnungsFeld] = @BerechnungsFeld, [SortKey] = @SortKey WHERE (([Aufmaß_Meng"& _ 
                "en_AuftragNr] = @Original_Aufmaß_Mengen_AuftragNr) AND ([BlattNr] = @Original_Bl"& _ 
                "attNr) AND ((@IsNull_Auftrag_Position_AuftragNr = 1 AND [Auftrag_Position_Auftrag"& _ 
                "Nr] IS NULL) OR ([Auftrag_Position_AuftragNr] = @Original_Auftrag_Position_Auftr"& _ 
                "agNr)) AND ([Position_LfdZaehler] = @Original_Position_LfdZaehler) AND ((@IsNull"& _ 
                "_Menge = 1 AND [Menge] IS NULL) OR ([Menge] = @Original_Menge)) AND ((@IsNull_Sor"& _ 
                "tKey = 1 AND [SortKey] IS NULL) OR ([SortKey] = @Original_SortKey)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Aufmaß_"& _ 
                "Mengen_AuftragNr, BlattNr, Auftrag_Position_AuftragNr, Position_LfdZaehler, Meng"& _ 
                "e, BerechnungsFeld, SortKey FROM Auftrag_Aufmaß_Mengen WHERE (Aufmaß_Mengen_Auft"& _ 
                "ragNr = @Aufmaß_Mengen_AuftragNr) AND (BlattNr = @BlattNr) AND (Position_LfdZaeh"& _ 
                "ler = @Position_LfdZaehler)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aufmaß_Mengen_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufmaß_Mengen_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BlattNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Auftrag_Position_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Auftrag_Position_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Position_LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Position_LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BerechnungsFeld", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BerechnungsFeld", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SortKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Aufmaß_Mengen_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufmaß_Mengen_AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BlattNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Auftrag_Position_AuftragNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Auftrag_Position_AuftragNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Auftrag_Position_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Auftrag_Position_AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Position_LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Position_LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Menge", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SortKey", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortKey", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SortKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortKey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(4) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT Aufmaß_Mengen_AuftragNr, BlattNr, Auftrag_Position_AuftragNr, Position_Lfd"& _ 
                "Zaehler, Menge, BerechnungsFeld, SortKey FROM dbo.Auftrag_Aufmaß_Mengen"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT Aufmaß_Mengen_AuftragNr, BlattNr, Auftrag_Position_AuftragNr, Position_Lfd"& _ 
                "Zaehler, Menge, BerechnungsFeld, SortKey FROM dbo.Auftrag_Aufmaß_Mengen WHERE Au"& _ 
                "fmaß_Mengen_AuftragNr=@AuftragNr ORDER BY BlattNr"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufmaß_Mengen_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT        Auftrag_Aufmaß_Mengen.Aufmaß_Mengen_AuftragNr, Auftrag_Aufmaß_Me"& _ 
                "ngen.BlattNr, Auftrag_Aufmaß_Mengen.Auftrag_Position_AuftragNr, Auftrag_Aufmaß_M"& _ 
                "engen.Position_LfdZaehler, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Auftrag_Aufmaß_Mengen.Menge, Auftr"& _ 
                "ag_Aufmaß_Mengen.BerechnungsFeld, Auftrag_Aufmaß_Mengen.SortKey"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Auftra"& _ 
                "g_Aufmaß_Mengen INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Auftrag_Positionen ON Auftrag_Aufmaß_Me"& _ 
                "ngen.Aufmaß_Mengen_AuftragNr = Auftrag_Positionen.AuftragNr AND Auftrag_Aufmaß_Me"& _ 
                "ngen.Position_LfdZaehler = Auftrag_Positionen.LfdZaehler"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (Auftrag_Aufmaß_Mengen"& _ 
                ".Aufmaß_Mengen_AuftragNr = @AuftragNr) AND (Auftrag_Aufmaß_Mengen.BlattNr = @Blat"& _ 
                "tNr)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY Auftrag_Positionen.LfdNummer"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufmaß_Mengen_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BlattNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT Aufmaß_Mengen_AuftragNr, BlattNr, Auftrag_Position_AuftragNr, Position_Lfd"& _ 
                "Zaehler, Menge, BerechnungsFeld, SortKey FROM dbo.Auftrag_Aufmaß_Mengen WHERE Au"& _ 
                "fmaß_Mengen_AuftragNr=@AuftragNr AND (@VonBlattNr='' OR BlattNr >= @VonBlattNr) AND (@BisBlatt"& _ 
                "Nr='' OR BlattNr<=@BisBlattNr)"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufmaß_Mengen_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonBlattNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisBlattNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT Aufmaß_Mengen_AuftragNr, BlattNr, Auftrag_Position_AuftragNr, Position_Lfd"& _ 
                "Zaehler, Menge, BerechnungsFeld, SortKey FROM dbo.Auftrag_Aufmaß_Mengen WHERE Au"& _ 
                "fmaß_Mengen_AuftragNr=@AuftragNr AND BlattNr=@BlattNr AND  Position_LfdZaehler=@LfdZaehler"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufmaß_Mengen_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BlattNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Position_LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable = New tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNr(ByVal dataTable As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable, ByVal AuftragNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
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
        Public Overloads Overridable Function GetDataByAuftragNr(ByVal AuftragNr As String) As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Dim dataTable As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable = New tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNrBlattNr(ByVal dataTable As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable, ByVal AuftragNr As String, ByVal BlattNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (BlattNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BlattNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(BlattNr,String)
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
        Public Overloads Overridable Function GetDataByAuftragNrBlattNr(ByVal AuftragNr As String, ByVal BlattNr As String) As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (BlattNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BlattNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(BlattNr,String)
            End If
            Dim dataTable As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable = New tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNrVonBisBlattNr(ByVal dataTable As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable, ByVal AuftragNr As String, ByVal VonBlattNr As String, ByVal BisBlattNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (VonBlattNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VonBlattNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(VonBlattNr,String)
            End If
            If (BisBlattNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BisBlattNr")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(BisBlattNr,String)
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
        Public Overloads Overridable Function GetDataByAuftragNrVonBisBlattNr(ByVal AuftragNr As String, ByVal VonBlattNr As String, ByVal BisBlattNr As String) As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (VonBlattNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VonBlattNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(VonBlattNr,String)
            End If
            If (BisBlattNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BisBlattNr")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(BisBlattNr,String)
            End If
            Dim dataTable As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable = New tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByPK(ByVal dataTable As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable, ByVal AuftragNr As String, ByVal BlattNr As String, ByVal LfdZaehler As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (BlattNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BlattNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(BlattNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(LfdZaehler,Integer)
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
        Public Overloads Overridable Function GetDataByPK(ByVal AuftragNr As String, ByVal BlattNr As String, ByVal LfdZaehler As Integer) As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (BlattNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BlattNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(BlattNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(LfdZaehler,Integer)
            Dim dataTable As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable = New tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Aufmass_Mengen) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_Aufmaß_Mengen")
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
        Public Overloads Overridable Function Delete(ByVal Original_Aufmaß_Mengen_AuftragNr As String, ByVal Original_BlattNr As String, ByVal Original_Position_LfdZaehler As Integer) As Integer
            If (Original_Aufmaß_Mengen_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Aufmaß_Mengen_AuftragNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_Aufmaß_Mengen_AuftragNr,String)
            End If
            If (Original_BlattNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BlattNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_BlattNr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Position_LfdZaehler,Integer)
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
        Public Overloads Overridable Function Insert(ByVal Aufmaß_Mengen_AuftragNr As String, ByVal BlattNr As String, ByVal Auftrag_Position_AuftragNr As String, ByVal Position_LfdZaehler As Integer, ByVal Menge As Global.System.Nullable(Of Double), ByVal BerechnungsFeld As String, ByVal SortKey As String) As Integer
            If (Aufmaß_Mengen_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Aufmaß_Mengen_AuftragNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Aufmaß_Mengen_AuftragNr,String)
            End If
            If (BlattNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BlattNr")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(BlattNr,String)
            End If
            If (Auftrag_Position_AuftragNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Auftrag_Position_AuftragNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(Position_LfdZaehler,Integer)
            If (Menge.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Menge.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (BerechnungsFeld Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(BerechnungsFeld,String)
            End If
            If (SortKey Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(SortKey,String)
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
        Public Overloads Overridable Function Update(ByVal Aufmaß_Mengen_AuftragNr As String, ByVal BlattNr As String, ByVal Auftrag_Position_AuftragNr As String, ByVal Position_LfdZaehler As Integer, ByVal Menge As Global.System.Nullable(Of Double), ByVal BerechnungsFeld As String, ByVal SortKey As String, ByVal Original_Aufmaß_Mengen_AuftragNr As String, ByVal Original_BlattNr As String, ByVal Original_Auftrag_Position_AuftragNr As String, ByVal Original_Position_LfdZaehler As Integer, ByVal Original_Menge As Global.System.Nullable(Of Double), ByVal Original_SortKey As String) As Integer
            If (Aufmaß_Mengen_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Aufmaß_Mengen_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Aufmaß_Mengen_AuftragNr,String)
            End If
            If (BlattNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BlattNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(BlattNr,String)
            End If
            If (Auftrag_Position_AuftragNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Auftrag_Position_AuftragNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Position_LfdZaehler,Integer)
            If (Menge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Menge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (BerechnungsFeld Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(BerechnungsFeld,String)
            End If
            If (SortKey Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(SortKey,String)
            End If
            If (Original_Aufmaß_Mengen_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Aufmaß_Mengen_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Original_Aufmaß_Mengen_AuftragNr,String)
            End If
            If (Original_BlattNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BlattNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_BlattNr,String)
            End If
            If (Original_Auftrag_Position_AuftragNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_Auftrag_Position_AuftragNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_Position_LfdZaehler,Integer)
            If (Original_Menge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_Menge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Original_SortKey Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_SortKey,String)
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
        Public Overloads Overridable Function Update(ByVal Auftrag_Position_AuftragNr As String, ByVal Menge As Global.System.Nullable(Of Double), ByVal BerechnungsFeld As String, ByVal SortKey As String, ByVal Original_Aufmaß_Mengen_AuftragNr As String, ByVal Original_BlattNr As String, ByVal Original_Auftrag_Position_AuftragNr As String, ByVal Original_Position_LfdZaehler As Integer, ByVal Original_Menge As Global.System.Nullable(Of Double), ByVal Original_SortKey As String) As Integer
            Return Me.Update(Original_Aufmaß_Mengen_AuftragNr, Original_BlattNr, Auftrag_Position_AuftragNr, Original_Position_LfdZaehler, Menge, BerechnungsFeld, SortKey, Original_Aufmaß_Mengen_AuftragNr, Original_BlattNr, Original_Auftrag_Position_AuftragNr, Original_Position_LfdZaehler, Original_Menge, Original_SortKey)
        End Function
        
        Public Sub New(ByVal Con As Global.System.Data.SqlClient.SqlConnection)
            MyBase.New
            Me.Connection = Con
        End Sub
        
    End Class
    
End Namespace
