Option Strict Off
Option Explicit On

Namespace tblWarenkorb_DetailsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Warenkorb_DetailsTableAdapter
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
            tableMapping.DataSetTable = "Warenkorb_Details"
            tableMapping.ColumnMappings.Add("WarenkorbID", "WarenkorbID")
            tableMapping.ColumnMappings.Add("Richtung", "Richtung")
            tableMapping.ColumnMappings.Add("LfdNrInWarenkorb", "LfdNrInWarenkorb")
            tableMapping.ColumnMappings.Add("SortID", "SortID")
            tableMapping.ColumnMappings.Add("HStufe", "HStufe")
            tableMapping.ColumnMappings.Add("FormatID", "FormatID")
            tableMapping.ColumnMappings.Add("PosReferenznummer", "PosReferenznummer")
            tableMapping.ColumnMappings.Add("UnterPosReferenznummer", "UnterPosReferenznummer")
            tableMapping.ColumnMappings.Add("HKZ", "HKZ")
            tableMapping.ColumnMappings.Add("BestellNummer", "BestellNummer")
            tableMapping.ColumnMappings.Add("OZ", "OZ")
            tableMapping.ColumnMappings.Add("Eventual", "Eventual")
            tableMapping.ColumnMappings.Add("Alternativ", "Alternativ")
            tableMapping.ColumnMappings.Add("Einheit", "Einheit")
            tableMapping.ColumnMappings.Add("AnzeigeMenge", "AnzeigeMenge")
            tableMapping.ColumnMappings.Add("Menge", "Menge")
            tableMapping.ColumnMappings.Add("Langtext", "Langtext")
            tableMapping.ColumnMappings.Add("Kurztext", "Kurztext")
            tableMapping.ColumnMappings.Add("MWST", "MWST")
            tableMapping.ColumnMappings.Add("HaendlerPositionsNr", "HaendlerPositionsNr")
            tableMapping.ColumnMappings.Add("HaendlerUnterPositionsNr", "HaendlerUnterPositionsNr")
            tableMapping.ColumnMappings.Add("Hinweis", "Hinweis")
            tableMapping.ColumnMappings.Add("Fehlercode", "Fehlercode")
            tableMapping.ColumnMappings.Add("Fehlertext", "Fehlertext")
            tableMapping.ColumnMappings.Add("AngebotsPreis", "AngebotsPreis")
            tableMapping.ColumnMappings.Add("NettoPreis", "NettoPreis")
            tableMapping.ColumnMappings.Add("PreisBasis", "PreisBasis")
            tableMapping.ColumnMappings.Add("ProzentZuAbschlag", "ProzentZuAbschlag")
            tableMapping.ColumnMappings.Add("waehlbar", "waehlbar")
            tableMapping.ColumnMappings.Add("gewaehlt", "gewaehlt")
            tableMapping.ColumnMappings.Add("IsPaketAnfang", "IsPaketAnfang")
            tableMapping.ColumnMappings.Add("IsPaketEnde", "IsPaketEnde")
            tableMapping.ColumnMappings.Add("IsPaketPos", "IsPaketPos")
            tableMapping.ColumnMappings.Add("PosLöschen", "PosLöschen")
            tableMapping.ColumnMappings.Add("ArtikelPreispflege", "ArtikelPreispflege")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Warenkorb_Details] WHERE (([WarenkorbID] = @Original_Warenkorb"& _ 
                "ID) AND ([Richtung] = @Original_Richtung) AND ([LfdNrInWarenkorb] = @Original_Lf"& _ 
                "dNrInWarenkorb) AND ([SortID] = @Original_SortID) AND ((@IsNull_HStufe = 1 AND ["& _ 
                "HStufe] IS NULL) OR ([HStufe] = @Original_HStufe)) AND ([FormatID] = @Original_F"& _ 
                "ormatID) AND ([PosReferenznummer] = @Original_PosReferenznummer) AND ([UnterPosR"& _ 
                "eferenznummer] = @Original_UnterPosReferenznummer) AND ((@IsNull_HKZ = 1 AND [HK"& _ 
                "Z] IS NULL) OR ([HKZ] = @Original_HKZ)) AND ((@IsNull_BestellNummer = 1 AND [Bes"& _ 
                "tellNummer] IS NULL) OR ([BestellNummer] = @Original_BestellNummer)) AND ((@IsNu"& _ 
                "ll_OZ = 1 AND [OZ] IS NULL) OR ([OZ] = @Original_OZ)) AND ([Eventual] = @Origina"& _ 
                "l_Eventual) AND ([Alternativ] = @Original_Alternativ) AND ((@IsNull_Einheit = 1 "& _ 
                "AND [Einheit] IS NULL) OR ([Einheit] = @Original_Einheit)) AND ((@IsNull_AnzeigeM"& _ 
                "enge = 1 AND [AnzeigeMenge] IS NULL) OR ([AnzeigeMenge] = @Original_AnzeigeMenge"& _ 
                ")) AND ((@IsNull_Menge = 1 AND [Menge] IS NULL) OR ([Menge] = @Original_Menge)) "& _ 
                "AND ((@IsNull_MWST = 1 AND [MWST] IS NULL) OR ([MWST] = @Original_MWST)) AND ((@"& _ 
                "IsNull_HaendlerPositionsNr = 1 AND [HaendlerPositionsNr] IS NULL) OR ([HaendlerP"& _ 
                "ositionsNr] = @Original_HaendlerPositionsNr)) AND ((@IsNull_HaendlerUnterPositio"& _ 
                "nsNr = 1 AND [HaendlerUnterPositionsNr] IS NULL) OR ([HaendlerUnterPositionsNr] "& _ 
                "= @Original_HaendlerUnterPositionsNr)) AND ((@IsNull_Fehlercode = 1 AND [Fehlerc"& _ 
                "ode] IS NULL) OR ([Fehlercode] = @Original_Fehlercode)) AND ((@IsNull_AngebotsPr"& _ 
                "eis = 1 AND [AngebotsPreis] IS NULL) OR ([AngebotsPreis] = @Original_AngebotsPre"& _ 
                "is)) AND ((@IsNull_NettoPreis = 1 AND [NettoPreis] IS NULL) OR ([NettoPreis] = @O"& _ 
                "riginal_NettoPreis)) AND ((@IsNull_PreisBasis = 1 AND [PreisBasis] IS NULL) OR ("& _ 
                "[PreisBasis] = @Original_PreisBasis)) AND ((@IsNull_ProzentZuAbschlag = 1 AND [P"& _ 
                "rozentZuAbschlag] IS NULL) OR ([ProzentZuAbschlag] = @Original_ProzentZuAbschlag"& _ 
                ")) AND ([waehlbar] = @Original_waehlbar) AND ([gewaehlt] = @Original_gewaehlt) A"& _ 
                "ND ([IsPaketAnfang] = @Original_IsPaketAnfang) AND ([IsPaketEnde] = @Original_Is"& _ 
                "PaketEnde) AND ([IsPaketPos] = @Original_IsPaketPos) AND ([PosLöschen] = @Origin"& _ 
                "al_PosLöschen) AND ([ArtikelPreispflege] = @Original_ArtikelPreispflege))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WarenkorbID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WarenkorbID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Richtung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Richtung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNrInWarenkorb", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNrInWarenkorb", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SortID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HStufe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HStufe", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HStufe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HStufe", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FormatID", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormatID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PosReferenznummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnterPosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterPosReferenznummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HKZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BestellNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Eventual", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Eventual", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Alternativ", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Alternativ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Einheit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Einheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AnzeigeMenge", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzeigeMenge", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AnzeigeMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzeigeMenge", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Menge", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MWST", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWST", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MWST", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWST", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HaendlerPositionsNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerPositionsNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HaendlerPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerPositionsNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HaendlerUnterPositionsNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerUnterPositionsNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HaendlerUnterPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerUnterPositionsNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Fehlercode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlercode", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Fehlercode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlercode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AngebotsPreis", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotsPreis", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AngebotsPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotsPreis", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NettoPreis", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NettoPreis", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NettoPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NettoPreis", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PreisBasis", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisBasis", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PreisBasis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisBasis", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProzentZuAbschlag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzentZuAbschlag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProzentZuAbschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzentZuAbschlag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_waehlbar", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "waehlbar", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_gewaehlt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "gewaehlt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketAnfang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketAnfang", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketEnde", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketEnde", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PosLöschen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PosLöschen", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ArtikelPreispflege", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelPreispflege", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Warenkorb_Details] ([WarenkorbID], [Richtung], [LfdNrInWarenkor"& _ 
                "b], [SortID], [HStufe], [FormatID], [PosReferenznummer], [UnterPosReferenznummer"& _ 
                "], [HKZ], [BestellNummer], [OZ], [Eventual], [Alternativ], [Einheit], [AnzeigeMe"& _ 
                "nge], [Menge], [Langtext], [Kurztext], [MWST], [HaendlerPositionsNr], [HaendlerU"& _ 
                "nterPositionsNr], [Hinweis], [Fehlercode], [Fehlertext], [AngebotsPreis], [Netto"& _ 
                "Preis], [PreisBasis], [ProzentZuAbschlag], [waehlbar], [gewaehlt], [IsPaketAnfang"& _ 
                "], [IsPaketEnde], [IsPaketPos], [PosLöschen], [ArtikelPreispflege]) VALUES (@Warenk"& _ 
                "orbID, @Richtung, @LfdNrInWarenkorb, @SortID, @HStufe, @FormatID, @PosReferenznu"& _ 
                "mmer, @UnterPosReferenznummer, @HKZ, @BestellNummer, @OZ, @Eventual, @Alternativ"& _ 
                ", @Einheit, @AnzeigeMenge, @Menge, @Langtext, @Kurztext, @MWST, @HaendlerPositio"& _ 
                "nsNr, @HaendlerUnterPositionsNr, @Hinweis, @Fehlercode, @Fehlertext, @AngebotsPr"& _ 
                "eis, @NettoPreis, @PreisBasis, @ProzentZuAbschlag, @waehlbar, @gewaehlt, @IsPaket"& _ 
                "Anfang, @IsPaketEnde, @IsPaketPos, @PosLöschen, @ArtikelPreispflege);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT WarenkorbID, R"& _ 
                "ichtung, LfdNrInWarenkorb, SortID, HStufe, FormatID, PosReferenznummer, UnterPos"& _ 
                "Referenznummer, HKZ, BestellNummer, OZ, Eventual, Alternativ, Einheit, AnzeigeMe"& _ 
                "nge, Menge, Langtext, Kurztext, MWST, HaendlerPositionsNr, HaendlerUnterPosition"& _ 
                "sNr, Hinweis, Fehlercode, Fehlertext, AngebotsPreis, NettoPreis, PreisBasis, Proz"& _ 
                "entZuAbschlag, waehlbar, gewaehlt, IsPaketAnfang, IsPaketEnde, IsPaketPos, PosLö"& _ 
                "schen, ArtikelPreispflege FROM Warenkorb_Details WHERE (LfdNrInWarenkorb = @LfdN"& _ 
                "rInWarenkorb) AND (Richtung = @Richtung) AND (WarenkorbID = @WarenkorbID)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WarenkorbID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WarenkorbID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Richtung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Richtung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNrInWarenkorb", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNrInWarenkorb", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SortID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HStufe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HStufe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FormatID", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormatID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PosReferenznummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnterPosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterPosReferenznummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Eventual", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Eventual", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Alternativ", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Alternativ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Einheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnzeigeMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzeigeMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langtext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Langtext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurztext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurztext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWST", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWST", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HaendlerPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerPositionsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HaendlerUnterPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerUnterPositionsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Hinweis", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hinweis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fehlercode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlercode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fehlertext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlertext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AngebotsPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotsPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NettoPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NettoPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisBasis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisBasis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProzentZuAbschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzentZuAbschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@waehlbar", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "waehlbar", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@gewaehlt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "gewaehlt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketAnfang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketAnfang", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketEnde", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketEnde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PosLöschen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PosLöschen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelPreispflege", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelPreispflege", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Warenkorb_Details] SET [WarenkorbID] = @WarenkorbID, [Richtung] = @"& _ 
                "Richtung, [LfdNrInWarenkorb] = @LfdNrInWarenkorb, [SortID] = @SortID, [HStufe] ="& _ 
                " @HStufe, [FormatID] = @FormatID, [PosReferenznummer] = @PosReferenznummer, [Unt"& _ 
                "erPosReferenznummer] = @UnterPosReferenznummer, [HKZ] = @HKZ, [BestellNummer] = "& _ 
                "@BestellNummer, [OZ] = @OZ, [Eventual] = @Eventual, [Alternativ] = @Alternativ, "& _ 
                "[Einheit] = @Einheit, [AnzeigeMenge] = @AnzeigeMenge, [Menge] = @Menge, [Langtex"& _ 
                "t] = @Langtext, [Kurztext] = @Kurztext, [MWST] = @MWST, [HaendlerPositionsNr] = "& _ 
                "@HaendlerPositionsNr, [HaendlerUnterPositionsNr] = @HaendlerUnterPositionsNr, [H"& _ 
                "inweis] = @Hinweis, [Fehlercode] = @Fehlercode, [Fehlertext] = @Fehlertext, [Ang"& _ 
                "ebotsPreis] = @AngebotsPreis, [NettoPreis] = @NettoPreis, [PreisBasis] = @PreisB"& _ 
                "asis, [ProzentZuAbschlag] = @ProzentZuAbschlag, [waehlbar] = @waehlbar, [gewaehl"& _ 
                "t] = @gewaehlt, [IsPaketAnfang] = @IsPaketAnfang, [IsPaketEnde] = @IsPaketEnde, "& _ 
                "[IsPaketPos] = @IsPaketPos, [PosLöschen] = @PosLöschen, [ArtikelPreispflege] = @"& _ 
                "ArtikelPreispflege WHERE (([WarenkorbID] = @Original_WarenkorbID) AND ([Richtung"& _ 
                "] = @Original_Richtung) AND ([LfdNrInWarenkorb] = @Original_LfdNrInWarenkorb) AN"& _ 
                "D ([SortID] = @Original_SortID) AND ((@IsNull_HStufe = 1 AND [HStufe] IS NULL) O"& _ 
                "R ([HStufe] = @Original_HStufe)) AND ([FormatID] = @Original_FormatID) AND ([Pos"& _ 
                "Referenznummer] = @Original_PosReferenznummer) AND ([UnterPosReferenznummer] = @"& _ 
                "Original_UnterPosReferenznummer) AND ((@IsNull_HKZ = 1 AND [HKZ] IS NULL) OR ([H"& _ 
                "KZ] = @Original_HKZ)) AND ((@IsNull_BestellNummer = 1 AND [BestellNummer] IS NUL"& _ 
                "L) OR ([BestellNummer] = @Original_BestellNummer)) AND ((@IsNull_OZ = 1 AND [OZ]"& _ 
                " IS NULL) OR ([OZ] = @Original_OZ)) AND ([Eventual] = @Original_Eventual) AND (["& _ 
                "Alternativ] = @Original_Alternativ) AND ((@IsNull_Einheit = 1 AND [Einheit] IS N"& _ 
                "ULL) OR ([Einheit] = @Original_Einheit)) AND ((@IsNull_AnzeigeMenge = 1 AND [Anz"& _ 
                "eigeMenge] IS NULL) OR ([AnzeigeMenge] = @Original_AnzeigeMenge)) AND ((@IsNull_"& _ 
                "Menge = 1 AND [Menge] IS NULL) OR ([Menge] = @Original_Menge)) AND ((@IsNull_MWST"& _ 
                " = 1 AND [MWST] IS NULL) OR ([MWST] = @Original_MWST)) AND ((@IsNull_HaendlerPos"& _ 
                "itionsNr = 1 AND [HaendlerPositionsNr] IS NULL) OR ([HaendlerPositionsNr] = @Ori"& _ 
                "ginal_HaendlerPositionsNr)) AND ((@IsNull_HaendlerUnterPositionsNr = 1 AND [Haen"& _ 
                "dlerUnterPositionsNr] IS NULL) OR ([HaendlerUnterPositionsNr] = @Original_Haendl"& _ 
                "erUnterPositionsNr)) AND ((@IsNull_Fehlercode = 1 AND [Fehlercode] IS NULL) OR (["& _ 
                "Fehlercode] = @Original_Fehlercode)) AND ((@IsNull_AngebotsPreis = 1 AND [Angebo"& _ 
                "tsPreis] IS NULL) OR ([AngebotsPreis] = @Original_AngebotsPreis)) AND ((@IsNull_"& _ 
                "NettoPreis = 1 AND [NettoPreis] IS NULL) OR ([NettoPreis] = @Original_NettoPreis"& _ 
                ")) AND ((@IsNull_PreisBasis = 1 AND [PreisBasis] IS NULL) OR ([PreisBasis] = @Ori"& _ 
                "ginal_PreisBasis)) AND ((@IsNull_ProzentZuAbschlag = 1 AND [ProzentZuAbschlag] I"& _ 
                "S NULL) OR ([ProzentZuAbschlag] = @Original_ProzentZuAbschlag)) AND ([waehlbar] "& _ 
                "= @Original_waehlbar) AND ([gewaehlt] = @Original_gewaehlt) AND ([IsPaketAnfang]"& _ 
                " = @Original_IsPaketAnfang) AND ([IsPaketEnde] = @Original_IsPaketEnde) AND ([Is"& _ 
                "PaketPos] = @Original_IsPaketPos) AND ([PosLöschen] = @Original_PosLöschen) AND "& _ 
                "([ArtikelPreispflege] = @Original_ArtikelPreispflege));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Warenkorb"& _ 
                "ID, Richtung, LfdNrInWarenkorb, SortID, HStufe, FormatID, PosReferenznummer, Unt"& _ 
                "erPosReferenznummer, HKZ, BestellNummer, OZ, Eventual, Alternativ, Einheit, Anze"& _ 
                "igeMenge, Menge, Langtext, Kurztext, MWST, HaendlerPositionsNr, HaendlerUnterPos"& _ 
                "itionsNr, Hinweis, Fehlercode, Fehlertext, AngebotsPreis, NettoPreis, PreisBasis,"& _ 
                " ProzentZuAbschlag, waehlbar, gewaehlt, IsPaketAnfang, IsPaketEnde, IsPaketPos, "& _ 
                "PosLöschen, ArtikelPreispflege FROM Warenkorb_Details WHERE (LfdNrInWarenkorb = "& _ 
                "@LfdNrInWarenkorb) AND (Richtung = @Richtung) AND (WarenkorbID = @WarenkorbID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WarenkorbID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WarenkorbID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Richtung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Richtung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNrInWarenkorb", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNrInWarenkorb", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SortID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HStufe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HStufe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FormatID", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormatID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PosReferenznummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnterPosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterPosReferenznummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Eventual", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Eventual", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Alternativ", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Alternativ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Einheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnzeigeMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzeigeMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langtext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Langtext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurztext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurztext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWST", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWST", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HaendlerPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerPositionsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HaendlerUnterPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerUnterPositionsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Hinweis", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hinweis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fehlercode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlercode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fehlertext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlertext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AngebotsPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotsPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NettoPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NettoPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisBasis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisBasis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProzentZuAbschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzentZuAbschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@waehlbar", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "waehlbar", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@gewaehlt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "gewaehlt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketAnfang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketAnfang", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketEnde", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketEnde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PosLöschen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PosLöschen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelPreispflege", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelPreispflege", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WarenkorbID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WarenkorbID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Richtung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Richtung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNrInWarenkorb", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNrInWarenkorb", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SortID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HStufe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HStufe", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HStufe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HStufe", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FormatID", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormatID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PosReferenznummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnterPosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterPosReferenznummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HKZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BestellNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Eventual", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Eventual", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Alternativ", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Alternativ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Einheit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Einheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AnzeigeMenge", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzeigeMenge", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AnzeigeMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzeigeMenge", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Menge", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MWST", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWST", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MWST", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWST", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HaendlerPositionsNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerPositionsNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HaendlerPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerPositionsNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HaendlerUnterPositionsNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerUnterPositionsNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HaendlerUnterPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerUnterPositionsNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Fehlercode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlercode", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Fehlercode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlercode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AngebotsPreis", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotsPreis", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AngebotsPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotsPreis", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NettoPreis", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NettoPreis", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NettoPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NettoPreis", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PreisBasis", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisBasis", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PreisBasis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisBasis", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProzentZuAbschlag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzentZuAbschlag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProzentZuAbschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzentZuAbschlag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_waehlbar", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "waehlbar", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_gewaehlt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "gewaehlt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketAnfang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketAnfang", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketEnde", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketEnde", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PosLöschen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PosLöschen", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ArtikelPreispflege", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelPreispflege", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.Quatero.Basis.DataSets.My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(2) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT WarenkorbID, Richtung, LfdNrInWarenkorb, SortID, HStufe, FormatID, PosRefe"& _ 
                "renznummer, UnterPosReferenznummer, HKZ, BestellNummer, OZ, Eventual, Alternativ"& _ 
                ", Einheit, AnzeigeMenge, Menge, Langtext, Kurztext, MWST, HaendlerPositionsNr, H"& _ 
                "aendlerUnterPositionsNr, Hinweis, Fehlercode, Fehlertext, AngebotsPreis, NettoPre"& _ 
                "is, PreisBasis, ProzentZuAbschlag, waehlbar, gewaehlt, IsPaketAnfang, IsPaketEnd"& _ 
                "e, IsPaketPos, PosLöschen, ArtikelPreispflege FROM dbo.Warenkorb_Details"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT WarenkorbID, Richtung, LfdNrInWarenkorb, SortID, HStufe, FormatID, PosRefe"& _ 
                "renznummer, UnterPosReferenznummer, HKZ, BestellNummer, OZ, Eventual, Alternativ"& _ 
                ", Einheit, AnzeigeMenge, Menge, Langtext, Kurztext, MWST, HaendlerPositionsNr, H"& _ 
                "aendlerUnterPositionsNr, Hinweis, Fehlercode, Fehlertext, AngebotsPreis, NettoPre"& _ 
                "is, PreisBasis, ProzentZuAbschlag, waehlbar, gewaehlt, IsPaketAnfang, IsPaketEnd"& _ 
                "e, IsPaketPos, PosLöschen, ArtikelPreispflege FROM dbo.Warenkorb_Details WHERE W"& _ 
                "arenkorbID=@WarenkorbID"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WarenkorbID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "WarenkorbID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT WarenkorbID, Richtung, LfdNrInWarenkorb, SortID, HStufe, FormatID, PosRefe"& _ 
                "renznummer, UnterPosReferenznummer, HKZ, BestellNummer, OZ, Eventual, Alternativ"& _ 
                ", Einheit, AnzeigeMenge, Menge, Langtext, Kurztext, MWST, HaendlerPositionsNr, H"& _ 
                "aendlerUnterPositionsNr, Hinweis, Fehlercode, Fehlertext, AngebotsPreis, NettoPre"& _ 
                "is, PreisBasis, ProzentZuAbschlag, waehlbar, gewaehlt, IsPaketAnfang, IsPaketEnd"& _ 
                "e, IsPaketPos, PosLöschen, ArtikelPreispflege FROM dbo.Warenkorb_Details WHERE W"& _ 
                "arenkorbID=@WarenkorbID AND Richtung=@Richtung"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WarenkorbID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "WarenkorbID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Richtung", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Richtung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblWarenkorb_Details.Warenkorb_DetailsDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblWarenkorb_Details.Warenkorb_DetailsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblWarenkorb_Details.Warenkorb_DetailsDataTable = New tblWarenkorb_Details.Warenkorb_DetailsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByWarenkorbID(ByVal dataTable As tblWarenkorb_Details.Warenkorb_DetailsDataTable, ByVal WarenkorbID As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(WarenkorbID,Integer)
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
        Public Overloads Overridable Function GetDataByWarenkorbID(ByVal WarenkorbID As Integer) As tblWarenkorb_Details.Warenkorb_DetailsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(WarenkorbID,Integer)
            Dim dataTable As tblWarenkorb_Details.Warenkorb_DetailsDataTable = New tblWarenkorb_Details.Warenkorb_DetailsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByWarenkorbID_Richtung(ByVal dataTable As tblWarenkorb_Details.Warenkorb_DetailsDataTable, ByVal WarenkorbID As Integer, ByVal Richtung As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(WarenkorbID,Integer)
            If (Richtung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Richtung")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Richtung,String)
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
        Public Overloads Overridable Function GetDataByWarenkorbID_Richtung(ByVal WarenkorbID As Integer, ByVal Richtung As String) As tblWarenkorb_Details.Warenkorb_DetailsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(WarenkorbID,Integer)
            If (Richtung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Richtung")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Richtung,String)
            End If
            Dim dataTable As tblWarenkorb_Details.Warenkorb_DetailsDataTable = New tblWarenkorb_Details.Warenkorb_DetailsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblWarenkorb_Details.Warenkorb_DetailsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblWarenkorb_Details) As Integer
            Return Me.Adapter.Update(dataSet, "Warenkorb_Details")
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
        Public Overloads Overridable Function Delete(ByVal Original_WarenkorbID As Integer, ByVal Original_Richtung As String, ByVal Original_LfdNrInWarenkorb As Integer, ByVal Original_SortID As String, ByVal Original_HStufe As Global.System.Nullable(Of Short), ByVal Original_FormatID As Short, ByVal Original_PosReferenznummer As String, ByVal Original_UnterPosReferenznummer As String, ByVal Original_HKZ As String, ByVal Original_BestellNummer As String, ByVal Original_OZ As String, ByVal Original_Eventual As Boolean, ByVal Original_Alternativ As Boolean, ByVal Original_Einheit As String, ByVal Original_AnzeigeMenge As Global.System.Nullable(Of Double), ByVal Original_Menge As Global.System.Nullable(Of Double), ByVal Original_MWST As Global.System.Nullable(Of Double), ByVal Original_HaendlerPositionsNr As String, ByVal Original_HaendlerUnterPositionsNr As String, ByVal Original_Fehlercode As Global.System.Nullable(Of Integer), ByVal Original_AngebotsPreis As Global.System.Nullable(Of Double), ByVal Original_NettoPreis As Global.System.Nullable(Of Double), ByVal Original_PreisBasis As Global.System.Nullable(Of Double), ByVal Original_ProzentZuAbschlag As Global.System.Nullable(Of Double), ByVal Original_waehlbar As Boolean, ByVal Original_gewaehlt As Boolean, ByVal Original_IsPaketAnfang As Boolean, ByVal Original_IsPaketEnde As Boolean, ByVal Original_IsPaketPos As Boolean, ByVal Original_PosLöschen As Boolean, ByVal Original_ArtikelPreispflege As Boolean) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_WarenkorbID,Integer)
            If (Original_Richtung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Richtung")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Richtung,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_LfdNrInWarenkorb,Integer)
            If (Original_SortID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SortID")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_SortID,String)
            End If
            If (Original_HStufe.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_HStufe.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_FormatID,Short)
            If (Original_PosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PosReferenznummer")
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_PosReferenznummer,String)
            End If
            If (Original_UnterPosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UnterPosReferenznummer")
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_UnterPosReferenznummer,String)
            End If
            If (Original_HKZ Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_HKZ,String)
            End If
            If (Original_BestellNummer Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_BestellNummer,String)
            End If
            If (Original_OZ Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_OZ,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_Eventual,Boolean)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_Alternativ,Boolean)
            If (Original_Einheit Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_Einheit,String)
            End If
            If (Original_AnzeigeMenge.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_AnzeigeMenge.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Original_Menge.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_Menge.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Original_MWST.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_MWST.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Original_HaendlerPositionsNr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_HaendlerPositionsNr,String)
            End If
            If (Original_HaendlerUnterPositionsNr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_HaendlerUnterPositionsNr,String)
            End If
            If (Original_Fehlercode.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_Fehlercode.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Original_AngebotsPreis.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_AngebotsPreis.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Original_NettoPreis.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_NettoPreis.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Original_PreisBasis.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_PreisBasis.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (Original_ProzentZuAbschlag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_ProzentZuAbschlag.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_waehlbar,Boolean)
            Me.Adapter.DeleteCommand.Parameters(40).Value = CType(Original_gewaehlt,Boolean)
            Me.Adapter.DeleteCommand.Parameters(41).Value = CType(Original_IsPaketAnfang,Boolean)
            Me.Adapter.DeleteCommand.Parameters(42).Value = CType(Original_IsPaketEnde,Boolean)
            Me.Adapter.DeleteCommand.Parameters(43).Value = CType(Original_IsPaketPos,Boolean)
            Me.Adapter.DeleteCommand.Parameters(44).Value = CType(Original_PosLöschen,Boolean)
            Me.Adapter.DeleteCommand.Parameters(45).Value = CType(Original_ArtikelPreispflege,Boolean)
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
        Public Overloads Overridable Function Insert(ByVal WarenkorbID As Integer, ByVal Richtung As String, ByVal LfdNrInWarenkorb As Integer, ByVal SortID As String, ByVal HStufe As Global.System.Nullable(Of Short), ByVal FormatID As Short, ByVal PosReferenznummer As String, ByVal UnterPosReferenznummer As String, ByVal HKZ As String, ByVal BestellNummer As String, ByVal OZ As String, ByVal Eventual As Boolean, ByVal Alternativ As Boolean, ByVal Einheit As String, ByVal AnzeigeMenge As Global.System.Nullable(Of Double), ByVal Menge As Global.System.Nullable(Of Double), ByVal Langtext As String, ByVal Kurztext As String, ByVal MWST As Global.System.Nullable(Of Double), ByVal HaendlerPositionsNr As String, ByVal HaendlerUnterPositionsNr As String, ByVal Hinweis As String, ByVal Fehlercode As Global.System.Nullable(Of Integer), ByVal Fehlertext As String, ByVal AngebotsPreis As Global.System.Nullable(Of Double), ByVal NettoPreis As Global.System.Nullable(Of Double), ByVal PreisBasis As Global.System.Nullable(Of Double), ByVal ProzentZuAbschlag As Global.System.Nullable(Of Double), ByVal waehlbar As Boolean, ByVal gewaehlt As Boolean, ByVal IsPaketAnfang As Boolean, ByVal IsPaketEnde As Boolean, ByVal IsPaketPos As Boolean, ByVal PosLöschen As Boolean, ByVal ArtikelPreispflege As Boolean) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(WarenkorbID,Integer)
            If (Richtung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Richtung")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Richtung,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(LfdNrInWarenkorb,Integer)
            If (SortID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SortID")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(SortID,String)
            End If
            If (HStufe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(HStufe.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(FormatID,Short)
            If (PosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PosReferenznummer")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(PosReferenznummer,String)
            End If
            If (UnterPosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UnterPosReferenznummer")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(UnterPosReferenznummer,String)
            End If
            If (HKZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(HKZ,String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(BestellNummer,String)
            End If
            If (OZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(OZ,String)
            End If
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(Eventual,Boolean)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(Alternativ,Boolean)
            If (Einheit Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Einheit,String)
            End If
            If (AnzeigeMenge.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(AnzeigeMenge.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Menge.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Menge.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Langtext Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Langtext,String)
            End If
            If (Kurztext Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Kurztext,String)
            End If
            If (MWST.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(MWST.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (HaendlerPositionsNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(HaendlerPositionsNr,String)
            End If
            If (HaendlerUnterPositionsNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(HaendlerUnterPositionsNr,String)
            End If
            If (Hinweis Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(Hinweis,String)
            End If
            If (Fehlercode.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Fehlercode.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Fehlertext Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(Fehlertext,String)
            End If
            If (AngebotsPreis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(AngebotsPreis.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (NettoPreis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(NettoPreis.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (PreisBasis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(PreisBasis.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (ProzentZuAbschlag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(ProzentZuAbschlag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(28).Value = CType(waehlbar,Boolean)
            Me.Adapter.InsertCommand.Parameters(29).Value = CType(gewaehlt,Boolean)
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(IsPaketAnfang,Boolean)
            Me.Adapter.InsertCommand.Parameters(31).Value = CType(IsPaketEnde,Boolean)
            Me.Adapter.InsertCommand.Parameters(32).Value = CType(IsPaketPos,Boolean)
            Me.Adapter.InsertCommand.Parameters(33).Value = CType(PosLöschen,Boolean)
            Me.Adapter.InsertCommand.Parameters(34).Value = CType(ArtikelPreispflege,Boolean)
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
        Public Overloads Overridable Function Update(ByVal WarenkorbID As Integer, ByVal Richtung As String, ByVal LfdNrInWarenkorb As Integer, ByVal SortID As String, ByVal HStufe As Global.System.Nullable(Of Short), ByVal FormatID As Short, ByVal PosReferenznummer As String, ByVal UnterPosReferenznummer As String, ByVal HKZ As String, ByVal BestellNummer As String, ByVal OZ As String, ByVal Eventual As Boolean, ByVal Alternativ As Boolean, ByVal Einheit As String, ByVal AnzeigeMenge As Global.System.Nullable(Of Double), ByVal Menge As Global.System.Nullable(Of Double), ByVal Langtext As String, ByVal Kurztext As String, ByVal MWST As Global.System.Nullable(Of Double), ByVal HaendlerPositionsNr As String, ByVal HaendlerUnterPositionsNr As String, ByVal Hinweis As String, ByVal Fehlercode As Global.System.Nullable(Of Integer), ByVal Fehlertext As String, ByVal AngebotsPreis As Global.System.Nullable(Of Double), ByVal NettoPreis As Global.System.Nullable(Of Double), ByVal PreisBasis As Global.System.Nullable(Of Double), ByVal ProzentZuAbschlag As Global.System.Nullable(Of Double), ByVal waehlbar As Boolean, ByVal gewaehlt As Boolean, ByVal IsPaketAnfang As Boolean, ByVal IsPaketEnde As Boolean, ByVal IsPaketPos As Boolean, ByVal PosLöschen As Boolean, ByVal ArtikelPreispflege As Boolean, ByVal Original_WarenkorbID As Integer, ByVal Original_Richtung As String, ByVal Original_LfdNrInWarenkorb As Integer, ByVal Original_SortID As String, ByVal Original_HStufe As Global.System.Nullable(Of Short), ByVal Original_FormatID As Short, ByVal Original_PosReferenznummer As String, ByVal Original_UnterPosReferenznummer As String, ByVal Original_HKZ As String, ByVal Original_BestellNummer As String, ByVal Original_OZ As String, ByVal Original_Eventual As Boolean, ByVal Original_Alternativ As Boolean, ByVal Original_Einheit As String, ByVal Original_AnzeigeMenge As Global.System.Nullable(Of Double), ByVal Original_Menge As Global.System.Nullable(Of Double), ByVal Original_MWST As Global.System.Nullable(Of Double), ByVal Original_HaendlerPositionsNr As String, ByVal Original_HaendlerUnterPositionsNr As String, ByVal Original_Fehlercode As Global.System.Nullable(Of Integer), ByVal Original_AngebotsPreis As Global.System.Nullable(Of Double), ByVal Original_NettoPreis As Global.System.Nullable(Of Double), ByVal Original_PreisBasis As Global.System.Nullable(Of Double), ByVal Original_ProzentZuAbschlag As Global.System.Nullable(Of Double), ByVal Original_waehlbar As Boolean, ByVal Original_gewaehlt As Boolean, ByVal Original_IsPaketAnfang As Boolean, ByVal Original_IsPaketEnde As Boolean, ByVal Original_IsPaketPos As Boolean, ByVal Original_PosLöschen As Boolean, ByVal Original_ArtikelPreispflege As Boolean) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(WarenkorbID,Integer)
            If (Richtung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Richtung")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Richtung,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(LfdNrInWarenkorb,Integer)
            If (SortID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SortID")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(SortID,String)
            End If
            If (HStufe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(HStufe.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(FormatID,Short)
            If (PosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PosReferenznummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(PosReferenznummer,String)
            End If
            If (UnterPosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UnterPosReferenznummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(UnterPosReferenznummer,String)
            End If
            If (HKZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(HKZ,String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(BestellNummer,String)
            End If
            If (OZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(OZ,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Eventual,Boolean)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Alternativ,Boolean)
            If (Einheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Einheit,String)
            End If
            If (AnzeigeMenge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(AnzeigeMenge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Menge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Menge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Langtext Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Langtext,String)
            End If
            If (Kurztext Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Kurztext,String)
            End If
            If (MWST.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(MWST.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (HaendlerPositionsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(HaendlerPositionsNr,String)
            End If
            If (HaendlerUnterPositionsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(HaendlerUnterPositionsNr,String)
            End If
            If (Hinweis Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Hinweis,String)
            End If
            If (Fehlercode.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Fehlercode.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Fehlertext Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Fehlertext,String)
            End If
            If (AngebotsPreis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(AngebotsPreis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (NettoPreis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(NettoPreis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (PreisBasis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(PreisBasis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (ProzentZuAbschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(ProzentZuAbschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(waehlbar,Boolean)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(gewaehlt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(IsPaketAnfang,Boolean)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(IsPaketEnde,Boolean)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(IsPaketPos,Boolean)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(PosLöschen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(ArtikelPreispflege,Boolean)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_WarenkorbID,Integer)
            If (Original_Richtung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Richtung")
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_Richtung,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_LfdNrInWarenkorb,Integer)
            If (Original_SortID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SortID")
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_SortID,String)
            End If
            If (Original_HStufe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_HStufe.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_FormatID,Short)
            If (Original_PosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PosReferenznummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_PosReferenznummer,String)
            End If
            If (Original_UnterPosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UnterPosReferenznummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_UnterPosReferenznummer,String)
            End If
            If (Original_HKZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_HKZ,String)
            End If
            If (Original_BestellNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_BestellNummer,String)
            End If
            If (Original_OZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_OZ,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_Eventual,Boolean)
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_Alternativ,Boolean)
            If (Original_Einheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_Einheit,String)
            End If
            If (Original_AnzeigeMenge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_AnzeigeMenge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (Original_Menge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_Menge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (Original_MWST.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_MWST.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (Original_HaendlerPositionsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_HaendlerPositionsNr,String)
            End If
            If (Original_HaendlerUnterPositionsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_HaendlerUnterPositionsNr,String)
            End If
            If (Original_Fehlercode.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_Fehlercode.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (Original_AngebotsPreis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_AngebotsPreis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            If (Original_NettoPreis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_NettoPreis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (Original_PreisBasis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_PreisBasis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (Original_ProzentZuAbschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_ProzentZuAbschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Original_waehlbar,Boolean)
            Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_gewaehlt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_IsPaketAnfang,Boolean)
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_IsPaketEnde,Boolean)
            Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Original_IsPaketPos,Boolean)
            Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_PosLöschen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Original_ArtikelPreispflege,Boolean)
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
        Public Overloads Overridable Function Update(ByVal SortID As String, ByVal HStufe As Global.System.Nullable(Of Short), ByVal FormatID As Short, ByVal PosReferenznummer As String, ByVal UnterPosReferenznummer As String, ByVal HKZ As String, ByVal BestellNummer As String, ByVal OZ As String, ByVal Eventual As Boolean, ByVal Alternativ As Boolean, ByVal Einheit As String, ByVal AnzeigeMenge As Global.System.Nullable(Of Double), ByVal Menge As Global.System.Nullable(Of Double), ByVal Langtext As String, ByVal Kurztext As String, ByVal MWST As Global.System.Nullable(Of Double), ByVal HaendlerPositionsNr As String, ByVal HaendlerUnterPositionsNr As String, ByVal Hinweis As String, ByVal Fehlercode As Global.System.Nullable(Of Integer), ByVal Fehlertext As String, ByVal AngebotsPreis As Global.System.Nullable(Of Double), ByVal NettoPreis As Global.System.Nullable(Of Double), ByVal PreisBasis As Global.System.Nullable(Of Double), ByVal ProzentZuAbschlag As Global.System.Nullable(Of Double), ByVal waehlbar As Boolean, ByVal gewaehlt As Boolean, ByVal IsPaketAnfang As Boolean, ByVal IsPaketEnde As Boolean, ByVal IsPaketPos As Boolean, ByVal PosLöschen As Boolean, ByVal ArtikelPreispflege As Boolean, ByVal Original_WarenkorbID As Integer, ByVal Original_Richtung As String, ByVal Original_LfdNrInWarenkorb As Integer, ByVal Original_SortID As String, ByVal Original_HStufe As Global.System.Nullable(Of Short), ByVal Original_FormatID As Short, ByVal Original_PosReferenznummer As String, ByVal Original_UnterPosReferenznummer As String, ByVal Original_HKZ As String, ByVal Original_BestellNummer As String, ByVal Original_OZ As String, ByVal Original_Eventual As Boolean, ByVal Original_Alternativ As Boolean, ByVal Original_Einheit As String, ByVal Original_AnzeigeMenge As Global.System.Nullable(Of Double), ByVal Original_Menge As Global.System.Nullable(Of Double), ByVal Original_MWST As Global.System.Nullable(Of Double), ByVal Original_HaendlerPositionsNr As String, ByVal Original_HaendlerUnterPositionsNr As String, ByVal Original_Fehlercode As Global.System.Nullable(Of Integer), ByVal Original_AngebotsPreis As Global.System.Nullable(Of Double), ByVal Original_NettoPreis As Global.System.Nullable(Of Double), ByVal Original_PreisBasis As Global.System.Nullable(Of Double), ByVal Original_ProzentZuAbschlag As Global.System.Nullable(Of Double), ByVal Original_waehlbar As Boolean, ByVal Original_gewaehlt As Boolean, ByVal Original_IsPaketAnfang As Boolean, ByVal Original_IsPaketEnde As Boolean, ByVal Original_IsPaketPos As Boolean, ByVal Original_PosLöschen As Boolean, ByVal Original_ArtikelPreispflege As Boolean) As Integer
            Return Me.Update(Original_WarenkorbID, Original_Richtung, Original_LfdNrInWarenkorb, SortID, HStufe, FormatID, PosReferenznummer, UnterPosReferenznummer, HKZ, BestellNummer, OZ, Eventual, Alternativ, Einheit, AnzeigeMenge, Menge, Langtext, Kurztext, MWST, HaendlerPositionsNr, HaendlerUnterPositionsNr, Hinweis, Fehlercode, Fehlertext, AngebotsPreis, NettoPreis, PreisBasis, ProzentZuAbschlag, waehlbar, gewaehlt, IsPaketAnfang, IsPaketEnde, IsPaketPos, PosLöschen, ArtikelPreispflege, Original_WarenkorbID, Original_Richtung, Original_LfdNrInWarenkorb, Original_SortID, Original_HStufe, Original_FormatID, Original_PosReferenznummer, Original_UnterPosReferenznummer, Original_HKZ, Original_BestellNummer, Original_OZ, Original_Eventual, Original_Alternativ, Original_Einheit, Original_AnzeigeMenge, Original_Menge, Original_MWST, Original_HaendlerPositionsNr, Original_HaendlerUnterPositionsNr, Original_Fehlercode, Original_AngebotsPreis, Original_NettoPreis, Original_PreisBasis, Original_ProzentZuAbschlag, Original_waehlbar, Original_gewaehlt, Original_IsPaketAnfang, Original_IsPaketEnde, Original_IsPaketPos, Original_PosLöschen, Original_ArtikelPreispflege)
        End Function
    End Class
    
End Namespace
