Namespace CongeDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class CongeTableAdapter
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
            tableMapping.DataSetTable = "Conge"
            tableMapping.ColumnMappings.Add("Groupe_avantage_id", "Groupe_avantage_id")
            tableMapping.ColumnMappings.Add("ferie_vac01", "ferie_vac01")
            tableMapping.ColumnMappings.Add("ferie_vac02", "ferie_vac02")
            tableMapping.ColumnMappings.Add("ferie_vac03", "ferie_vac03")
            tableMapping.ColumnMappings.Add("ferie_vac04", "ferie_vac04")
            tableMapping.ColumnMappings.Add("ferie_vac05", "ferie_vac05")
            tableMapping.ColumnMappings.Add("ferie_vac06", "ferie_vac06")
            tableMapping.ColumnMappings.Add("ferie_vac07", "ferie_vac07")
            tableMapping.ColumnMappings.Add("ferie_vac08", "ferie_vac08")
            tableMapping.ColumnMappings.Add("ferie_vac09", "ferie_vac09")
            tableMapping.ColumnMappings.Add("ferie_vac10", "ferie_vac10")
            tableMapping.ColumnMappings.Add("ferie_vac11", "ferie_vac11")
            tableMapping.ColumnMappings.Add("ferie_vac12", "ferie_vac12")
            tableMapping.ColumnMappings.Add("ferie_vac13", "ferie_vac13")
            tableMapping.ColumnMappings.Add("ferie_vac14", "ferie_vac14")
            tableMapping.ColumnMappings.Add("ferie_vac15", "ferie_vac15")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Conge] WHERE (([Groupe_avantage_id] = @Original_Groupe_avanta"& _ 
                "ge_id) AND ([ferie_vac01] = @Original_ferie_vac01) AND ([ferie_vac02] = @Origina"& _ 
                "l_ferie_vac02) AND ([ferie_vac03] = @Original_ferie_vac03) AND ([ferie_vac04] = "& _ 
                "@Original_ferie_vac04) AND ([ferie_vac05] = @Original_ferie_vac05) AND ([ferie_v"& _ 
                "ac06] = @Original_ferie_vac06) AND ([ferie_vac07] = @Original_ferie_vac07) AND (["& _ 
                "ferie_vac08] = @Original_ferie_vac08) AND ([ferie_vac09] = @Original_ferie_vac09)"& _ 
                " AND ([ferie_vac10] = @Original_ferie_vac10) AND ([ferie_vac11] = @Original_feri"& _ 
                "e_vac11) AND ([ferie_vac12] = @Original_ferie_vac12) AND ([ferie_vac13] = @Origi"& _ 
                "nal_ferie_vac13) AND ([ferie_vac14] = @Original_ferie_vac14) AND ([ferie_vac15] ="& _ 
                " @Original_ferie_vac15))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Groupe_avantage_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac01", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac01", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac02", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac02", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac03", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac03", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac04", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac04", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac05", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac05", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac06", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac06", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac07", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac07", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac08", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac08", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac09", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac09", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac10", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac10", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac11", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac11", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac12", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac12", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac13", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac13", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac14", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac14", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac15", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac15", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Conge] ([Groupe_avantage_id], [ferie_vac01], [ferie_vac02], [f"& _ 
                "erie_vac03], [ferie_vac04], [ferie_vac05], [ferie_vac06], [ferie_vac07], [ferie_v"& _ 
                "ac08], [ferie_vac09], [ferie_vac10], [ferie_vac11], [ferie_vac12], [ferie_vac13],"& _ 
                " [ferie_vac14], [ferie_vac15]) VALUES (@Groupe_avantage_id, @ferie_vac01, @ferie_"& _ 
                "vac02, @ferie_vac03, @ferie_vac04, @ferie_vac05, @ferie_vac06, @ferie_vac07, @fer"& _ 
                "ie_vac08, @ferie_vac09, @ferie_vac10, @ferie_vac11, @ferie_vac12, @ferie_vac13, @"& _ 
                "ferie_vac14, @ferie_vac15);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Groupe_avantage_id, ferie_vac01, ferie_vac02, ferie_"& _ 
                "vac03, ferie_vac04, ferie_vac05, ferie_vac06, ferie_vac07, ferie_vac08, ferie_vac"& _ 
                "09, ferie_vac10, ferie_vac11, ferie_vac12, ferie_vac13, ferie_vac14, ferie_vac15 "& _ 
                "FROM Conge WHERE (Groupe_avantage_id = @Groupe_avantage_id)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Groupe_avantage_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac01", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac01", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac02", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac02", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac03", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac03", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac04", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac04", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac05", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac05", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac06", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac06", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac07", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac07", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac08", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac08", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac09", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac09", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac10", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac10", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac11", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac11", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac12", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac12", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac13", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac13", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac14", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac14", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac15", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac15", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Conge] SET [Groupe_avantage_id] = @Groupe_avantage_id, [ferie_vac01"& _ 
                "] = @ferie_vac01, [ferie_vac02] = @ferie_vac02, [ferie_vac03] = @ferie_vac03, [fe"& _ 
                "rie_vac04] = @ferie_vac04, [ferie_vac05] = @ferie_vac05, [ferie_vac06] = @ferie_v"& _ 
                "ac06, [ferie_vac07] = @ferie_vac07, [ferie_vac08] = @ferie_vac08, [ferie_vac09] ="& _ 
                " @ferie_vac09, [ferie_vac10] = @ferie_vac10, [ferie_vac11] = @ferie_vac11, [ferie"& _ 
                "_vac12] = @ferie_vac12, [ferie_vac13] = @ferie_vac13, [ferie_vac14] = @ferie_vac1"& _ 
                "4, [ferie_vac15] = @ferie_vac15 WHERE (([Groupe_avantage_id] = @Original_Groupe_"& _ 
                "avantage_id) AND ([ferie_vac01] = @Original_ferie_vac01) AND ([ferie_vac02] = @Or"& _ 
                "iginal_ferie_vac02) AND ([ferie_vac03] = @Original_ferie_vac03) AND ([ferie_vac04"& _ 
                "] = @Original_ferie_vac04) AND ([ferie_vac05] = @Original_ferie_vac05) AND ([feri"& _ 
                "e_vac06] = @Original_ferie_vac06) AND ([ferie_vac07] = @Original_ferie_vac07) AND"& _ 
                " ([ferie_vac08] = @Original_ferie_vac08) AND ([ferie_vac09] = @Original_ferie_vac"& _ 
                "09) AND ([ferie_vac10] = @Original_ferie_vac10) AND ([ferie_vac11] = @Original_fe"& _ 
                "rie_vac11) AND ([ferie_vac12] = @Original_ferie_vac12) AND ([ferie_vac13] = @Orig"& _ 
                "inal_ferie_vac13) AND ([ferie_vac14] = @Original_ferie_vac14) AND ([ferie_vac15] "& _ 
                "= @Original_ferie_vac15));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Groupe_avantage_id, ferie_vac01, ferie_vac02, f"& _ 
                "erie_vac03, ferie_vac04, ferie_vac05, ferie_vac06, ferie_vac07, ferie_vac08, feri"& _ 
                "e_vac09, ferie_vac10, ferie_vac11, ferie_vac12, ferie_vac13, ferie_vac14, ferie_v"& _ 
                "ac15 FROM Conge WHERE (Groupe_avantage_id = @Groupe_avantage_id)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Groupe_avantage_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac01", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac01", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac02", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac02", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac03", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac03", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac04", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac04", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac05", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac05", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac06", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac06", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac07", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac07", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac08", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac08", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac09", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac09", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac10", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac10", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac11", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac11", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac12", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac12", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac13", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac13", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac14", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac14", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ferie_vac15", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac15", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Groupe_avantage_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac01", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac01", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac02", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac02", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac03", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac03", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac04", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac04", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac05", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac05", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac06", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac06", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac07", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac07", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac08", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac08", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac09", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac09", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac10", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac10", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac11", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac11", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac12", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac12", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac13", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac13", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac14", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac14", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ferie_vac15", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ferie_vac15", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.LORVODOR_B2AC9654_D116_4752_8DEA_7969E899A476ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT Groupe_avantage_id, ferie_vac01, ferie_vac02, ferie_vac03, ferie_vac04, fe"& _ 
                "rie_vac05, ferie_vac06, ferie_vac07, ferie_vac08, ferie_vac09, ferie_vac10, ferie"& _ 
                "_vac11, ferie_vac12, ferie_vac13, ferie_vac14, ferie_vac15 FROM dbo.Conge"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As CongeDataSet.CongeDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As CongeDataSet.CongeDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As CongeDataSet.CongeDataTable = New CongeDataSet.CongeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As CongeDataSet.CongeDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As CongeDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Conge")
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
        Public Overloads Overridable Function Delete(ByVal Original_Groupe_avantage_id As Integer, ByVal Original_ferie_vac01 As Boolean, ByVal Original_ferie_vac02 As Boolean, ByVal Original_ferie_vac03 As Boolean, ByVal Original_ferie_vac04 As Boolean, ByVal Original_ferie_vac05 As Boolean, ByVal Original_ferie_vac06 As Boolean, ByVal Original_ferie_vac07 As Boolean, ByVal Original_ferie_vac08 As Boolean, ByVal Original_ferie_vac09 As Boolean, ByVal Original_ferie_vac10 As Boolean, ByVal Original_ferie_vac11 As Boolean, ByVal Original_ferie_vac12 As Boolean, ByVal Original_ferie_vac13 As Boolean, ByVal Original_ferie_vac14 As Boolean, ByVal Original_ferie_vac15 As Boolean) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_Groupe_avantage_id,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_ferie_vac01,Boolean)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_ferie_vac02,Boolean)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_ferie_vac03,Boolean)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_ferie_vac04,Boolean)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_ferie_vac05,Boolean)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_ferie_vac06,Boolean)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_ferie_vac07,Boolean)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_ferie_vac08,Boolean)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_ferie_vac09,Boolean)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_ferie_vac10,Boolean)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_ferie_vac11,Boolean)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_ferie_vac12,Boolean)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_ferie_vac13,Boolean)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_ferie_vac14,Boolean)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_ferie_vac15,Boolean)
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
        Public Overloads Overridable Function Insert(ByVal Groupe_avantage_id As Integer, ByVal ferie_vac01 As Boolean, ByVal ferie_vac02 As Boolean, ByVal ferie_vac03 As Boolean, ByVal ferie_vac04 As Boolean, ByVal ferie_vac05 As Boolean, ByVal ferie_vac06 As Boolean, ByVal ferie_vac07 As Boolean, ByVal ferie_vac08 As Boolean, ByVal ferie_vac09 As Boolean, ByVal ferie_vac10 As Boolean, ByVal ferie_vac11 As Boolean, ByVal ferie_vac12 As Boolean, ByVal ferie_vac13 As Boolean, ByVal ferie_vac14 As Boolean, ByVal ferie_vac15 As Boolean) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(Groupe_avantage_id,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(ferie_vac01,Boolean)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(ferie_vac02,Boolean)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(ferie_vac03,Boolean)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(ferie_vac04,Boolean)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(ferie_vac05,Boolean)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(ferie_vac06,Boolean)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(ferie_vac07,Boolean)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(ferie_vac08,Boolean)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(ferie_vac09,Boolean)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(ferie_vac10,Boolean)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(ferie_vac11,Boolean)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(ferie_vac12,Boolean)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(ferie_vac13,Boolean)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(ferie_vac14,Boolean)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(ferie_vac15,Boolean)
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
        Public Overloads Overridable Function Update(ByVal Groupe_avantage_id As Integer, ByVal ferie_vac01 As Boolean, ByVal ferie_vac02 As Boolean, ByVal ferie_vac03 As Boolean, ByVal ferie_vac04 As Boolean, ByVal ferie_vac05 As Boolean, ByVal ferie_vac06 As Boolean, ByVal ferie_vac07 As Boolean, ByVal ferie_vac08 As Boolean, ByVal ferie_vac09 As Boolean, ByVal ferie_vac10 As Boolean, ByVal ferie_vac11 As Boolean, ByVal ferie_vac12 As Boolean, ByVal ferie_vac13 As Boolean, ByVal ferie_vac14 As Boolean, ByVal ferie_vac15 As Boolean, ByVal Original_Groupe_avantage_id As Integer, ByVal Original_ferie_vac01 As Boolean, ByVal Original_ferie_vac02 As Boolean, ByVal Original_ferie_vac03 As Boolean, ByVal Original_ferie_vac04 As Boolean, ByVal Original_ferie_vac05 As Boolean, ByVal Original_ferie_vac06 As Boolean, ByVal Original_ferie_vac07 As Boolean, ByVal Original_ferie_vac08 As Boolean, ByVal Original_ferie_vac09 As Boolean, ByVal Original_ferie_vac10 As Boolean, ByVal Original_ferie_vac11 As Boolean, ByVal Original_ferie_vac12 As Boolean, ByVal Original_ferie_vac13 As Boolean, ByVal Original_ferie_vac14 As Boolean, ByVal Original_ferie_vac15 As Boolean) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Groupe_avantage_id,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ferie_vac01,Boolean)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(ferie_vac02,Boolean)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(ferie_vac03,Boolean)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(ferie_vac04,Boolean)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(ferie_vac05,Boolean)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(ferie_vac06,Boolean)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(ferie_vac07,Boolean)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(ferie_vac08,Boolean)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(ferie_vac09,Boolean)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(ferie_vac10,Boolean)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(ferie_vac11,Boolean)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(ferie_vac12,Boolean)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(ferie_vac13,Boolean)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(ferie_vac14,Boolean)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(ferie_vac15,Boolean)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_Groupe_avantage_id,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_ferie_vac01,Boolean)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_ferie_vac02,Boolean)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_ferie_vac03,Boolean)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_ferie_vac04,Boolean)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_ferie_vac05,Boolean)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_ferie_vac06,Boolean)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_ferie_vac07,Boolean)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_ferie_vac08,Boolean)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_ferie_vac09,Boolean)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_ferie_vac10,Boolean)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_ferie_vac11,Boolean)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_ferie_vac12,Boolean)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_ferie_vac13,Boolean)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_ferie_vac14,Boolean)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_ferie_vac15,Boolean)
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
        Public Overloads Overridable Function Update(ByVal ferie_vac01 As Boolean, ByVal ferie_vac02 As Boolean, ByVal ferie_vac03 As Boolean, ByVal ferie_vac04 As Boolean, ByVal ferie_vac05 As Boolean, ByVal ferie_vac06 As Boolean, ByVal ferie_vac07 As Boolean, ByVal ferie_vac08 As Boolean, ByVal ferie_vac09 As Boolean, ByVal ferie_vac10 As Boolean, ByVal ferie_vac11 As Boolean, ByVal ferie_vac12 As Boolean, ByVal ferie_vac13 As Boolean, ByVal ferie_vac14 As Boolean, ByVal ferie_vac15 As Boolean, ByVal Original_Groupe_avantage_id As Integer, ByVal Original_ferie_vac01 As Boolean, ByVal Original_ferie_vac02 As Boolean, ByVal Original_ferie_vac03 As Boolean, ByVal Original_ferie_vac04 As Boolean, ByVal Original_ferie_vac05 As Boolean, ByVal Original_ferie_vac06 As Boolean, ByVal Original_ferie_vac07 As Boolean, ByVal Original_ferie_vac08 As Boolean, ByVal Original_ferie_vac09 As Boolean, ByVal Original_ferie_vac10 As Boolean, ByVal Original_ferie_vac11 As Boolean, ByVal Original_ferie_vac12 As Boolean, ByVal Original_ferie_vac13 As Boolean, ByVal Original_ferie_vac14 As Boolean, ByVal Original_ferie_vac15 As Boolean) As Integer
            Return Me.Update(Original_Groupe_avantage_id, ferie_vac01, ferie_vac02, ferie_vac03, ferie_vac04, ferie_vac05, ferie_vac06, ferie_vac07, ferie_vac08, ferie_vac09, ferie_vac10, ferie_vac11, ferie_vac12, ferie_vac13, ferie_vac14, ferie_vac15, Original_Groupe_avantage_id, Original_ferie_vac01, Original_ferie_vac02, Original_ferie_vac03, Original_ferie_vac04, Original_ferie_vac05, Original_ferie_vac06, Original_ferie_vac07, Original_ferie_vac08, Original_ferie_vac09, Original_ferie_vac10, Original_ferie_vac11, Original_ferie_vac12, Original_ferie_vac13, Original_ferie_vac14, Original_ferie_vac15)
        End Function
    End Class
    
End Namespace
