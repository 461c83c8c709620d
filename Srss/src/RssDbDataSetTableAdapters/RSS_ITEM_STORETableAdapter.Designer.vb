Namespace RssDbDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class RSS_ITEM_STORETableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SQLite.SQLiteDataAdapter
        
        Private _connection As Global.System.Data.SQLite.SQLiteConnection
        
        Private _transaction As Global.System.Data.SQLite.SQLiteTransaction
        
        Private _commandCollection() As Global.System.Data.SQLite.SQLiteCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SQLite.SQLiteDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SQLite.SQLiteConnection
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
                        CType(Me.CommandCollection(i),Global.System.Data.SQLite.SQLiteCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SQLite.SQLiteTransaction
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SQLite.SQLiteCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SQLite.SQLiteDataAdapter
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "RSS_ITEM_STORE"
            tableMapping.ColumnMappings.Add("RSS_ID", "RSS_ID")
            tableMapping.ColumnMappings.Add("ITEM_ID", "ITEM_ID")
            tableMapping.ColumnMappings.Add("UNIQUE_ITEM_ID", "UNIQUE_ITEM_ID")
            tableMapping.ColumnMappings.Add("TITLE", "TITLE")
            tableMapping.ColumnMappings.Add("URL", "URL")
            tableMapping.ColumnMappings.Add("IMAGE_URL", "IMAGE_URL")
            tableMapping.ColumnMappings.Add("DESCRIPTION", "DESCRIPTION")
            tableMapping.ColumnMappings.Add("DISPLAYED", "DISPLAYED")
            tableMapping.ColumnMappings.Add("READED", "READED")
            tableMapping.ColumnMappings.Add("REMOVED", "REMOVED")
            tableMapping.ColumnMappings.Add("INSERT_DATE", "INSERT_DATE")
            tableMapping.ColumnMappings.Add("INSERT_UID", "INSERT_UID")
            tableMapping.ColumnMappings.Add("UPDATE_DATE", "UPDATE_DATE")
            tableMapping.ColumnMappings.Add("UPDATE_UID", "UPDATE_UID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SQLite.SQLiteCommand
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [main].[sqlite_default_schema].[RSS_ITEM_STORE] WHERE (([RSS_ID] = @O"& _ 
                "riginal_RSS_ID) AND ([ITEM_ID] = @Original_ITEM_ID) AND ([UNIQUE_ITEM_ID] = @Ori"& _ 
                "ginal_UNIQUE_ITEM_ID) AND ([TITLE] = @Original_TITLE) AND ([URL] = @Original_URL"& _ 
                ") AND ([IMAGE_URL] = @Original_IMAGE_URL) AND ([DESCRIPTION] = @Original_DESCRIP"& _ 
                "TION) AND ([DISPLAYED] = @Original_DISPLAYED) AND ([READED] = @Original_READED) "& _ 
                "AND ([REMOVED] = @Original_REMOVED) AND ([INSERT_DATE] = @Original_INSERT_DATE) "& _ 
                "AND ([INSERT_UID] = @Original_INSERT_UID) AND ([UPDATE_DATE] = @Original_UPDATE_"& _ 
                "DATE) AND ([UPDATE_UID] = @Original_UPDATE_UID))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SQLite.SQLiteParameter = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_ITEM_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "ITEM_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_UNIQUE_ITEM_ID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UNIQUE_ITEM_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_TITLE"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "TITLE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_IMAGE_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IMAGE_URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_DESCRIPTION"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "DESCRIPTION"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_DISPLAYED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "DISPLAYED"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_READED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "READED"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_REMOVED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "REMOVED"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_INSERT_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "INSERT_DATE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_INSERT_UID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "INSERT_UID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_UPDATE_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "UPDATE_DATE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_UPDATE_UID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UPDATE_UID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.System.Data.SQLite.SQLiteCommand
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [main].[sqlite_default_schema].[RSS_ITEM_STORE] ([RSS_ID], [ITEM_ID],"& _ 
                " [UNIQUE_ITEM_ID], [TITLE], [URL], [IMAGE_URL], [DESCRIPTION], [DISPLAYED], [REA"& _ 
                "DED], [REMOVED], [INSERT_DATE], [INSERT_UID], [UPDATE_DATE], [UPDATE_UID]) VALUES"& _ 
                " (@RSS_ID, @ITEM_ID, @UNIQUE_ITEM_ID, @TITLE, @URL, @IMAGE_URL, @DESCRIPTION, @D"& _ 
                "ISPLAYED, @READED, @REMOVED, @INSERT_DATE, @INSERT_UID, @UPDATE_DATE, @UPDATE_UID"& _ 
                ")"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@ITEM_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "ITEM_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@UNIQUE_ITEM_ID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UNIQUE_ITEM_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@TITLE"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "TITLE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "URL"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IMAGE_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IMAGE_URL"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@DESCRIPTION"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "DESCRIPTION"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@DISPLAYED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "DISPLAYED"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@READED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "READED"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@REMOVED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "REMOVED"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@INSERT_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "INSERT_DATE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@INSERT_UID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "INSERT_UID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@UPDATE_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "UPDATE_DATE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@UPDATE_UID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UPDATE_UID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.System.Data.SQLite.SQLiteCommand
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [main].[sqlite_default_schema].[RSS_ITEM_STORE] SET [RSS_ID] = @RSS_ID, [I"& _ 
                "TEM_ID] = @ITEM_ID, [UNIQUE_ITEM_ID] = @UNIQUE_ITEM_ID, [TITLE] = @TITLE, [URL] "& _ 
                "= @URL, [IMAGE_URL] = @IMAGE_URL, [DESCRIPTION] = @DESCRIPTION, [DISPLAYED] = @D"& _ 
                "ISPLAYED, [READED] = @READED, [REMOVED] = @REMOVED, [INSERT_DATE] = @INSERT_DATE"& _ 
                ", [INSERT_UID] = @INSERT_UID, [UPDATE_DATE] = @UPDATE_DATE, [UPDATE_UID] = @UPDAT"& _ 
                "E_UID WHERE (([RSS_ID] = @Original_RSS_ID) AND ([ITEM_ID] = @Original_ITEM_ID) A"& _ 
                "ND ([UNIQUE_ITEM_ID] = @Original_UNIQUE_ITEM_ID) AND ([TITLE] = @Original_TITLE)"& _ 
                " AND ([URL] = @Original_URL) AND ([IMAGE_URL] = @Original_IMAGE_URL) AND ([DESCR"& _ 
                "IPTION] = @Original_DESCRIPTION) AND ([DISPLAYED] = @Original_DISPLAYED) AND ([RE"& _ 
                "ADED] = @Original_READED) AND ([REMOVED] = @Original_REMOVED) AND ([INSERT_DATE]"& _ 
                " = @Original_INSERT_DATE) AND ([INSERT_UID] = @Original_INSERT_UID) AND ([UPDATE"& _ 
                "_DATE] = @Original_UPDATE_DATE) AND ([UPDATE_UID] = @Original_UPDATE_UID))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@ITEM_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "ITEM_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@UNIQUE_ITEM_ID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UNIQUE_ITEM_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@TITLE"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "TITLE"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "URL"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IMAGE_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IMAGE_URL"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@DESCRIPTION"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "DESCRIPTION"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@DISPLAYED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "DISPLAYED"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@READED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "READED"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@REMOVED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "REMOVED"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@INSERT_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "INSERT_DATE"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@INSERT_UID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "INSERT_UID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@UPDATE_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "UPDATE_DATE"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@UPDATE_UID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UPDATE_UID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_ITEM_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "ITEM_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_UNIQUE_ITEM_ID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UNIQUE_ITEM_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_TITLE"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "TITLE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_IMAGE_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IMAGE_URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_DESCRIPTION"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "DESCRIPTION"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_DISPLAYED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "DISPLAYED"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_READED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "READED"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_REMOVED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "REMOVED"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_INSERT_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "INSERT_DATE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_INSERT_UID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "INSERT_UID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_UPDATE_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "UPDATE_DATE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_UPDATE_UID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UPDATE_UID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SQLite.SQLiteConnection
            Me._connection.ConnectionString = Global.Srss.My.MySettings.Default.RssDBConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SQLite.SQLiteCommand(7) {}
            Me._commandCollection(0) = New Global.System.Data.SQLite.SQLiteCommand
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT [RSS_ID], [ITEM_ID], [UNIQUE_ITEM_ID], [TITLE], [URL], [IMAGE_URL], [DESCRI"& _ 
                "PTION], [DISPLAYED], [READED], [REMOVED], [INSERT_DATE], [INSERT_UID], [UPDATE_DA"& _ 
                "TE], [UPDATE_UID] FROM [RSS_ITEM_STORE]"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SQLite.SQLiteCommand
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "DELETE FROM RSS_ITEM_STORE WHERE RSS_ID = ? and ITEM_ID = ?"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SQLite.SQLiteParameter = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = ""
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(1).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "ITEM_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = ""
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(1).Parameters.Add(param)
            Me._commandCollection(2) = New Global.System.Data.SQLite.SQLiteCommand
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "DELETE FROM RSS_ITEM_STORE WHERE RSS_ID = ?"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = ""
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(2).Parameters.Add(param)
            Me._commandCollection(3) = New Global.System.Data.SQLite.SQLiteCommand
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT RSS_ID, ITEM_ID, UNIQUE_ITEM_ID, TITLE, URL, IMAGE_URL, DESCRIPTION, DISPLA"& _ 
                "YED, READED, REMOVED, INSERT_DATE, INSERT_UID, UPDATE_DATE, UPDATE_UID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM RSS_ITEM_STORE"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE RSS_ID = ? and ITEM_ID = ?"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "RSS_ID"
            param.DbType = Global.System.Data.DbType.Object
            param.Size = 1024
            param.SourceColumn = "RSS_ID"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "ITEM_ID"
            param.DbType = Global.System.Data.DbType.Object
            param.Size = 1024
            param.SourceColumn = "ITEM_ID"
            Me._commandCollection(3).Parameters.Add(param)
            Me._commandCollection(4) = New Global.System.Data.SQLite.SQLiteCommand
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT        RSS_ID, ITEM_ID, UNIQUE_ITEM_ID, TITLE, URL, IMAGE_URL, DESCRIPTION,"& _ 
                " DISPLAYED, READED, REMOVED, INSERT_DATE, INSERT_UID, UPDATE_DATE, UPDATE_UID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         RSS_ITEM_STORE"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (RSS_ID"& _ 
                " = ?) AND (REMOVED = 0)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY    INSERT_DATE DESC"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = "RSS_ID"
            Me._commandCollection(4).Parameters.Add(param)
            Me._commandCollection(5) = New Global.System.Data.SQLite.SQLiteCommand
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT Count(UNIQUE_ITEM_ID) FROM RSS_ITEM_STORE WHERE Rss_ID = ? and UNIQUE_ITEM"& _ 
                "_ID=?"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = ""
            Me._commandCollection(5).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "UNIQUE_ITEM_ID"
            param.DbType = Global.System.Data.DbType.[String]
            param.Size = 1024
            param.SourceColumn = ""
            Me._commandCollection(5).Parameters.Add(param)
            Me._commandCollection(6) = New Global.System.Data.SQLite.SQLiteCommand
            Me._commandCollection(6).Connection = Me.Connection
            Me._commandCollection(6).CommandText = "UPDATE RSS_ITEM_STORE SET READED = ? WHERE RSS_ID = ? AND ITEM_ID = ?"
            Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "READED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.Size = 1024
            param.SourceColumn = "READED"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = "RSS_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "ITEM_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = "ITEM_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(6).Parameters.Add(param)
            Me._commandCollection(7) = New Global.System.Data.SQLite.SQLiteCommand
            Me._commandCollection(7).Connection = Me.Connection
            Me._commandCollection(7).CommandText = "UPDATE RSS_ITEM_STORE SET REMOVED = ? WHERE RSS_ID = ? AND ITEM_ID = ?"
            Me._commandCollection(7).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "REMOVED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.Size = 1024
            param.SourceColumn = "REMOVED"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = "RSS_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter
            param.ParameterName = "ITEM_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = "ITEM_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(7).Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As RssDbDataSet.RSS_ITEM_STOREDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As RssDbDataSet.RSS_ITEM_STOREDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As RssDbDataSet.RSS_ITEM_STOREDataTable = New RssDbDataSet.RSS_ITEM_STOREDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByKey(ByVal dataTable As RssDbDataSet.RSS_ITEM_STOREDataTable, ByVal RSS_ID As Object, ByVal ITEM_ID As Object) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (RSS_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RSS_ID")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(RSS_ID,Object)
            End If
            If (ITEM_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ITEM_ID")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(ITEM_ID,Object)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByKey(ByVal RSS_ID As Object, ByVal ITEM_ID As Object) As RssDbDataSet.RSS_ITEM_STOREDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (RSS_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RSS_ID")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(RSS_ID,Object)
            End If
            If (ITEM_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ITEM_ID")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(ITEM_ID,Object)
            End If
            Dim dataTable As RssDbDataSet.RSS_ITEM_STOREDataTable = New RssDbDataSet.RSS_ITEM_STOREDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByRSSID(ByVal RSS_ID As System.Guid) As RssDbDataSet.RSS_ITEM_STOREDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(RSS_ID,System.Guid)
            Dim dataTable As RssDbDataSet.RSS_ITEM_STOREDataTable = New RssDbDataSet.RSS_ITEM_STOREDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As RssDbDataSet.RSS_ITEM_STOREDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As RssDbDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "RSS_ITEM_STORE")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_RSS_ID As System.Guid, ByVal Original_ITEM_ID As System.Guid, ByVal Original_UNIQUE_ITEM_ID As String, ByVal Original_TITLE As String, ByVal Original_URL As String, ByVal Original_IMAGE_URL As String, ByVal Original_DESCRIPTION As String, ByVal Original_DISPLAYED As Boolean, ByVal Original_READED As Boolean, ByVal Original_REMOVED As Boolean, ByVal Original_INSERT_DATE As Date, ByVal Original_INSERT_UID As String, ByVal Original_UPDATE_DATE As Date, ByVal Original_UPDATE_UID As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_RSS_ID,System.Guid)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_ITEM_ID,System.Guid)
            If (Original_UNIQUE_ITEM_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UNIQUE_ITEM_ID")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_UNIQUE_ITEM_ID,String)
            End If
            If (Original_TITLE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_TITLE")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_TITLE,String)
            End If
            If (Original_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_URL")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_URL,String)
            End If
            If (Original_IMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_IMAGE_URL")
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_IMAGE_URL,String)
            End If
            If (Original_DESCRIPTION Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DESCRIPTION")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_DESCRIPTION,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_DISPLAYED,Boolean)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_READED,Boolean)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_REMOVED,Boolean)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_INSERT_DATE,Date)
            If (Original_INSERT_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_INSERT_UID")
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_INSERT_UID,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_UPDATE_DATE,Date)
            If (Original_UPDATE_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UPDATE_UID")
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_UPDATE_UID,String)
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal RSS_ID As System.Guid, ByVal ITEM_ID As System.Guid, ByVal UNIQUE_ITEM_ID As String, ByVal TITLE As String, ByVal URL As String, ByVal IMAGE_URL As String, ByVal DESCRIPTION As String, ByVal DISPLAYED As Boolean, ByVal READED As Boolean, ByVal REMOVED As Boolean, ByVal INSERT_DATE As Date, ByVal INSERT_UID As String, ByVal UPDATE_DATE As Date, ByVal UPDATE_UID As String) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(RSS_ID,System.Guid)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(ITEM_ID,System.Guid)
            If (UNIQUE_ITEM_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UNIQUE_ITEM_ID")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(UNIQUE_ITEM_ID,String)
            End If
            If (TITLE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TITLE")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(TITLE,String)
            End If
            If (URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("URL")
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(URL,String)
            End If
            If (IMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IMAGE_URL")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(IMAGE_URL,String)
            End If
            If (DESCRIPTION Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DESCRIPTION")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(DESCRIPTION,String)
            End If
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(DISPLAYED,Boolean)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(READED,Boolean)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(REMOVED,Boolean)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(INSERT_DATE,Date)
            If (INSERT_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("INSERT_UID")
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(INSERT_UID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(UPDATE_DATE,Date)
            If (UPDATE_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UPDATE_UID")
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(UPDATE_UID,String)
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal RSS_ID As System.Guid, ByVal ITEM_ID As System.Guid, ByVal UNIQUE_ITEM_ID As String, ByVal TITLE As String, ByVal URL As String, ByVal IMAGE_URL As String, ByVal DESCRIPTION As String, ByVal DISPLAYED As Boolean, ByVal READED As Boolean, ByVal REMOVED As Boolean, ByVal INSERT_DATE As Date, ByVal INSERT_UID As String, ByVal UPDATE_DATE As Date, ByVal UPDATE_UID As String, ByVal Original_RSS_ID As System.Guid, ByVal Original_ITEM_ID As System.Guid, ByVal Original_UNIQUE_ITEM_ID As String, ByVal Original_TITLE As String, ByVal Original_URL As String, ByVal Original_IMAGE_URL As String, ByVal Original_DESCRIPTION As String, ByVal Original_DISPLAYED As Boolean, ByVal Original_READED As Boolean, ByVal Original_REMOVED As Boolean, ByVal Original_INSERT_DATE As Date, ByVal Original_INSERT_UID As String, ByVal Original_UPDATE_DATE As Date, ByVal Original_UPDATE_UID As String) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(RSS_ID,System.Guid)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ITEM_ID,System.Guid)
            If (UNIQUE_ITEM_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UNIQUE_ITEM_ID")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(UNIQUE_ITEM_ID,String)
            End If
            If (TITLE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TITLE")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(TITLE,String)
            End If
            If (URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(URL,String)
            End If
            If (IMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IMAGE_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(IMAGE_URL,String)
            End If
            If (DESCRIPTION Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DESCRIPTION")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(DESCRIPTION,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(DISPLAYED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(READED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(REMOVED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(INSERT_DATE,Date)
            If (INSERT_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("INSERT_UID")
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(INSERT_UID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(UPDATE_DATE,Date)
            If (UPDATE_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UPDATE_UID")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(UPDATE_UID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_RSS_ID,System.Guid)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_ITEM_ID,System.Guid)
            If (Original_UNIQUE_ITEM_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UNIQUE_ITEM_ID")
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_UNIQUE_ITEM_ID,String)
            End If
            If (Original_TITLE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_TITLE")
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_TITLE,String)
            End If
            If (Original_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_URL,String)
            End If
            If (Original_IMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_IMAGE_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_IMAGE_URL,String)
            End If
            If (Original_DESCRIPTION Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DESCRIPTION")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_DESCRIPTION,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_DISPLAYED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_READED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_REMOVED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_INSERT_DATE,Date)
            If (Original_INSERT_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_INSERT_UID")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_INSERT_UID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_UPDATE_DATE,Date)
            If (Original_UPDATE_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UPDATE_UID")
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_UPDATE_UID,String)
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal UNIQUE_ITEM_ID As String, ByVal TITLE As String, ByVal URL As String, ByVal IMAGE_URL As String, ByVal DESCRIPTION As String, ByVal DISPLAYED As Boolean, ByVal READED As Boolean, ByVal REMOVED As Boolean, ByVal INSERT_DATE As Date, ByVal INSERT_UID As String, ByVal UPDATE_DATE As Date, ByVal UPDATE_UID As String, ByVal Original_RSS_ID As System.Guid, ByVal Original_ITEM_ID As System.Guid, ByVal Original_UNIQUE_ITEM_ID As String, ByVal Original_TITLE As String, ByVal Original_URL As String, ByVal Original_IMAGE_URL As String, ByVal Original_DESCRIPTION As String, ByVal Original_DISPLAYED As Boolean, ByVal Original_READED As Boolean, ByVal Original_REMOVED As Boolean, ByVal Original_INSERT_DATE As Date, ByVal Original_INSERT_UID As String, ByVal Original_UPDATE_DATE As Date, ByVal Original_UPDATE_UID As String) As Integer
            Return Me.Update(Original_RSS_ID, Original_ITEM_ID, UNIQUE_ITEM_ID, TITLE, URL, IMAGE_URL, DESCRIPTION, DISPLAYED, READED, REMOVED, INSERT_DATE, INSERT_UID, UPDATE_DATE, UPDATE_UID, Original_RSS_ID, Original_ITEM_ID, Original_UNIQUE_ITEM_ID, Original_TITLE, Original_URL, Original_IMAGE_URL, Original_DESCRIPTION, Original_DISPLAYED, Original_READED, Original_REMOVED, Original_INSERT_DATE, Original_INSERT_UID, Original_UPDATE_DATE, Original_UPDATE_UID)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteQueryKey(ByVal RSS_ID As System.Guid, ByVal ITEM_ID As System.Guid) As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(1)
            command.Parameters(0).Value = CType(RSS_ID,System.Guid)
            command.Parameters(1).Value = CType(ITEM_ID,System.Guid)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteQueryRSS_ID(ByVal RSS_ID As System.Guid) As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(2)
            command.Parameters(0).Value = CType(RSS_ID,System.Guid)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function ScalarQueryUniqueItem(ByVal RSS_ID As System.Guid, ByVal UNIQUE_ITEM_ID As String) As Object
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(5)
            command.Parameters(0).Value = CType(RSS_ID,System.Guid)
            If (UNIQUE_ITEM_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UNIQUE_ITEM_ID")
            Else
                command.Parameters(1).Value = CType(UNIQUE_ITEM_ID,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Object
            Try 
                returnValue = command.ExecuteScalar
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            If ((returnValue Is Nothing)  _
                        OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return Nothing
            Else
                Return CType(returnValue,Object)
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function UpdateQueryReaded(ByVal READED As Boolean, ByVal RSS_ID As System.Guid, ByVal ITEM_ID As System.Guid) As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(6)
            command.Parameters(0).Value = CType(READED,Boolean)
            command.Parameters(1).Value = CType(RSS_ID,System.Guid)
            command.Parameters(2).Value = CType(ITEM_ID,System.Guid)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function UpdateQueryRemoved(ByVal REMOVED As Boolean, ByVal RSS_ID As System.Guid, ByVal ITEM_ID As System.Guid) As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(7)
            command.Parameters(0).Value = CType(REMOVED,Boolean)
            command.Parameters(1).Value = CType(RSS_ID,System.Guid)
            command.Parameters(2).Value = CType(ITEM_ID,System.Guid)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
    End Class
    
End Namespace
