Namespace Grp_avntg_ss_t_avntgDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class grp_avntg_ss_t_avntgTableAdapter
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
            tableMapping.DataSetTable = "grp_avntg_ss_t_avntg"
            tableMapping.ColumnMappings.Add("Groupe_avantage_id", "Groupe_avantage_id")
            tableMapping.ColumnMappings.Add("Sous_type_avntg_id", "Sous_type_avntg_id")
            tableMapping.ColumnMappings.Add("grp_avntg_ss_t_avntg_TypeDonnee", "grp_avntg_ss_t_avntg_TypeDonnee")
            tableMapping.ColumnMappings.Add("grp_avntg_ss_t_avntg_Valeur", "grp_avntg_ss_t_avntg_Valeur")
            tableMapping.ColumnMappings.Add("grp_avntg_ss_t_avntg_Desc", "grp_avntg_ss_t_avntg_Desc")
            tableMapping.ColumnMappings.Add("grp_avntg_ss_t_avntg_Valeur_afich", "grp_avntg_ss_t_avntg_Valeur_afich")
            tableMapping.ColumnMappings.Add("grp_avntg_ss_t_avntg_Justification", "grp_avntg_ss_t_avntg_Justification")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[grp_avntg_ss_t_avntg] WHERE (([Groupe_avantage_id] = @Origina"& _ 
                "l_Groupe_avantage_id) AND ([Sous_type_avntg_id] = @Original_Sous_type_avntg_id)"& _ 
                " AND ((@IsNull_grp_avntg_ss_t_avntg_TypeDonnee = 1 AND [grp_avntg_ss_t_avntg_Typ"& _ 
                "eDonnee] IS NULL) OR ([grp_avntg_ss_t_avntg_TypeDonnee] = @Original_grp_avntg_ss"& _ 
                "_t_avntg_TypeDonnee)) AND ((@IsNull_grp_avntg_ss_t_avntg_Valeur = 1 AND [grp_avn"& _ 
                "tg_ss_t_avntg_Valeur] IS NULL) OR ([grp_avntg_ss_t_avntg_Valeur] = @Original_grp"& _ 
                "_avntg_ss_t_avntg_Valeur)) AND ((@IsNull_grp_avntg_ss_t_avntg_Valeur_afich = 1 A"& _ 
                "ND [grp_avntg_ss_t_avntg_Valeur_afich] IS NULL) OR ([grp_avntg_ss_t_avntg_Valeur"& _ 
                "_afich] = @Original_grp_avntg_ss_t_avntg_Valeur_afich)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Groupe_avantage_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sous_type_avntg_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sous_type_avntg_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_grp_avntg_ss_t_avntg_TypeDonnee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_TypeDonnee", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_grp_avntg_ss_t_avntg_TypeDonnee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_TypeDonnee", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_grp_avntg_ss_t_avntg_Valeur", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_Valeur", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_grp_avntg_ss_t_avntg_Valeur", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "grp_avntg_ss_t_avntg_Valeur", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_grp_avntg_ss_t_avntg_Valeur_afich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_Valeur_afich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_grp_avntg_ss_t_avntg_Valeur_afich", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "grp_avntg_ss_t_avntg_Valeur_afich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[grp_avntg_ss_t_avntg] ([Groupe_avantage_id], [Sous_type_avntg"& _ 
                "_id], [grp_avntg_ss_t_avntg_TypeDonnee], [grp_avntg_ss_t_avntg_Valeur], [grp_avn"& _ 
                "tg_ss_t_avntg_Desc], [grp_avntg_ss_t_avntg_Valeur_afich], [grp_avntg_ss_t_avntg_"& _ 
                "Justification]) VALUES (@Groupe_avantage_id, @Sous_type_avntg_id, @grp_avntg_ss_"& _ 
                "t_avntg_TypeDonnee, @grp_avntg_ss_t_avntg_Valeur, @grp_avntg_ss_t_avntg_Desc, @g"& _ 
                "rp_avntg_ss_t_avntg_Valeur_afich, @grp_avntg_ss_t_avntg_Justification);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Groupe_avantage_id,"& _ 
                " Sous_type_avntg_id, grp_avntg_ss_t_avntg_TypeDonnee, grp_avntg_ss_t_avntg_Vale"& _ 
                "ur, grp_avntg_ss_t_avntg_Desc, grp_avntg_ss_t_avntg_Valeur_afich, grp_avntg_ss_t"& _ 
                "_avntg_Justification FROM grp_avntg_ss_t_avntg WHERE (Groupe_avantage_id = @Grou"& _ 
                "pe_avantage_id) AND (Sous_type_avntg_id = @Sous_type_avntg_id)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Groupe_avantage_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sous_type_avntg_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sous_type_avntg_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@grp_avntg_ss_t_avntg_TypeDonnee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_TypeDonnee", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@grp_avntg_ss_t_avntg_Valeur", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "grp_avntg_ss_t_avntg_Valeur", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@grp_avntg_ss_t_avntg_Desc", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_Desc", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@grp_avntg_ss_t_avntg_Valeur_afich", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "grp_avntg_ss_t_avntg_Valeur_afich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@grp_avntg_ss_t_avntg_Justification", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_Justification", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[grp_avntg_ss_t_avntg] SET [Groupe_avantage_id] = @Groupe_avantage_i"& _ 
                "d, [Sous_type_avntg_id] = @Sous_type_avntg_id, [grp_avntg_ss_t_avntg_TypeDonnee]"& _ 
                " = @grp_avntg_ss_t_avntg_TypeDonnee, [grp_avntg_ss_t_avntg_Valeur] = @grp_avntg_"& _ 
                "ss_t_avntg_Valeur, [grp_avntg_ss_t_avntg_Desc] = @grp_avntg_ss_t_avntg_Desc, [gr"& _ 
                "p_avntg_ss_t_avntg_Valeur_afich] = @grp_avntg_ss_t_avntg_Valeur_afich, [grp_avnt"& _ 
                "g_ss_t_avntg_Justification] = @grp_avntg_ss_t_avntg_Justification WHERE (([Group"& _ 
                "e_avantage_id] = @Original_Groupe_avantage_id) AND ([Sous_type_avntg_id] = @Orig"& _ 
                "inal_Sous_type_avntg_id) AND ((@IsNull_grp_avntg_ss_t_avntg_TypeDonnee = 1 AND ["& _ 
                "grp_avntg_ss_t_avntg_TypeDonnee] IS NULL) OR ([grp_avntg_ss_t_avntg_TypeDonnee] "& _ 
                "= @Original_grp_avntg_ss_t_avntg_TypeDonnee)) AND ((@IsNull_grp_avntg_ss_t_avntg"& _ 
                "_Valeur = 1 AND [grp_avntg_ss_t_avntg_Valeur] IS NULL) OR ([grp_avntg_ss_t_avntg"& _ 
                "_Valeur] = @Original_grp_avntg_ss_t_avntg_Valeur)) AND ((@IsNull_grp_avntg_ss_t_"& _ 
                "avntg_Valeur_afich = 1 AND [grp_avntg_ss_t_avntg_Valeur_afich] IS NULL) OR ([grp"& _ 
                "_avntg_ss_t_avntg_Valeur_afich] = @Original_grp_avntg_ss_t_avntg_Valeur_afich)))"& _ 
                ";"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Groupe_avantage_id, Sous_type_avntg_id, grp_avntg_ss_t_av"& _ 
                "ntg_TypeDonnee, grp_avntg_ss_t_avntg_Valeur, grp_avntg_ss_t_avntg_Desc, grp_avnt"& _ 
                "g_ss_t_avntg_Valeur_afich, grp_avntg_ss_t_avntg_Justification FROM grp_avntg_ss_"& _ 
                "t_avntg WHERE (Groupe_avantage_id = @Groupe_avantage_id) AND (Sous_type_avntg_id"& _ 
                " = @Sous_type_avntg_id)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Groupe_avantage_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sous_type_avntg_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sous_type_avntg_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@grp_avntg_ss_t_avntg_TypeDonnee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_TypeDonnee", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@grp_avntg_ss_t_avntg_Valeur", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "grp_avntg_ss_t_avntg_Valeur", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@grp_avntg_ss_t_avntg_Desc", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_Desc", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@grp_avntg_ss_t_avntg_Valeur_afich", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "grp_avntg_ss_t_avntg_Valeur_afich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@grp_avntg_ss_t_avntg_Justification", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_Justification", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Groupe_avantage_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sous_type_avntg_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sous_type_avntg_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_grp_avntg_ss_t_avntg_TypeDonnee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_TypeDonnee", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_grp_avntg_ss_t_avntg_TypeDonnee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_TypeDonnee", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_grp_avntg_ss_t_avntg_Valeur", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_Valeur", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_grp_avntg_ss_t_avntg_Valeur", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "grp_avntg_ss_t_avntg_Valeur", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_grp_avntg_ss_t_avntg_Valeur_afich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "grp_avntg_ss_t_avntg_Valeur_afich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_grp_avntg_ss_t_avntg_Valeur_afich", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "grp_avntg_ss_t_avntg_Valeur_afich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.LORVODOR_3C4C1F58_D075_4B8D_8A91_6063CA79043EConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT Groupe_avantage_id, Sous_type_avntg_id, grp_avntg_ss_t_avntg_TypeDonnee, "& _ 
                "grp_avntg_ss_t_avntg_Valeur, grp_avntg_ss_t_avntg_Desc, grp_avntg_ss_t_avntg_Val"& _ 
                "eur_afich, grp_avntg_ss_t_avntg_Justification FROM dbo.grp_avntg_ss_t_avntg"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Grp_avntg_ss_t_avntgDataSet.grp_avntg_ss_t_avntgDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As Grp_avntg_ss_t_avntgDataSet.grp_avntg_ss_t_avntgDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As Grp_avntg_ss_t_avntgDataSet.grp_avntg_ss_t_avntgDataTable = New Grp_avntg_ss_t_avntgDataSet.grp_avntg_ss_t_avntgDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As Grp_avntg_ss_t_avntgDataSet.grp_avntg_ss_t_avntgDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As Grp_avntg_ss_t_avntgDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "grp_avntg_ss_t_avntg")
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
        Public Overloads Overridable Function Delete(ByVal Original_Groupe_avantage_id As Integer, ByVal Original_Sous_type_avntg_id As Integer, ByVal Original_grp_avntg_ss_t_avntg_TypeDonnee As Global.System.Nullable(Of Integer), ByVal Original_grp_avntg_ss_t_avntg_Valeur As Global.System.Nullable(Of Decimal), ByVal Original_grp_avntg_ss_t_avntg_Valeur_afich As Global.System.Nullable(Of Decimal)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_Groupe_avantage_id,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Sous_type_avntg_id,Integer)
            If (Original_grp_avntg_ss_t_avntg_TypeDonnee.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_grp_avntg_ss_t_avntg_TypeDonnee.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Original_grp_avntg_ss_t_avntg_Valeur.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_grp_avntg_ss_t_avntg_Valeur.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Original_grp_avntg_ss_t_avntg_Valeur_afich.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_grp_avntg_ss_t_avntg_Valeur_afich.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Insert(ByVal Groupe_avantage_id As Integer, ByVal Sous_type_avntg_id As Integer, ByVal grp_avntg_ss_t_avntg_TypeDonnee As Global.System.Nullable(Of Integer), ByVal grp_avntg_ss_t_avntg_Valeur As Global.System.Nullable(Of Decimal), ByVal grp_avntg_ss_t_avntg_Desc As String, ByVal grp_avntg_ss_t_avntg_Valeur_afich As Global.System.Nullable(Of Decimal), ByVal grp_avntg_ss_t_avntg_Justification As String) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(Groupe_avantage_id,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(Sous_type_avntg_id,Integer)
            If (grp_avntg_ss_t_avntg_TypeDonnee.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(grp_avntg_ss_t_avntg_TypeDonnee.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (grp_avntg_ss_t_avntg_Valeur.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(grp_avntg_ss_t_avntg_Valeur.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (grp_avntg_ss_t_avntg_Desc Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(grp_avntg_ss_t_avntg_Desc,String)
            End If
            If (grp_avntg_ss_t_avntg_Valeur_afich.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(grp_avntg_ss_t_avntg_Valeur_afich.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (grp_avntg_ss_t_avntg_Justification Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(grp_avntg_ss_t_avntg_Justification,String)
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
        Public Overloads Overridable Function Update(ByVal Groupe_avantage_id As Integer, ByVal Sous_type_avntg_id As Integer, ByVal grp_avntg_ss_t_avntg_TypeDonnee As Global.System.Nullable(Of Integer), ByVal grp_avntg_ss_t_avntg_Valeur As Global.System.Nullable(Of Decimal), ByVal grp_avntg_ss_t_avntg_Desc As String, ByVal grp_avntg_ss_t_avntg_Valeur_afich As Global.System.Nullable(Of Decimal), ByVal grp_avntg_ss_t_avntg_Justification As String, ByVal Original_Groupe_avantage_id As Integer, ByVal Original_Sous_type_avntg_id As Integer, ByVal Original_grp_avntg_ss_t_avntg_TypeDonnee As Global.System.Nullable(Of Integer), ByVal Original_grp_avntg_ss_t_avntg_Valeur As Global.System.Nullable(Of Decimal), ByVal Original_grp_avntg_ss_t_avntg_Valeur_afich As Global.System.Nullable(Of Decimal)) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Groupe_avantage_id,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Sous_type_avntg_id,Integer)
            If (grp_avntg_ss_t_avntg_TypeDonnee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(grp_avntg_ss_t_avntg_TypeDonnee.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (grp_avntg_ss_t_avntg_Valeur.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(grp_avntg_ss_t_avntg_Valeur.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (grp_avntg_ss_t_avntg_Desc Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(grp_avntg_ss_t_avntg_Desc,String)
            End If
            If (grp_avntg_ss_t_avntg_Valeur_afich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(grp_avntg_ss_t_avntg_Valeur_afich.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (grp_avntg_ss_t_avntg_Justification Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(grp_avntg_ss_t_avntg_Justification,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Original_Groupe_avantage_id,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_Sous_type_avntg_id,Integer)
            If (Original_grp_avntg_ss_t_avntg_TypeDonnee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_grp_avntg_ss_t_avntg_TypeDonnee.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Original_grp_avntg_ss_t_avntg_Valeur.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_grp_avntg_ss_t_avntg_Valeur.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Original_grp_avntg_ss_t_avntg_Valeur_afich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_grp_avntg_ss_t_avntg_Valeur_afich.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Update(ByVal grp_avntg_ss_t_avntg_TypeDonnee As Global.System.Nullable(Of Integer), ByVal grp_avntg_ss_t_avntg_Valeur As Global.System.Nullable(Of Decimal), ByVal grp_avntg_ss_t_avntg_Desc As String, ByVal grp_avntg_ss_t_avntg_Valeur_afich As Global.System.Nullable(Of Decimal), ByVal grp_avntg_ss_t_avntg_Justification As String, ByVal Original_Groupe_avantage_id As Integer, ByVal Original_Sous_type_avntg_id As Integer, ByVal Original_grp_avntg_ss_t_avntg_TypeDonnee As Global.System.Nullable(Of Integer), ByVal Original_grp_avntg_ss_t_avntg_Valeur As Global.System.Nullable(Of Decimal), ByVal Original_grp_avntg_ss_t_avntg_Valeur_afich As Global.System.Nullable(Of Decimal)) As Integer
            Return Me.Update(Original_Groupe_avantage_id, Original_Sous_type_avntg_id, grp_avntg_ss_t_avntg_TypeDonnee, grp_avntg_ss_t_avntg_Valeur, grp_avntg_ss_t_avntg_Desc, grp_avntg_ss_t_avntg_Valeur_afich, grp_avntg_ss_t_avntg_Justification, Original_Groupe_avantage_id, Original_Sous_type_avntg_id, Original_grp_avntg_ss_t_avntg_TypeDonnee, Original_grp_avntg_ss_t_avntg_Valeur, Original_grp_avntg_ss_t_avntg_Valeur_afich)
        End Function
    End Class
    
End Namespace
