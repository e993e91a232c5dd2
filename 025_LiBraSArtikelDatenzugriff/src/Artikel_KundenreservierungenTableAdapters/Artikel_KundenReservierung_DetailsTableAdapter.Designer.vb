Option Strict Off
Option Explicit On

Namespace Artikel_KundenreservierungenTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(True),  _
     Global.System.ComponentModel.DataObjectAttribute(True),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Artikel_KundenReservierung_DetailsTableAdapter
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
            tableMapping.DataSetTable = "Artikel_KundenReservierung_Details"
            tableMapping.ColumnMappings.Add("VorgangNr", "VorgangNr")
            tableMapping.ColumnMappings.Add("LfdNr", "LfdNr")
            tableMapping.ColumnMappings.Add("ArtikelIdent", "ArtikelIdent")
            tableMapping.ColumnMappings.Add("MengeBestellt", "MengeBestellt")
            tableMapping.ColumnMappings.Add("MengeZugewiesen", "MengeZugewiesen")
            tableMapping.ColumnMappings.Add("Best_VorgangNr", "Best_VorgangNr")
            tableMapping.ColumnMappings.Add("Best_WE_VorgangNr", "Best_WE_VorgangNr")
            tableMapping.ColumnMappings.Add("Best_LfdNr", "Best_LfdNr")
            tableMapping.ColumnMappings.Add("VK", "VK")
            tableMapping.ColumnMappings.Add("vormerken", "vormerken")
            tableMapping.ColumnMappings.Add("VerlagBest", "VerlagBest")
            tableMapping.ColumnMappings.Add("BestAbt_Bemerkung", "BestAbt_Bemerkung")
            tableMapping.ColumnMappings.Add("MengeAusLagerGebucht", "MengeAusLagerGebucht")
            tableMapping.ColumnMappings.Add("LagerBuchungsDatum", "LagerBuchungsDatum")
            tableMapping.ColumnMappings.Add("Bemerkung", "Bemerkung")
            tableMapping.ColumnMappings.Add("MengeUrsprünglichBestellt", "MengeUrsprünglichBestellt")
            tableMapping.ColumnMappings.Add("ZugewiesenDatum", "ZugewiesenDatum")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Artikel_KundenReservierung_Details] WHERE (([VorgangNr] = @Ori"& _ 
                "ginal_VorgangNr) AND ([LfdNr] = @Original_LfdNr) AND ((@IsNull_ArtikelIdent = 1 "& _ 
                "AND [ArtikelIdent] IS NULL) OR ([ArtikelIdent] = @Original_ArtikelIdent)) AND (("& _ 
                "@IsNull_MengeBestellt = 1 AND [MengeBestellt] IS NULL) OR ([MengeBestellt] = @Or"& _ 
                "iginal_MengeBestellt)) AND ((@IsNull_MengeZugewiesen = 1 AND [MengeZugewiesen] I"& _ 
                "S NULL) OR ([MengeZugewiesen] = @Original_MengeZugewiesen)) AND ((@IsNull_Best_V"& _ 
                "organgNr = 1 AND [Best_VorgangNr] IS NULL) OR ([Best_VorgangNr] = @Original_Best"& _ 
                "_VorgangNr)) AND ((@IsNull_Best_WE_VorgangNr = 1 AND [Best_WE_VorgangNr] IS NULL"& _ 
                ") OR ([Best_WE_VorgangNr] = @Original_Best_WE_VorgangNr)) AND ((@IsNull_Best_LfdN"& _ 
                "r = 1 AND [Best_LfdNr] IS NULL) OR ([Best_LfdNr] = @Original_Best_LfdNr)) AND (("& _ 
                "@IsNull_VK = 1 AND [VK] IS NULL) OR ([VK] = @Original_VK)) AND ([vormerken] = @O"& _ 
                "riginal_vormerken) AND ([VerlagBest] = @Original_VerlagBest) AND ((@IsNull_Menge"& _ 
                "AusLagerGebucht = 1 AND [MengeAusLagerGebucht] IS NULL) OR ([MengeAusLagerGebuch"& _ 
                "t] = @Original_MengeAusLagerGebucht)) AND ((@IsNull_LagerBuchungsDatum = 1 AND ["& _ 
                "LagerBuchungsDatum] IS NULL) OR ([LagerBuchungsDatum] = @Original_LagerBuchungsD"& _ 
                "atum)) AND ((@IsNull_Bemerkung = 1 AND [Bemerkung] IS NULL) OR ([Bemerkung] = @O"& _ 
                "riginal_Bemerkung)) AND ([MengeUrsprünglichBestellt] = @Original_MengeUrsprünglic"& _ 
                "hBestellt) AND ((@IsNull_ZugewiesenDatum = 1 AND [ZugewiesenDatum] IS NULL) OR (["& _ 
                "ZugewiesenDatum] = @Original_ZugewiesenDatum)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNr", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ArtikelIdent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelIdent", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ArtikelIdent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelIdent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MengeBestellt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeBestellt", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeBestellt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeBestellt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MengeZugewiesen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeZugewiesen", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeZugewiesen", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeZugewiesen", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Best_VorgangNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_VorgangNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Best_VorgangNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_VorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Best_WE_VorgangNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_WE_VorgangNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Best_WE_VorgangNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_WE_VorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Best_LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_LfdNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Best_LfdNr", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_LfdNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VK", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_vormerken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "vormerken", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VerlagBest", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerlagBest", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MengeAusLagerGebucht", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAusLagerGebucht", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeAusLagerGebucht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAusLagerGebucht", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LagerBuchungsDatum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LagerBuchungsDatum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LagerBuchungsDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LagerBuchungsDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Bemerkung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Bemerkung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeUrsprünglichBestellt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeUrsprünglichBestellt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ZugewiesenDatum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZugewiesenDatum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ZugewiesenDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZugewiesenDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Artikel_KundenReservierung_Details] ([VorgangNr], [LfdNr], [Art"& _ 
                "ikelIdent], [MengeBestellt], [MengeZugewiesen], [Best_VorgangNr], [Best_WE_Vorga"& _ 
                "ngNr], [Best_LfdNr], [VK], [vormerken], [VerlagBest], [BestAbt_Bemerkung], [Meng"& _ 
                "eAusLagerGebucht], [LagerBuchungsDatum], [Bemerkung], [MengeUrsprünglichBestellt"& _ 
                "], [ZugewiesenDatum]) VALUES (@VorgangNr, @LfdNr, @ArtikelIdent, @MengeBestellt,"& _ 
                " @MengeZugewiesen, @Best_VorgangNr, @Best_WE_VorgangNr, @Best_LfdNr, @VK, @vormer"& _ 
                "ken, @VerlagBest, @BestAbt_Bemerkung, @MengeAusLagerGebucht, @LagerBuchungsDatum"& _ 
                ", @Bemerkung, @MengeUrsprünglichBestellt, @ZugewiesenDatum);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT VorgangNr, LfdNr, "& _ 
                "ArtikelIdent, MengeBestellt, MengeZugewiesen, Best_VorgangNr, Best_WE_VorgangNr,"& _ 
                " Best_LfdNr, VK, vormerken, VerlagBest, BestAbt_Bemerkung, MengeAusLagerGebucht,"& _ 
                " LagerBuchungsDatum, Bemerkung, MengeUrsprünglichBestellt, ZugewiesenDatum FROM "& _ 
                "Artikel_KundenReservierung_Details WHERE (LfdNr = @LfdNr) AND (VorgangNr = @Vorg"& _ 
                "angNr)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNr", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelIdent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelIdent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeBestellt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeBestellt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeZugewiesen", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeZugewiesen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Best_VorgangNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Best_WE_VorgangNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_WE_VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Best_LfdNr", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_LfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@vormerken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "vormerken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerlagBest", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerlagBest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestAbt_Bemerkung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestAbt_Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeAusLagerGebucht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAusLagerGebucht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LagerBuchungsDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LagerBuchungsDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeUrsprünglichBestellt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeUrsprünglichBestellt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZugewiesenDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZugewiesenDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Artikel_KundenReservierung_Details] SET [VorgangNr] = @VorgangNr, ["& _ 
                "LfdNr] = @LfdNr, [ArtikelIdent] = @ArtikelIdent, [MengeBestellt] = @MengeBestell"& _ 
                "t, [MengeZugewiesen] = @MengeZugewiesen, [Best_VorgangNr] = @Best_VorgangNr, [Be"& _ 
                "st_WE_VorgangNr] = @Best_WE_VorgangNr, [Best_LfdNr] = @Best_LfdNr, [VK] = @VK, ["& _ 
                "vormerken] = @vormerken, [VerlagBest] = @VerlagBest, [BestAbt_Bemerkung] = @Best"& _ 
                "Abt_Bemerkung, [MengeAusLagerGebucht] = @MengeAusLagerGebucht, [LagerBuchungsDat"& _ 
                "um] = @LagerBuchungsDatum, [Bemerkung] = @Bemerkung, [MengeUrsprünglichBestellt]"& _ 
                " = @MengeUrsprünglichBestellt, [ZugewiesenDatum] = @ZugewiesenDatum WHERE (([Vorg"& _ 
                "angNr] = @Original_VorgangNr) AND ([LfdNr] = @Original_LfdNr) AND ((@IsNull_Artik"& _ 
                "elIdent = 1 AND [ArtikelIdent] IS NULL) OR ([ArtikelIdent] = @Original_ArtikelId"& _ 
                "ent)) AND ((@IsNull_MengeBestellt = 1 AND [MengeBestellt] IS NULL) OR ([MengeBes"& _ 
                "tellt] = @Original_MengeBestellt)) AND ((@IsNull_MengeZugewiesen = 1 AND [MengeZ"& _ 
                "ugewiesen] IS NULL) OR ([MengeZugewiesen] = @Original_MengeZugewiesen)) AND ((@I"& _ 
                "sNull_Best_VorgangNr = 1 AND [Best_VorgangNr] IS NULL) OR ([Best_VorgangNr] = @Or"& _ 
                "iginal_Best_VorgangNr)) AND ((@IsNull_Best_WE_VorgangNr = 1 AND [Best_WE_VorgangN"& _ 
                "r] IS NULL) OR ([Best_WE_VorgangNr] = @Original_Best_WE_VorgangNr)) AND ((@IsNul"& _ 
                "l_Best_LfdNr = 1 AND [Best_LfdNr] IS NULL) OR ([Best_LfdNr] = @Original_Best_LfdN"& _ 
                "r)) AND ((@IsNull_VK = 1 AND [VK] IS NULL) OR ([VK] = @Original_VK)) AND ([vormer"& _ 
                "ken] = @Original_vormerken) AND ([VerlagBest] = @Original_VerlagBest) AND ((@IsNu"& _ 
                "ll_MengeAusLagerGebucht = 1 AND [MengeAusLagerGebucht] IS NULL) OR ([MengeAusLage"& _ 
                "rGebucht] = @Original_MengeAusLagerGebucht)) AND ((@IsNull_LagerBuchungsDatum = "& _ 
                "1 AND [LagerBuchungsDatum] IS NULL) OR ([LagerBuchungsDatum] = @Original_LagerBu"& _ 
                "chungsDatum)) AND ((@IsNull_Bemerkung = 1 AND [Bemerkung] IS NULL) OR ([Bemerkun"& _ 
                "g] = @Original_Bemerkung)) AND ([MengeUrsprünglichBestellt] = @Original_MengeUrsp"& _ 
                "rünglichBestellt) AND ((@IsNull_ZugewiesenDatum = 1 AND [ZugewiesenDatum] IS NUL"& _ 
                "L) OR ([ZugewiesenDatum] = @Original_ZugewiesenDatum)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT VorgangNr, LfdN"& _ 
                "r, ArtikelIdent, MengeBestellt, MengeZugewiesen, Best_VorgangNr, Best_WE_Vorgang"& _ 
                "Nr, Best_LfdNr, VK, vormerken, VerlagBest, BestAbt_Bemerkung, MengeAusLagerGebuc"& _ 
                "ht, LagerBuchungsDatum, Bemerkung, MengeUrsprünglichBestellt, ZugewiesenDatum FR"& _ 
                "OM Artikel_KundenReservierung_Details WHERE (LfdNr = @LfdNr) AND (VorgangNr = @V"& _ 
                "organgNr)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNr", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelIdent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelIdent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeBestellt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeBestellt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeZugewiesen", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeZugewiesen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Best_VorgangNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Best_WE_VorgangNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_WE_VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Best_LfdNr", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_LfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@vormerken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "vormerken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerlagBest", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerlagBest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestAbt_Bemerkung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestAbt_Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeAusLagerGebucht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAusLagerGebucht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LagerBuchungsDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LagerBuchungsDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeUrsprünglichBestellt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeUrsprünglichBestellt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZugewiesenDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZugewiesenDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNr", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ArtikelIdent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelIdent", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ArtikelIdent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelIdent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MengeBestellt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeBestellt", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeBestellt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeBestellt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MengeZugewiesen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeZugewiesen", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeZugewiesen", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeZugewiesen", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Best_VorgangNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_VorgangNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Best_VorgangNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_VorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Best_WE_VorgangNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_WE_VorgangNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Best_WE_VorgangNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_WE_VorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Best_LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_LfdNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Best_LfdNr", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Best_LfdNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VK", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_vormerken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "vormerken", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VerlagBest", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerlagBest", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MengeAusLagerGebucht", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAusLagerGebucht", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeAusLagerGebucht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAusLagerGebucht", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LagerBuchungsDatum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LagerBuchungsDatum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LagerBuchungsDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LagerBuchungsDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Bemerkung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Bemerkung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeUrsprünglichBestellt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeUrsprünglichBestellt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ZugewiesenDatum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZugewiesenDatum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ZugewiesenDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZugewiesenDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.LiBraS.Artikel.Datenzugriff.My.MySettings.Default.LiBraSVVAConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(1) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT VorgangNr, LfdNr, ArtikelIdent, MengeBestellt, MengeZugewiesen, Best_Vorgan"& _ 
                "gNr, Best_WE_VorgangNr, Best_LfdNr, VK, vormerken, VerlagBest, BestAbt_Bemerkung,"& _ 
                " MengeAusLagerGebucht, LagerBuchungsDatum, Bemerkung, MengeUrsprünglichBestellt,"& _ 
                " ZugewiesenDatum FROM dbo.Artikel_KundenReservierung_Details"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT VorgangNr, LfdNr, ArtikelIdent, MengeBestellt, MengeZugewiesen, Best_Vorgan"& _ 
                "gNr, Best_WE_VorgangNr, Best_LfdNr, VK, vormerken, VerlagBest, BestAbt_Bemerkung,"& _ 
                " MengeAusLagerGebucht, LagerBuchungsDatum, Bemerkung, MengeUrsprünglichBestellt,"& _ 
                " ZugewiesenDatum FROM dbo.Artikel_KundenReservierung_Details WHERE Artikelident="& _ 
                "@Artikelident"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Artikelident", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelIdent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Artikel_Kundenreservierungen.Artikel_KundenReservierung_DetailsDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As Artikel_Kundenreservierungen.Artikel_KundenReservierung_DetailsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As Artikel_Kundenreservierungen.Artikel_KundenReservierung_DetailsDataTable = New Artikel_Kundenreservierungen.Artikel_KundenReservierung_DetailsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByArtikelident(ByVal dataTable As Artikel_Kundenreservierungen.Artikel_KundenReservierung_DetailsDataTable, ByVal Artikelident As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (Artikelident.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Artikelident.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function GetDataByArtikelident(ByVal Artikelident As Global.System.Nullable(Of Integer)) As Artikel_Kundenreservierungen.Artikel_KundenReservierung_DetailsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (Artikelident.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Artikelident.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Artikel_Kundenreservierungen.Artikel_KundenReservierung_DetailsDataTable = New Artikel_Kundenreservierungen.Artikel_KundenReservierung_DetailsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As Artikel_Kundenreservierungen.Artikel_KundenReservierung_DetailsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As Artikel_Kundenreservierungen) As Integer
            Return Me.Adapter.Update(dataSet, "Artikel_KundenReservierung_Details")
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
        Public Overloads Overridable Function Delete( _
                    ByVal Original_VorgangNr As String,  _
                    ByVal Original_LfdNr As Short,  _
                    ByVal Original_ArtikelIdent As Global.System.Nullable(Of Integer),  _
                    ByVal Original_MengeBestellt As Global.System.Nullable(Of Double),  _
                    ByVal Original_MengeZugewiesen As Global.System.Nullable(Of Double),  _
                    ByVal Original_Best_VorgangNr As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Best_WE_VorgangNr As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Best_LfdNr As Global.System.Nullable(Of Short),  _
                    ByVal Original_VK As Global.System.Nullable(Of Double),  _
                    ByVal Original_vormerken As Boolean,  _
                    ByVal Original_VerlagBest As Boolean,  _
                    ByVal Original_MengeAusLagerGebucht As Global.System.Nullable(Of Double),  _
                    ByVal Original_LagerBuchungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal Original_Bemerkung As String,  _
                    ByVal Original_MengeUrsprünglichBestellt As Double,  _
                    ByVal Original_ZugewiesenDatum As Global.System.Nullable(Of Date)) As Integer
            If (Original_VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_VorgangNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_VorgangNr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_LfdNr,Short)
            If (Original_ArtikelIdent.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_ArtikelIdent.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Original_MengeBestellt.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_MengeBestellt.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Original_MengeZugewiesen.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_MengeZugewiesen.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Original_Best_VorgangNr.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Best_VorgangNr.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Original_Best_WE_VorgangNr.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Best_WE_VorgangNr.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Original_Best_LfdNr.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Best_LfdNr.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Original_VK.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_VK.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_vormerken,Boolean)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_VerlagBest,Boolean)
            If (Original_MengeAusLagerGebucht.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_MengeAusLagerGebucht.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Original_LagerBuchungsDatum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_LagerBuchungsDatum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Original_Bemerkung Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_Bemerkung,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_MengeUrsprünglichBestellt,Double)
            If (Original_ZugewiesenDatum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_ZugewiesenDatum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Insert( _
                    ByVal VorgangNr As String,  _
                    ByVal LfdNr As Short,  _
                    ByVal ArtikelIdent As Global.System.Nullable(Of Integer),  _
                    ByVal MengeBestellt As Global.System.Nullable(Of Double),  _
                    ByVal MengeZugewiesen As Global.System.Nullable(Of Double),  _
                    ByVal Best_VorgangNr As Global.System.Nullable(Of Integer),  _
                    ByVal Best_WE_VorgangNr As Global.System.Nullable(Of Integer),  _
                    ByVal Best_LfdNr As Global.System.Nullable(Of Short),  _
                    ByVal VK As Global.System.Nullable(Of Double),  _
                    ByVal vormerken As Boolean,  _
                    ByVal VerlagBest As Boolean,  _
                    ByVal BestAbt_Bemerkung As String,  _
                    ByVal MengeAusLagerGebucht As Global.System.Nullable(Of Double),  _
                    ByVal LagerBuchungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal Bemerkung As String,  _
                    ByVal MengeUrsprünglichBestellt As Double,  _
                    ByVal ZugewiesenDatum As Global.System.Nullable(Of Date)) As Integer
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(VorgangNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(LfdNr,Short)
            If (ArtikelIdent.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(ArtikelIdent.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (MengeBestellt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(MengeBestellt.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (MengeZugewiesen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(MengeZugewiesen.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Best_VorgangNr.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Best_VorgangNr.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Best_WE_VorgangNr.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Best_WE_VorgangNr.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Best_LfdNr.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Best_LfdNr.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (VK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(VK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(vormerken,Boolean)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(VerlagBest,Boolean)
            If (BestAbt_Bemerkung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(BestAbt_Bemerkung,String)
            End If
            If (MengeAusLagerGebucht.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(MengeAusLagerGebucht.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (LagerBuchungsDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(LagerBuchungsDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Bemerkung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Bemerkung,String)
            End If
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(MengeUrsprünglichBestellt,Double)
            If (ZugewiesenDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(ZugewiesenDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Update( _
                    ByVal VorgangNr As String,  _
                    ByVal LfdNr As Short,  _
                    ByVal ArtikelIdent As Global.System.Nullable(Of Integer),  _
                    ByVal MengeBestellt As Global.System.Nullable(Of Double),  _
                    ByVal MengeZugewiesen As Global.System.Nullable(Of Double),  _
                    ByVal Best_VorgangNr As Global.System.Nullable(Of Integer),  _
                    ByVal Best_WE_VorgangNr As Global.System.Nullable(Of Integer),  _
                    ByVal Best_LfdNr As Global.System.Nullable(Of Short),  _
                    ByVal VK As Global.System.Nullable(Of Double),  _
                    ByVal vormerken As Boolean,  _
                    ByVal VerlagBest As Boolean,  _
                    ByVal BestAbt_Bemerkung As String,  _
                    ByVal MengeAusLagerGebucht As Global.System.Nullable(Of Double),  _
                    ByVal LagerBuchungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal Bemerkung As String,  _
                    ByVal MengeUrsprünglichBestellt As Double,  _
                    ByVal ZugewiesenDatum As Global.System.Nullable(Of Date),  _
                    ByVal Original_VorgangNr As String,  _
                    ByVal Original_LfdNr As Short,  _
                    ByVal Original_ArtikelIdent As Global.System.Nullable(Of Integer),  _
                    ByVal Original_MengeBestellt As Global.System.Nullable(Of Double),  _
                    ByVal Original_MengeZugewiesen As Global.System.Nullable(Of Double),  _
                    ByVal Original_Best_VorgangNr As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Best_WE_VorgangNr As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Best_LfdNr As Global.System.Nullable(Of Short),  _
                    ByVal Original_VK As Global.System.Nullable(Of Double),  _
                    ByVal Original_vormerken As Boolean,  _
                    ByVal Original_VerlagBest As Boolean,  _
                    ByVal Original_MengeAusLagerGebucht As Global.System.Nullable(Of Double),  _
                    ByVal Original_LagerBuchungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal Original_Bemerkung As String,  _
                    ByVal Original_MengeUrsprünglichBestellt As Double,  _
                    ByVal Original_ZugewiesenDatum As Global.System.Nullable(Of Date)) As Integer
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(VorgangNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(LfdNr,Short)
            If (ArtikelIdent.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(ArtikelIdent.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (MengeBestellt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(MengeBestellt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (MengeZugewiesen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(MengeZugewiesen.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Best_VorgangNr.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Best_VorgangNr.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Best_WE_VorgangNr.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Best_WE_VorgangNr.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Best_LfdNr.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Best_LfdNr.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (VK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(VK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(vormerken,Boolean)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(VerlagBest,Boolean)
            If (BestAbt_Bemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(BestAbt_Bemerkung,String)
            End If
            If (MengeAusLagerGebucht.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(MengeAusLagerGebucht.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (LagerBuchungsDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(LagerBuchungsDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Bemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Bemerkung,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(MengeUrsprünglichBestellt,Double)
            If (ZugewiesenDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(ZugewiesenDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Original_VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_VorgangNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_VorgangNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_LfdNr,Short)
            If (Original_ArtikelIdent.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_ArtikelIdent.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Original_MengeBestellt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_MengeBestellt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Original_MengeZugewiesen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_MengeZugewiesen.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Original_Best_VorgangNr.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_Best_VorgangNr.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Original_Best_WE_VorgangNr.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_Best_WE_VorgangNr.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Original_Best_LfdNr.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_Best_LfdNr.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Original_VK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_VK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_vormerken,Boolean)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_VerlagBest,Boolean)
            If (Original_MengeAusLagerGebucht.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_MengeAusLagerGebucht.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (Original_LagerBuchungsDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_LagerBuchungsDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (Original_Bemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_Bemerkung,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_MengeUrsprünglichBestellt,Double)
            If (Original_ZugewiesenDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_ZugewiesenDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Update( _
                    ByVal ArtikelIdent As Global.System.Nullable(Of Integer),  _
                    ByVal MengeBestellt As Global.System.Nullable(Of Double),  _
                    ByVal MengeZugewiesen As Global.System.Nullable(Of Double),  _
                    ByVal Best_VorgangNr As Global.System.Nullable(Of Integer),  _
                    ByVal Best_WE_VorgangNr As Global.System.Nullable(Of Integer),  _
                    ByVal Best_LfdNr As Global.System.Nullable(Of Short),  _
                    ByVal VK As Global.System.Nullable(Of Double),  _
                    ByVal vormerken As Boolean,  _
                    ByVal VerlagBest As Boolean,  _
                    ByVal BestAbt_Bemerkung As String,  _
                    ByVal MengeAusLagerGebucht As Global.System.Nullable(Of Double),  _
                    ByVal LagerBuchungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal Bemerkung As String,  _
                    ByVal MengeUrsprünglichBestellt As Double,  _
                    ByVal ZugewiesenDatum As Global.System.Nullable(Of Date),  _
                    ByVal Original_VorgangNr As String,  _
                    ByVal Original_LfdNr As Short,  _
                    ByVal Original_ArtikelIdent As Global.System.Nullable(Of Integer),  _
                    ByVal Original_MengeBestellt As Global.System.Nullable(Of Double),  _
                    ByVal Original_MengeZugewiesen As Global.System.Nullable(Of Double),  _
                    ByVal Original_Best_VorgangNr As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Best_WE_VorgangNr As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Best_LfdNr As Global.System.Nullable(Of Short),  _
                    ByVal Original_VK As Global.System.Nullable(Of Double),  _
                    ByVal Original_vormerken As Boolean,  _
                    ByVal Original_VerlagBest As Boolean,  _
                    ByVal Original_MengeAusLagerGebucht As Global.System.Nullable(Of Double),  _
                    ByVal Original_LagerBuchungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal Original_Bemerkung As String,  _
                    ByVal Original_MengeUrsprünglichBestellt As Double,  _
                    ByVal Original_ZugewiesenDatum As Global.System.Nullable(Of Date)) As Integer
            Return Me.Update(Original_VorgangNr, Original_LfdNr, ArtikelIdent, MengeBestellt, MengeZugewiesen, Best_VorgangNr, Best_WE_VorgangNr, Best_LfdNr, VK, vormerken, VerlagBest, BestAbt_Bemerkung, MengeAusLagerGebucht, LagerBuchungsDatum, Bemerkung, MengeUrsprünglichBestellt, ZugewiesenDatum, Original_VorgangNr, Original_LfdNr, Original_ArtikelIdent, Original_MengeBestellt, Original_MengeZugewiesen, Original_Best_VorgangNr, Original_Best_WE_VorgangNr, Original_Best_LfdNr, Original_VK, Original_vormerken, Original_VerlagBest, Original_MengeAusLagerGebucht, Original_LagerBuchungsDatum, Original_Bemerkung, Original_MengeUrsprünglichBestellt, Original_ZugewiesenDatum)
        End Function
    End Class
    
End Namespace
