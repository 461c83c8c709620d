Option Strict Off
Option Explicit On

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
    Public Class RSS_SERVICETableAdapter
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
            Me._adapter = New Global.System.Data.SQLite.SQLiteDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "RSS_SERVICE"
            tableMapping.ColumnMappings.Add("RSS_ID", "RSS_ID")
            tableMapping.ColumnMappings.Add("RSS_NAME", "RSS_NAME")
            tableMapping.ColumnMappings.Add("RSS_URL", "RSS_URL")
            tableMapping.ColumnMappings.Add("ENABELED", "ENABELED")
            tableMapping.ColumnMappings.Add("COMMENT", "COMMENT")
            tableMapping.ColumnMappings.Add("RSS_SERVICE_PRIORITY", "RSS_SERVICE_PRIORITY")
            tableMapping.ColumnMappings.Add("UPDATE_INTERVAL", "UPDATE_INTERVAL")
            tableMapping.ColumnMappings.Add("ITEM_TYPE", "ITEM_TYPE")
            tableMapping.ColumnMappings.Add("IMAGE_URL", "IMAGE_URL")
            tableMapping.ColumnMappings.Add("IMAGE_DATA", "IMAGE_DATA")
            tableMapping.ColumnMappings.Add("INSERT_DATE", "INSERT_DATE")
            tableMapping.ColumnMappings.Add("INSERT_UID", "INSERT_UID")
            tableMapping.ColumnMappings.Add("UPDATE_DATE", "UPDATE_DATE")
            tableMapping.ColumnMappings.Add("UPDATE_UID", "UPDATE_UID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [main].[sqlite_default_schema].[RSS_SERVICE] WHERE (([RSS_ID] = @Ori"& _ 
                "ginal_RSS_ID) AND ([RSS_NAME] = @Original_RSS_NAME) AND ([RSS_URL] = @Original_"& _ 
                "RSS_URL) AND ([ENABELED] = @Original_ENABELED) AND ([COMMENT] = @Original_COMME"& _ 
                "NT) AND ([RSS_SERVICE_PRIORITY] = @Original_RSS_SERVICE_PRIORITY) AND ([UPDATE_I"& _ 
                "NTERVAL] = @Original_UPDATE_INTERVAL) AND ([ITEM_TYPE] = @Original_ITEM_TYPE) AN"& _ 
                "D ([IMAGE_URL] = @Original_IMAGE_URL) AND ([IMAGE_DATA] = @Original_IMAGE_DATA) "& _ 
                "AND ([INSERT_DATE] = @Original_INSERT_DATE) AND ([INSERT_UID] = @Original_INSERT"& _ 
                "_UID) AND ([UPDATE_DATE] = @Original_UPDATE_DATE) AND ([UPDATE_UID] = @Original_"& _ 
                "UPDATE_UID))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SQLite.SQLiteParameter = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_NAME"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "RSS_NAME"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_URL"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "RSS_URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ENABELED"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "ENABELED"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_COMMENT"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "COMMENT"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_SERVICE_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "RSS_SERVICE_PRIORITY"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_UPDATE_INTERVAL"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "UPDATE_INTERVAL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ITEM_TYPE"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ITEM_TYPE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IMAGE_URL"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IMAGE_URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IMAGE_DATA"
            param.DbType = Global.System.Data.DbType.Binary
            param.DbType = Global.System.Data.DbType.Binary
            param.SourceColumn = "IMAGE_DATA"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_INSERT_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "INSERT_DATE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_INSERT_UID"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "INSERT_UID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_UPDATE_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "UPDATE_DATE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_UPDATE_UID"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "UPDATE_UID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [main].[sqlite_default_schema].[RSS_SERVICE] ([RSS_ID], [RSS_NAME], "& _ 
                "[RSS_URL], [ENABELED], [COMMENT], [RSS_SERVICE_PRIORITY], [UPDATE_INTERVAL], [IT"& _ 
                "EM_TYPE], [IMAGE_URL], [IMAGE_DATA], [INSERT_DATE], [INSERT_UID], [UPDATE_DATE],"& _ 
                " [UPDATE_UID]) VALUES (@RSS_ID, @RSS_NAME, @RSS_URL, @ENABELED, @COMMENT, @RSS_S"& _ 
                "ERVICE_PRIORITY, @UPDATE_INTERVAL, @ITEM_TYPE, @IMAGE_URL, @IMAGE_DATA, @INSERT_"& _ 
                "DATE, @INSERT_UID, @UPDATE_DATE, @UPDATE_UID)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_NAME"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "RSS_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_URL"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "RSS_URL"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ENABELED"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "ENABELED"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@COMMENT"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "COMMENT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_SERVICE_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "RSS_SERVICE_PRIORITY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@UPDATE_INTERVAL"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "UPDATE_INTERVAL"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ITEM_TYPE"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ITEM_TYPE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IMAGE_URL"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IMAGE_URL"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IMAGE_DATA"
            param.DbType = Global.System.Data.DbType.Binary
            param.DbType = Global.System.Data.DbType.Binary
            param.SourceColumn = "IMAGE_DATA"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@INSERT_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "INSERT_DATE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@INSERT_UID"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "INSERT_UID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@UPDATE_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "UPDATE_DATE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@UPDATE_UID"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "UPDATE_UID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [main].[sqlite_default_schema].[RSS_SERVICE] SET [RSS_ID] = @RSS_ID, [RSS"& _ 
                "_NAME] = @RSS_NAME, [RSS_URL] = @RSS_URL, [ENABELED] = @ENABELED, [COMMENT] = @"& _ 
                "COMMENT, [RSS_SERVICE_PRIORITY] = @RSS_SERVICE_PRIORITY, [UPDATE_INTERVAL] = @UP"& _ 
                "DATE_INTERVAL, [ITEM_TYPE] = @ITEM_TYPE, [IMAGE_URL] = @IMAGE_URL, [IMAGE_DATA] "& _ 
                "= @IMAGE_DATA, [INSERT_DATE] = @INSERT_DATE, [INSERT_UID] = @INSERT_UID, [UPDATE"& _ 
                "_DATE] = @UPDATE_DATE, [UPDATE_UID] = @UPDATE_UID WHERE (([RSS_ID] = @Original_R"& _ 
                "SS_ID) AND ([RSS_NAME] = @Original_RSS_NAME) AND ([RSS_URL] = @Original_RSS_URL)"& _ 
                " AND ([ENABELED] = @Original_ENABELED) AND ([COMMENT] = @Original_COMMENT) AND ("& _ 
                "[RSS_SERVICE_PRIORITY] = @Original_RSS_SERVICE_PRIORITY) AND ([UPDATE_INTERVAL] "& _ 
                "= @Original_UPDATE_INTERVAL) AND ([ITEM_TYPE] = @Original_ITEM_TYPE) AND ([IMAGE"& _ 
                "_URL] = @Original_IMAGE_URL) AND ([IMAGE_DATA] = @Original_IMAGE_DATA) AND ([INS"& _ 
                "ERT_DATE] = @Original_INSERT_DATE) AND ([INSERT_UID] = @Original_INSERT_UID) AND"& _ 
                " ([UPDATE_DATE] = @Original_UPDATE_DATE) AND ([UPDATE_UID] = @Original_UPDATE_UI"& _ 
                "D))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_NAME"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "RSS_NAME"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_URL"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "RSS_URL"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ENABELED"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "ENABELED"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@COMMENT"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "COMMENT"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_SERVICE_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "RSS_SERVICE_PRIORITY"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@UPDATE_INTERVAL"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "UPDATE_INTERVAL"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ITEM_TYPE"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ITEM_TYPE"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IMAGE_URL"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IMAGE_URL"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IMAGE_DATA"
            param.DbType = Global.System.Data.DbType.Binary
            param.DbType = Global.System.Data.DbType.Binary
            param.SourceColumn = "IMAGE_DATA"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@INSERT_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "INSERT_DATE"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@INSERT_UID"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "INSERT_UID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@UPDATE_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "UPDATE_DATE"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@UPDATE_UID"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "UPDATE_UID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_NAME"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "RSS_NAME"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_URL"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "RSS_URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ENABELED"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "ENABELED"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_COMMENT"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "COMMENT"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_SERVICE_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "RSS_SERVICE_PRIORITY"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_UPDATE_INTERVAL"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "UPDATE_INTERVAL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ITEM_TYPE"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ITEM_TYPE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IMAGE_URL"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IMAGE_URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IMAGE_DATA"
            param.DbType = Global.System.Data.DbType.Binary
            param.DbType = Global.System.Data.DbType.Binary
            param.SourceColumn = "IMAGE_DATA"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_INSERT_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "INSERT_DATE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_INSERT_UID"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "INSERT_UID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_UPDATE_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "UPDATE_DATE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_UPDATE_UID"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "UPDATE_UID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SQLite.SQLiteConnection()
            Me._connection.ConnectionString = Global.Srss.My.MySettings.Default.RssDBConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SQLite.SQLiteCommand(2) {}
            Me._commandCollection(0) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT [RSS_ID], [RSS_NAME], [RSS_URL], [ENABELED], [COMMENT], [RSS_SERVICE_PRIO"& _ 
                "RITY], [UPDATE_INTERVAL], [ITEM_TYPE], [IMAGE_URL], [IMAGE_DATA], [INSERT_DATE],"& _ 
                " [INSERT_UID], [UPDATE_DATE], [UPDATE_UID] FROM [RSS_SERVICE]"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "DELETE FROM RSS_SERVICE"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "DELETE FROM RSS_SERVICE WHERE RSS_ID = ?"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SQLite.SQLiteParameter = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = ""
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(2).Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As RssDbDataSet.RSS_SERVICEDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As RssDbDataSet.RSS_SERVICEDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As RssDbDataSet.RSS_SERVICEDataTable = New RssDbDataSet.RSS_SERVICEDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As RssDbDataSet.RSS_SERVICEDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As RssDbDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "RSS_SERVICE")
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
        Public Overloads Overridable Function Delete(ByVal Original_RSS_ID As System.Guid, ByVal Original_RSS_NAME As String, ByVal Original_RSS_URL As String, ByVal Original_ENABELED As Boolean, ByVal Original_COMMENT As String, ByVal Original_RSS_SERVICE_PRIORITY As Long, ByVal Original_UPDATE_INTERVAL As Long, ByVal Original_ITEM_TYPE As String, ByVal Original_IMAGE_URL As String, ByVal Original_IMAGE_DATA() As Byte, ByVal Original_INSERT_DATE As Date, ByVal Original_INSERT_UID As String, ByVal Original_UPDATE_DATE As Date, ByVal Original_UPDATE_UID As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_RSS_ID,System.Guid)
            If (Original_RSS_NAME Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RSS_NAME")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_RSS_NAME,String)
            End If
            If (Original_RSS_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RSS_URL")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_RSS_URL,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_ENABELED,Boolean)
            If (Original_COMMENT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COMMENT")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_COMMENT,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_RSS_SERVICE_PRIORITY,Long)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_UPDATE_INTERVAL,Long)
            If (Original_ITEM_TYPE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ITEM_TYPE")
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_ITEM_TYPE,String)
            End If
            If (Original_IMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_IMAGE_URL")
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_IMAGE_URL,String)
            End If
            If (Original_IMAGE_DATA Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_IMAGE_DATA")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_IMAGE_DATA,Byte())
            End If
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
        Public Overloads Overridable Function Insert(ByVal RSS_ID As System.Guid, ByVal RSS_NAME As String, ByVal RSS_URL As String, ByVal ENABELED As Boolean, ByVal COMMENT As String, ByVal RSS_SERVICE_PRIORITY As Long, ByVal UPDATE_INTERVAL As Long, ByVal ITEM_TYPE As String, ByVal IMAGE_URL As String, ByVal IMAGE_DATA() As Byte, ByVal INSERT_DATE As Date, ByVal INSERT_UID As String, ByVal UPDATE_DATE As Date, ByVal UPDATE_UID As String) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(RSS_ID,System.Guid)
            If (RSS_NAME Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RSS_NAME")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(RSS_NAME,String)
            End If
            If (RSS_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RSS_URL")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(RSS_URL,String)
            End If
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(ENABELED,Boolean)
            If (COMMENT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COMMENT")
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(COMMENT,String)
            End If
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(RSS_SERVICE_PRIORITY,Long)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(UPDATE_INTERVAL,Long)
            If (ITEM_TYPE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ITEM_TYPE")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(ITEM_TYPE,String)
            End If
            If (IMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IMAGE_URL")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(IMAGE_URL,String)
            End If
            If (IMAGE_DATA Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IMAGE_DATA")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(IMAGE_DATA,Byte())
            End If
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
        Public Overloads Overridable Function Update(ByVal RSS_ID As System.Guid, ByVal RSS_NAME As String, ByVal RSS_URL As String, ByVal ENABELED As Boolean, ByVal COMMENT As String, ByVal RSS_SERVICE_PRIORITY As Long, ByVal UPDATE_INTERVAL As Long, ByVal ITEM_TYPE As String, ByVal IMAGE_URL As String, ByVal IMAGE_DATA() As Byte, ByVal INSERT_DATE As Date, ByVal INSERT_UID As String, ByVal UPDATE_DATE As Date, ByVal UPDATE_UID As String, ByVal Original_RSS_ID As System.Guid, ByVal Original_RSS_NAME As String, ByVal Original_RSS_URL As String, ByVal Original_ENABELED As Boolean, ByVal Original_COMMENT As String, ByVal Original_RSS_SERVICE_PRIORITY As Long, ByVal Original_UPDATE_INTERVAL As Long, ByVal Original_ITEM_TYPE As String, ByVal Original_IMAGE_URL As String, ByVal Original_IMAGE_DATA() As Byte, ByVal Original_INSERT_DATE As Date, ByVal Original_INSERT_UID As String, ByVal Original_UPDATE_DATE As Date, ByVal Original_UPDATE_UID As String) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(RSS_ID,System.Guid)
            If (RSS_NAME Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RSS_NAME")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(RSS_NAME,String)
            End If
            If (RSS_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RSS_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(RSS_URL,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(ENABELED,Boolean)
            If (COMMENT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COMMENT")
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(COMMENT,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(RSS_SERVICE_PRIORITY,Long)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(UPDATE_INTERVAL,Long)
            If (ITEM_TYPE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ITEM_TYPE")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(ITEM_TYPE,String)
            End If
            If (IMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IMAGE_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(IMAGE_URL,String)
            End If
            If (IMAGE_DATA Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IMAGE_DATA")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(IMAGE_DATA,Byte())
            End If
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
            If (Original_RSS_NAME Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RSS_NAME")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_RSS_NAME,String)
            End If
            If (Original_RSS_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RSS_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_RSS_URL,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_ENABELED,Boolean)
            If (Original_COMMENT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COMMENT")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_COMMENT,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_RSS_SERVICE_PRIORITY,Long)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_UPDATE_INTERVAL,Long)
            If (Original_ITEM_TYPE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ITEM_TYPE")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_ITEM_TYPE,String)
            End If
            If (Original_IMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_IMAGE_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_IMAGE_URL,String)
            End If
            If (Original_IMAGE_DATA Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_IMAGE_DATA")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_IMAGE_DATA,Byte())
            End If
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
        Public Overloads Overridable Function Update(ByVal RSS_NAME As String, ByVal RSS_URL As String, ByVal ENABELED As Boolean, ByVal COMMENT As String, ByVal RSS_SERVICE_PRIORITY As Long, ByVal UPDATE_INTERVAL As Long, ByVal ITEM_TYPE As String, ByVal IMAGE_URL As String, ByVal IMAGE_DATA() As Byte, ByVal INSERT_DATE As Date, ByVal INSERT_UID As String, ByVal UPDATE_DATE As Date, ByVal UPDATE_UID As String, ByVal Original_RSS_ID As System.Guid, ByVal Original_RSS_NAME As String, ByVal Original_RSS_URL As String, ByVal Original_ENABELED As Boolean, ByVal Original_COMMENT As String, ByVal Original_RSS_SERVICE_PRIORITY As Long, ByVal Original_UPDATE_INTERVAL As Long, ByVal Original_ITEM_TYPE As String, ByVal Original_IMAGE_URL As String, ByVal Original_IMAGE_DATA() As Byte, ByVal Original_INSERT_DATE As Date, ByVal Original_INSERT_UID As String, ByVal Original_UPDATE_DATE As Date, ByVal Original_UPDATE_UID As String) As Integer
            Return Me.Update(Original_RSS_ID, RSS_NAME, RSS_URL, ENABELED, COMMENT, RSS_SERVICE_PRIORITY, UPDATE_INTERVAL, ITEM_TYPE, IMAGE_URL, IMAGE_DATA, INSERT_DATE, INSERT_UID, UPDATE_DATE, UPDATE_UID, Original_RSS_ID, Original_RSS_NAME, Original_RSS_URL, Original_ENABELED, Original_COMMENT, Original_RSS_SERVICE_PRIORITY, Original_UPDATE_INTERVAL, Original_ITEM_TYPE, Original_IMAGE_URL, Original_IMAGE_DATA, Original_INSERT_DATE, Original_INSERT_UID, Original_UPDATE_DATE, Original_UPDATE_UID)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteQueryAll() As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(1)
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
        Public Overloads Overridable Function DeleteQueryKey(ByVal RSS_ID As System.Guid) As Integer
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
    End Class
    
End Namespace
