Option Strict Off
Option Explicit On

Namespace tblHeizungslabel_KopfTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Heizungslabel_KopfTableAdapter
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
            tableMapping.DataSetTable = "Heizungslabel_Kopf"
            tableMapping.ColumnMappings.Add("HeizungslabelID", "HeizungslabelID")
            tableMapping.ColumnMappings.Add("ProgID", "ProgID")
            tableMapping.ColumnMappings.Add("SessionID", "SessionID")
            tableMapping.ColumnMappings.Add("Herkunft", "Herkunft")
            tableMapping.ColumnMappings.Add("VorgangNr", "VorgangNr")
            tableMapping.ColumnMappings.Add("VorgangStatus", "VorgangStatus")
            tableMapping.ColumnMappings.Add("Sonstkey", "Sonstkey")
            tableMapping.ColumnMappings.Add("Anlagenfunktion", "Anlagenfunktion")
            tableMapping.ColumnMappings.Add("Anlagentyp", "Anlagentyp")
            tableMapping.ColumnMappings.Add("Lastprofil", "Lastprofil")
            tableMapping.ColumnMappings.Add("Einbausituation", "Einbausituation")
            tableMapping.ColumnMappings.Add("Solarverwendung", "Solarverwendung")
            tableMapping.ColumnMappings.Add("LieferantVerbundanlage", "LieferantVerbundanlage")
            tableMapping.ColumnMappings.Add("Gesendet", "Gesendet")
            tableMapping.ColumnMappings.Add("Empfangen", "Empfangen")
            tableMapping.ColumnMappings.Add("verarbeitet", "verarbeitet")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Heizungslabel_Kopf] WHERE (([HeizungslabelID] = @Original_Heizungsl"& _ 
                "abelID) AND ([ProgID] = @Original_ProgID) AND ((@IsNull_SessionID = 1 AND [Sess"& _ 
                "ionID] IS NULL) OR ([SessionID] = @Original_SessionID)) AND ([Herkunft] = @Origi"& _ 
                "nal_Herkunft) AND ([VorgangNr] = @Original_VorgangNr) AND ([VorgangStatus] = @Or"& _ 
                "iginal_VorgangStatus) AND ((@IsNull_Sonstkey = 1 AND [Sonstkey] IS NULL) OR ([So"& _ 
                "nstkey] = @Original_Sonstkey)) AND ([Anlagenfunktion] = @Original_Anlagenfunktion"& _ 
                ") AND ([Anlagentyp] = @Original_Anlagentyp) AND ([Lastprofil] = @Original_Lastpr"& _ 
                "ofil) AND ([Einbausituation] = @Original_Einbausituation) AND ([Solarverwendung]"& _ 
                " = @Original_Solarverwendung) AND ((@IsNull_LieferantVerbundanlage = 1 AND [Lief"& _ 
                "erantVerbundanlage] IS NULL) OR ([LieferantVerbundanlage] = @Original_LieferantV"& _ 
                "erbundanlage)) AND ((@IsNull_Gesendet = 1 AND [Gesendet] IS NULL) OR ([Gesendet]"& _ 
                " = @Original_Gesendet)) AND ((@IsNull_Empfangen = 1 AND [Empfangen] IS NULL) OR "& _ 
                "([Empfangen] = @Original_Empfangen)) AND ([verarbeitet] = @Original_verarbeitet)"& _ 
                ")"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HeizungslabelID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizungslabelID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SessionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SessionID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SessionID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SessionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Herkunft", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Herkunft", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VorgangStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangStatus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sonstkey", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstkey", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sonstkey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstkey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Anlagenfunktion", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlagenfunktion", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Anlagentyp", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlagentyp", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Lastprofil", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lastprofil", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Einbausituation", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einbausituation", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Solarverwendung", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Solarverwendung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LieferantVerbundanlage", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferantVerbundanlage", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LieferantVerbundanlage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferantVerbundanlage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Gesendet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gesendet", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gesendet", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gesendet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Empfangen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Empfangen", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Empfangen", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Empfangen", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_verarbeitet", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "verarbeitet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Heizungslabel_Kopf] ([ProgID], [SessionID], [Herkunft], [VorgangNr],"& _ 
                " [VorgangStatus], [Sonstkey], [Anlagenfunktion], [Anlagentyp], [Lastprofil], [Ei"& _ 
                "nbausituation], [Solarverwendung], [LieferantVerbundanlage], [Gesendet], [Empfan"& _ 
                "gen], [verarbeitet]) VALUES (@ProgID, @SessionID, @Herkunft, @VorgangNr, @Vorgan"& _ 
                "gStatus, @Sonstkey, @Anlagenfunktion, @Anlagentyp, @Lastprofil, @Einbausituation"& _ 
                ", @Solarverwendung, @LieferantVerbundanlage, @Gesendet, @Empfangen, @verarbeitet"& _ 
                ");"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELE"& _ 
                "CT HeizungslabelID, ProgID, SessionID, Herkunft, VorgangNr, VorgangStatus, Sonst"& _ 
                "key, Anlagenfunktion, Anlagentyp, Lastprofil, Einbausituation, Solarverwendung, "& _ 
                "LieferantVerbundanlage, Gesendet, Empfangen, verarbeitet FROM Heizungslabel_Kopf"& _ 
                " WHERE (HeizungslabelID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SessionID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SessionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Herkunft", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Herkunft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sonstkey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstkey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anlagenfunktion", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlagenfunktion", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anlagentyp", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlagentyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lastprofil", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lastprofil", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Einbausituation", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einbausituation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Solarverwendung", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Solarverwendung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferantVerbundanlage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferantVerbundanlage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gesendet", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gesendet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Empfangen", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Empfangen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@verarbeitet", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "verarbeitet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Heizungslabel_Kopf] SET [ProgID] = @ProgID, [SessionID] = @SessionID, [He"& _ 
                "rkunft] = @Herkunft, [VorgangNr] = @VorgangNr, [VorgangStatus] = @VorgangStatus,"& _ 
                " [Sonstkey] = @Sonstkey, [Anlagenfunktion] = @Anlagenfunktion, [Anlagentyp] = @A"& _ 
                "nlagentyp, [Lastprofil] = @Lastprofil, [Einbausituation] = @Einbausituation, [So"& _ 
                "larverwendung] = @Solarverwendung, [LieferantVerbundanlage] = @LieferantVerbunda"& _ 
                "nlage, [Gesendet] = @Gesendet, [Empfangen] = @Empfangen, [verarbeitet] = @verarb"& _ 
                "eitet WHERE (([HeizungslabelID] = @Original_HeizungslabelID) AND ([ProgID] = @Or"& _ 
                "iginal_ProgID) AND ((@IsNull_SessionID = 1 AND [SessionID] IS NULL) OR ([Session"& _ 
                "ID] = @Original_SessionID)) AND ([Herkunft] = @Original_Herkunft) AND ([VorgangN"& _ 
                "r] = @Original_VorgangNr) AND ([VorgangStatus] = @Original_VorgangStatus) AND (("& _ 
                "@IsNull_Sonstkey = 1 AND [Sonstkey] IS NULL) OR ([Sonstkey] = @Original_Sonstkey"& _ 
                ")) AND ([Anlagenfunktion] = @Original_Anlagenfunktion) AND ([Anlagentyp] = @Orig"& _ 
                "inal_Anlagentyp) AND ([Lastprofil] = @Original_Lastprofil) AND ([Einbausituation"& _ 
                "] = @Original_Einbausituation) AND ([Solarverwendung] = @Original_Solarverwendun"& _ 
                "g) AND ((@IsNull_LieferantVerbundanlage = 1 AND [LieferantVerbundanlage] IS NULL"& _ 
                ") OR ([LieferantVerbundanlage] = @Original_LieferantVerbundanlage)) AND ((@IsNul"& _ 
                "l_Gesendet = 1 AND [Gesendet] IS NULL) OR ([Gesendet] = @Original_Gesendet)) AND"& _ 
                " ((@IsNull_Empfangen = 1 AND [Empfangen] IS NULL) OR ([Empfangen] = @Original_Em"& _ 
                "pfangen)) AND ([verarbeitet] = @Original_verarbeitet));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"S"& _ 
                "ELECT HeizungslabelID, ProgID, SessionID, Herkunft, VorgangNr, VorgangStatus, Son"& _ 
                "stkey, Anlagenfunktion, Anlagentyp, Lastprofil, Einbausituation, Solarverwendung"& _ 
                ", LieferantVerbundanlage, Gesendet, Empfangen, verarbeitet FROM Heizungslabel_Ko"& _ 
                "pf WHERE (HeizungslabelID = @HeizungslabelID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SessionID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SessionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Herkunft", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Herkunft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sonstkey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstkey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anlagenfunktion", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlagenfunktion", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anlagentyp", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlagentyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lastprofil", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lastprofil", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Einbausituation", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einbausituation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Solarverwendung", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Solarverwendung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferantVerbundanlage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferantVerbundanlage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gesendet", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gesendet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Empfangen", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Empfangen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@verarbeitet", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "verarbeitet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HeizungslabelID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizungslabelID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SessionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SessionID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SessionID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SessionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Herkunft", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Herkunft", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VorgangStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangStatus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sonstkey", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstkey", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sonstkey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstkey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Anlagenfunktion", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlagenfunktion", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Anlagentyp", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlagentyp", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Lastprofil", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lastprofil", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Einbausituation", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einbausituation", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Solarverwendung", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Solarverwendung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LieferantVerbundanlage", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferantVerbundanlage", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LieferantVerbundanlage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferantVerbundanlage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Gesendet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gesendet", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gesendet", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gesendet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Empfangen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Empfangen", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Empfangen", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Empfangen", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_verarbeitet", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "verarbeitet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HeizungslabelID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizungslabelID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT        HeizungslabelID, ProgID, SessionID, Herkunft, VorgangNr, VorgangStatu"& _ 
                "s, Sonstkey, Anlagenfunktion, Anlagentyp, Lastprofil, Einbausituation, Solarverw"& _ 
                "endung, LieferantVerbundanlage, Gesendet, Empfangen, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"              "& _ 
                "           verarbeitet"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Heizungslabel_Kopf"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT        HeizungslabelID, ProgID, SessionID, Herkunft, VorgangNr, VorgangStatu"& _ 
                "s, Sonstkey, Anlagenfunktion, Anlagentyp, Lastprofil, Einbausituation, Solarverw"& _ 
                "endung, LieferantVerbundanlage, Gesendet, Empfangen, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"              "& _ 
                "           verarbeitet"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Heizungslabel_Kopf WH"& _ 
                "ERE HeizungslabelID=@HeizungslabelID"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HeizungslabelID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizungslabelID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT Anlagenfunktion, Anlagentyp, Einbausituation, Empfangen, Gesendet, Heizung"& _ 
                "slabelID, Herkunft, Lastprofil, LieferantVerbundanlage, ProgID, SessionID, Solarv"& _ 
                "erwendung, Sonstkey, VorgangNr, VorgangStatus, verarbeitet FROM Heizungslabel_Ko"& _ 
                "pf WHERE (Herkunft = @Herkunft) AND (VorgangNr = @VorgangNr)"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Herkunft", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Herkunft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT Anlagenfunktion, Anlagentyp, Einbausituation, Empfangen, Gesendet, Heizung"& _ 
                "slabelID, Herkunft, Lastprofil, LieferantVerbundanlage, ProgID, SessionID, Solarv"& _ 
                "erwendung, Sonstkey, VorgangNr, VorgangStatus, verarbeitet FROM Heizungslabel_Ko"& _ 
                "pf WHERE (Herkunft = @Herkunft) AND (VorgangNr = @VorgangNr) AND (VorgangStatus "& _ 
                "= @VorgangStatus) AND (Sonstkey = @Sonstkey)"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Herkunft", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Herkunft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangStatus", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sonstkey", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstkey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT Anlagenfunktion, Anlagentyp, Einbausituation, Empfangen, Gesendet, Heizung"& _ 
                "slabelID, Herkunft, Lastprofil, LieferantVerbundanlage, ProgID, SessionID, Solarv"& _ 
                "erwendung, Sonstkey, VorgangNr, VorgangStatus, verarbeitet FROM Heizungslabel_Ko"& _ 
                "pf WHERE (SessionID = @SessionID)"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SessionID", Global.System.Data.SqlDbType.VarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "SessionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable = New tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByHeizungslabelID(ByVal dataTable As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable, ByVal HeizungslabelID As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(HeizungslabelID,Integer)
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
        Public Overloads Overridable Function GetDataByHeizungslabelID(ByVal HeizungslabelID As Integer) As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(HeizungslabelID,Integer)
            Dim dataTable As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable = New tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByHerkunft_VorgangNr(ByVal dataTable As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable, ByVal Herkunft As String, ByVal VorgangNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (Herkunft Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Herkunft")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Herkunft,String)
            End If
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(VorgangNr,String)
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
        Public Overloads Overridable Function GetDataByHerkunft_VorgangNr(ByVal Herkunft As String, ByVal VorgangNr As String) As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (Herkunft Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Herkunft")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Herkunft,String)
            End If
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(VorgangNr,String)
            End If
            Dim dataTable As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable = New tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByHerkunft_VorgangNr_VorgangStatus_SonstKey(ByVal dataTable As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable, ByVal Herkunft As String, ByVal VorgangNr As String, ByVal VorgangStatus As Integer, ByVal Sonstkey As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (Herkunft Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Herkunft")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Herkunft,String)
            End If
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(VorgangNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(VorgangStatus,Integer)
            If (Sonstkey Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Sonstkey,String)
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
        Public Overloads Overridable Function GetDataByHerkunft_VorgangNr_VorgangStatus_SonstKey(ByVal Herkunft As String, ByVal VorgangNr As String, ByVal VorgangStatus As Integer, ByVal Sonstkey As String) As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (Herkunft Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Herkunft")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Herkunft,String)
            End If
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(VorgangNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(VorgangStatus,Integer)
            If (Sonstkey Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Sonstkey,String)
            End If
            Dim dataTable As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable = New tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBySessionID(ByVal dataTable As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable, ByVal SessionID As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (SessionID Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(SessionID,String)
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
        Public Overloads Overridable Function GetDataBySessionID(ByVal SessionID As String) As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (SessionID Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(SessionID,String)
            End If
            Dim dataTable As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable = New tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblHeizungslabel_Kopf) As Integer
            Return Me.Adapter.Update(dataSet, "Heizungslabel_Kopf")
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
        Public Overloads Overridable Function Delete(ByVal Original_HeizungslabelID As Integer, ByVal Original_ProgID As String, ByVal Original_SessionID As String, ByVal Original_Herkunft As String, ByVal Original_VorgangNr As String, ByVal Original_VorgangStatus As Integer, ByVal Original_Sonstkey As String, ByVal Original_Anlagenfunktion As Byte, ByVal Original_Anlagentyp As Byte, ByVal Original_Lastprofil As Byte, ByVal Original_Einbausituation As Byte, ByVal Original_Solarverwendung As Byte, ByVal Original_LieferantVerbundanlage As String, ByVal Original_Gesendet As Global.System.Nullable(Of Date), ByVal Original_Empfangen As Global.System.Nullable(Of Date), ByVal Original_verarbeitet As Boolean) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_HeizungslabelID,Integer)
            If (Original_ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProgID")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_ProgID,String)
            End If
            If (Original_SessionID Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_SessionID,String)
            End If
            If (Original_Herkunft Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Herkunft")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Herkunft,String)
            End If
            If (Original_VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_VorgangNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_VorgangNr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_VorgangStatus,Integer)
            If (Original_Sonstkey Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Sonstkey,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Anlagenfunktion,Byte)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_Anlagentyp,Byte)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Lastprofil,Byte)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_Einbausituation,Byte)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Solarverwendung,Byte)
            If (Original_LieferantVerbundanlage Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_LieferantVerbundanlage,String)
            End If
            If (Original_Gesendet.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_Gesendet.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Original_Empfangen.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_Empfangen.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_verarbeitet,Boolean)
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
        Public Overloads Overridable Function Insert(ByVal ProgID As String, ByVal SessionID As String, ByVal Herkunft As String, ByVal VorgangNr As String, ByVal VorgangStatus As Integer, ByVal Sonstkey As String, ByVal Anlagenfunktion As Byte, ByVal Anlagentyp As Byte, ByVal Lastprofil As Byte, ByVal Einbausituation As Byte, ByVal Solarverwendung As Byte, ByVal LieferantVerbundanlage As String, ByVal Gesendet As Global.System.Nullable(Of Date), ByVal Empfangen As Global.System.Nullable(Of Date), ByVal verarbeitet As Boolean) As Integer
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            If (SessionID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(SessionID,String)
            End If
            If (Herkunft Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Herkunft")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Herkunft,String)
            End If
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(VorgangNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(VorgangStatus,Integer)
            If (Sonstkey Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Sonstkey,String)
            End If
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(Anlagenfunktion,Byte)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(Anlagentyp,Byte)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(Lastprofil,Byte)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(Einbausituation,Byte)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(Solarverwendung,Byte)
            If (LieferantVerbundanlage Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(LieferantVerbundanlage,String)
            End If
            If (Gesendet.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Gesendet.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Empfangen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Empfangen.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(verarbeitet,Boolean)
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
        Public Overloads Overridable Function Update(ByVal ProgID As String, ByVal SessionID As String, ByVal Herkunft As String, ByVal VorgangNr As String, ByVal VorgangStatus As Integer, ByVal Sonstkey As String, ByVal Anlagenfunktion As Byte, ByVal Anlagentyp As Byte, ByVal Lastprofil As Byte, ByVal Einbausituation As Byte, ByVal Solarverwendung As Byte, ByVal LieferantVerbundanlage As String, ByVal Gesendet As Global.System.Nullable(Of Date), ByVal Empfangen As Global.System.Nullable(Of Date), ByVal verarbeitet As Boolean, ByVal Original_HeizungslabelID As Integer, ByVal Original_ProgID As String, ByVal Original_SessionID As String, ByVal Original_Herkunft As String, ByVal Original_VorgangNr As String, ByVal Original_VorgangStatus As Integer, ByVal Original_Sonstkey As String, ByVal Original_Anlagenfunktion As Byte, ByVal Original_Anlagentyp As Byte, ByVal Original_Lastprofil As Byte, ByVal Original_Einbausituation As Byte, ByVal Original_Solarverwendung As Byte, ByVal Original_LieferantVerbundanlage As String, ByVal Original_Gesendet As Global.System.Nullable(Of Date), ByVal Original_Empfangen As Global.System.Nullable(Of Date), ByVal Original_verarbeitet As Boolean, ByVal HeizungslabelID As Integer) As Integer
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            If (SessionID Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(SessionID,String)
            End If
            If (Herkunft Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Herkunft")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Herkunft,String)
            End If
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(VorgangNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(VorgangStatus,Integer)
            If (Sonstkey Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Sonstkey,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Anlagenfunktion,Byte)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Anlagentyp,Byte)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Lastprofil,Byte)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Einbausituation,Byte)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Solarverwendung,Byte)
            If (LieferantVerbundanlage Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(LieferantVerbundanlage,String)
            End If
            If (Gesendet.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Gesendet.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Empfangen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Empfangen.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(verarbeitet,Boolean)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_HeizungslabelID,Integer)
            If (Original_ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProgID")
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_ProgID,String)
            End If
            If (Original_SessionID Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_SessionID,String)
            End If
            If (Original_Herkunft Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Herkunft")
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_Herkunft,String)
            End If
            If (Original_VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_VorgangNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_VorgangNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_VorgangStatus,Integer)
            If (Original_Sonstkey Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_Sonstkey,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_Anlagenfunktion,Byte)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_Anlagentyp,Byte)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_Lastprofil,Byte)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_Einbausituation,Byte)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_Solarverwendung,Byte)
            If (Original_LieferantVerbundanlage Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_LieferantVerbundanlage,String)
            End If
            If (Original_Gesendet.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_Gesendet.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Original_Empfangen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_Empfangen.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_verarbeitet,Boolean)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(HeizungslabelID,Integer)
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
        Public Overloads Overridable Function Update(ByVal ProgID As String, ByVal SessionID As String, ByVal Herkunft As String, ByVal VorgangNr As String, ByVal VorgangStatus As Integer, ByVal Sonstkey As String, ByVal Anlagenfunktion As Byte, ByVal Anlagentyp As Byte, ByVal Lastprofil As Byte, ByVal Einbausituation As Byte, ByVal Solarverwendung As Byte, ByVal LieferantVerbundanlage As String, ByVal Gesendet As Global.System.Nullable(Of Date), ByVal Empfangen As Global.System.Nullable(Of Date), ByVal verarbeitet As Boolean, ByVal Original_HeizungslabelID As Integer, ByVal Original_ProgID As String, ByVal Original_SessionID As String, ByVal Original_Herkunft As String, ByVal Original_VorgangNr As String, ByVal Original_VorgangStatus As Integer, ByVal Original_Sonstkey As String, ByVal Original_Anlagenfunktion As Byte, ByVal Original_Anlagentyp As Byte, ByVal Original_Lastprofil As Byte, ByVal Original_Einbausituation As Byte, ByVal Original_Solarverwendung As Byte, ByVal Original_LieferantVerbundanlage As String, ByVal Original_Gesendet As Global.System.Nullable(Of Date), ByVal Original_Empfangen As Global.System.Nullable(Of Date), ByVal Original_verarbeitet As Boolean) As Integer
            Return Me.Update(ProgID, SessionID, Herkunft, VorgangNr, VorgangStatus, Sonstkey, Anlagenfunktion, Anlagentyp, Lastprofil, Einbausituation, Solarverwendung, LieferantVerbundanlage, Gesendet, Empfangen, verarbeitet, Original_HeizungslabelID, Original_ProgID, Original_SessionID, Original_Herkunft, Original_VorgangNr, Original_VorgangStatus, Original_Sonstkey, Original_Anlagenfunktion, Original_Anlagentyp, Original_Lastprofil, Original_Einbausituation, Original_Solarverwendung, Original_LieferantVerbundanlage, Original_Gesendet, Original_Empfangen, Original_verarbeitet, Original_HeizungslabelID)
        End Function
    End Class
    
End Namespace
