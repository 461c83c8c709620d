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
    Public Class WORK_RSS_ITEM_DISPLAYEDTableAdapter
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
            tableMapping.DataSetTable = "WORK_RSS_ITEM_DISPLAYED"
            tableMapping.ColumnMappings.Add("RSS_ID", "RSS_ID")
            tableMapping.ColumnMappings.Add("ITEM_ID", "ITEM_ID")
            tableMapping.ColumnMappings.Add("RSS_NAME", "RSS_NAME")
            tableMapping.ColumnMappings.Add("RSS_SERVICE_PRIORITY", "RSS_SERVICE_PRIORITY")
            tableMapping.ColumnMappings.Add("SERVICE_IIMAGE_URL", "SERVICE_IIMAGE_URL")
            tableMapping.ColumnMappings.Add("SERVICE_IIMAGE_DATA", "SERVICE_IIMAGE_DATA")
            tableMapping.ColumnMappings.Add("ITEM_PRIORITY", "ITEM_PRIORITY")
            tableMapping.ColumnMappings.Add("UNIQUE_ITEM_ID", "UNIQUE_ITEM_ID")
            tableMapping.ColumnMappings.Add("TITLE", "TITLE")
            tableMapping.ColumnMappings.Add("URL", "URL")
            tableMapping.ColumnMappings.Add("ITEM_IMAGE_URL", "ITEM_IMAGE_URL")
            tableMapping.ColumnMappings.Add("DESCRIPTION", "DESCRIPTION")
            tableMapping.ColumnMappings.Add("READED", "READED")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [main].[sqlite_default_schema].[WORK_RSS_ITEM_DISPLAYED] WHERE (([RSS"& _ 
                "_ID] = @Original_RSS_ID) AND ([ITEM_ID] = @Original_ITEM_ID) AND ([RSS_NAME] = @"& _ 
                "Original_RSS_NAME) AND ([RSS_SERVICE_PRIORITY] = @Original_RSS_SERVICE_PRIORITY)"& _ 
                " AND ([SERVICE_IIMAGE_URL] = @Original_SERVICE_IIMAGE_URL) AND ([SERVICE_IIMAGE_"& _ 
                "DATA] = @Original_SERVICE_IIMAGE_DATA) AND ([ITEM_PRIORITY] = @Original_ITEM_PRIO"& _ 
                "RITY) AND ([UNIQUE_ITEM_ID] = @Original_UNIQUE_ITEM_ID) AND ([TITLE] = @Original_"& _ 
                "TITLE) AND ([URL] = @Original_URL) AND ([ITEM_IMAGE_URL] = @Original_ITEM_IMAGE_U"& _ 
                "RL) AND ([DESCRIPTION] = @Original_DESCRIPTION) AND ([READED] = @Original_READED"& _ 
                "))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SQLite.SQLiteParameter = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ITEM_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "ITEM_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_NAME"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "RSS_NAME"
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
            param.ParameterName = "@Original_SERVICE_IIMAGE_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "SERVICE_IIMAGE_URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_SERVICE_IIMAGE_DATA"
            param.DbType = Global.System.Data.DbType.Binary
            param.DbType = Global.System.Data.DbType.Binary
            param.SourceColumn = "SERVICE_IIMAGE_DATA"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ITEM_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "ITEM_PRIORITY"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_UNIQUE_ITEM_ID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UNIQUE_ITEM_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_TITLE"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "TITLE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ITEM_IMAGE_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ITEM_IMAGE_URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_DESCRIPTION"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "DESCRIPTION"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_READED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "READED"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [main].[sqlite_default_schema].[WORK_RSS_ITEM_DISPLAYED] ([RSS_ID], ["& _ 
                "ITEM_ID], [RSS_NAME], [RSS_SERVICE_PRIORITY], [SERVICE_IIMAGE_URL], [SERVICE_IIMA"& _ 
                "GE_DATA], [ITEM_PRIORITY], [UNIQUE_ITEM_ID], [TITLE], [URL], [ITEM_IMAGE_URL], [D"& _ 
                "ESCRIPTION], [READED]) VALUES (@RSS_ID, @ITEM_ID, @RSS_NAME, @RSS_SERVICE_PRIORI"& _ 
                "TY, @SERVICE_IIMAGE_URL, @SERVICE_IIMAGE_DATA, @ITEM_PRIORITY, @UNIQUE_ITEM_ID, "& _ 
                "@TITLE, @URL, @ITEM_IMAGE_URL, @DESCRIPTION, @READED)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ITEM_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "ITEM_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_NAME"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "RSS_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_SERVICE_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "RSS_SERVICE_PRIORITY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@SERVICE_IIMAGE_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "SERVICE_IIMAGE_URL"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@SERVICE_IIMAGE_DATA"
            param.DbType = Global.System.Data.DbType.Binary
            param.DbType = Global.System.Data.DbType.Binary
            param.SourceColumn = "SERVICE_IIMAGE_DATA"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ITEM_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "ITEM_PRIORITY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@UNIQUE_ITEM_ID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UNIQUE_ITEM_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@TITLE"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "TITLE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "URL"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ITEM_IMAGE_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ITEM_IMAGE_URL"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@DESCRIPTION"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "DESCRIPTION"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@READED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "READED"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [main].[sqlite_default_schema].[WORK_RSS_ITEM_DISPLAYED] SET [RSS_ID] = @RS"& _ 
                "S_ID, [ITEM_ID] = @ITEM_ID, [RSS_NAME] = @RSS_NAME, [RSS_SERVICE_PRIORITY] = @RS"& _ 
                "S_SERVICE_PRIORITY, [SERVICE_IIMAGE_URL] = @SERVICE_IIMAGE_URL, [SERVICE_IIMAGE_"& _ 
                "DATA] = @SERVICE_IIMAGE_DATA, [ITEM_PRIORITY] = @ITEM_PRIORITY, [UNIQUE_ITEM_ID]"& _ 
                " = @UNIQUE_ITEM_ID, [TITLE] = @TITLE, [URL] = @URL, [ITEM_IMAGE_URL] = @ITEM_IMAG"& _ 
                "E_URL, [DESCRIPTION] = @DESCRIPTION, [READED] = @READED WHERE (([RSS_ID] = @Origi"& _ 
                "nal_RSS_ID) AND ([ITEM_ID] = @Original_ITEM_ID) AND ([RSS_NAME] = @Original_RSS_"& _ 
                "NAME) AND ([RSS_SERVICE_PRIORITY] = @Original_RSS_SERVICE_PRIORITY) AND ([SERVICE"& _ 
                "_IIMAGE_URL] = @Original_SERVICE_IIMAGE_URL) AND ([SERVICE_IIMAGE_DATA] = @Origi"& _ 
                "nal_SERVICE_IIMAGE_DATA) AND ([ITEM_PRIORITY] = @Original_ITEM_PRIORITY) AND ([UN"& _ 
                "IQUE_ITEM_ID] = @Original_UNIQUE_ITEM_ID) AND ([TITLE] = @Original_TITLE) AND ([U"& _ 
                "RL] = @Original_URL) AND ([ITEM_IMAGE_URL] = @Original_ITEM_IMAGE_URL) AND ([DESC"& _ 
                "RIPTION] = @Original_DESCRIPTION) AND ([READED] = @Original_READED))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ITEM_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "ITEM_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_NAME"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "RSS_NAME"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_SERVICE_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "RSS_SERVICE_PRIORITY"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@SERVICE_IIMAGE_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "SERVICE_IIMAGE_URL"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@SERVICE_IIMAGE_DATA"
            param.DbType = Global.System.Data.DbType.Binary
            param.DbType = Global.System.Data.DbType.Binary
            param.SourceColumn = "SERVICE_IIMAGE_DATA"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ITEM_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "ITEM_PRIORITY"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@UNIQUE_ITEM_ID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UNIQUE_ITEM_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@TITLE"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "TITLE"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "URL"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ITEM_IMAGE_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ITEM_IMAGE_URL"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@DESCRIPTION"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "DESCRIPTION"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@READED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "READED"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ITEM_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "ITEM_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_NAME"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "RSS_NAME"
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
            param.ParameterName = "@Original_SERVICE_IIMAGE_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "SERVICE_IIMAGE_URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_SERVICE_IIMAGE_DATA"
            param.DbType = Global.System.Data.DbType.Binary
            param.DbType = Global.System.Data.DbType.Binary
            param.SourceColumn = "SERVICE_IIMAGE_DATA"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ITEM_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "ITEM_PRIORITY"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_UNIQUE_ITEM_ID"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UNIQUE_ITEM_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_TITLE"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "TITLE"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ITEM_IMAGE_URL"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ITEM_IMAGE_URL"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_DESCRIPTION"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "DESCRIPTION"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_READED"
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.DbType = Global.System.Data.DbType.[Boolean]
            param.SourceColumn = "READED"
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
            Me._commandCollection = New Global.System.Data.SQLite.SQLiteCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT [RSS_ID], [ITEM_ID], [RSS_NAME], [RSS_SERVICE_PRIORITY], [SERVICE_IIMAGE_U"& _ 
                "RL], [SERVICE_IIMAGE_DATA], [ITEM_PRIORITY], [UNIQUE_ITEM_ID], [TITLE], [URL], [I"& _ 
                "TEM_IMAGE_URL], [DESCRIPTION], [READED] FROM [WORK_RSS_ITEM_DISPLAYED]"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As RssDbDataSet.WORK_RSS_ITEM_DISPLAYEDDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As RssDbDataSet.WORK_RSS_ITEM_DISPLAYEDDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As RssDbDataSet.WORK_RSS_ITEM_DISPLAYEDDataTable = New RssDbDataSet.WORK_RSS_ITEM_DISPLAYEDDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As RssDbDataSet.WORK_RSS_ITEM_DISPLAYEDDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As RssDbDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "WORK_RSS_ITEM_DISPLAYED")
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
        Public Overloads Overridable Function Delete(ByVal Original_RSS_ID As System.Guid, ByVal Original_ITEM_ID As System.Guid, ByVal Original_RSS_NAME As String, ByVal Original_RSS_SERVICE_PRIORITY As Long, ByVal Original_SERVICE_IIMAGE_URL As String, ByVal Original_SERVICE_IIMAGE_DATA() As Byte, ByVal Original_ITEM_PRIORITY As Long, ByVal Original_UNIQUE_ITEM_ID As String, ByVal Original_TITLE As String, ByVal Original_URL As String, ByVal Original_ITEM_IMAGE_URL As String, ByVal Original_DESCRIPTION As String, ByVal Original_READED As Boolean) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_RSS_ID,System.Guid)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_ITEM_ID,System.Guid)
            If (Original_RSS_NAME Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RSS_NAME")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_RSS_NAME,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_RSS_SERVICE_PRIORITY,Long)
            If (Original_SERVICE_IIMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SERVICE_IIMAGE_URL")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_SERVICE_IIMAGE_URL,String)
            End If
            If (Original_SERVICE_IIMAGE_DATA Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SERVICE_IIMAGE_DATA")
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_SERVICE_IIMAGE_DATA,Byte())
            End If
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_ITEM_PRIORITY,Long)
            If (Original_UNIQUE_ITEM_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UNIQUE_ITEM_ID")
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_UNIQUE_ITEM_ID,String)
            End If
            If (Original_TITLE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_TITLE")
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_TITLE,String)
            End If
            If (Original_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_URL")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_URL,String)
            End If
            If (Original_ITEM_IMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ITEM_IMAGE_URL")
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_ITEM_IMAGE_URL,String)
            End If
            If (Original_DESCRIPTION Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DESCRIPTION")
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_DESCRIPTION,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_READED,Boolean)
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
        Public Overloads Overridable Function Insert(ByVal RSS_ID As System.Guid, ByVal ITEM_ID As System.Guid, ByVal RSS_NAME As String, ByVal RSS_SERVICE_PRIORITY As Long, ByVal SERVICE_IIMAGE_URL As String, ByVal SERVICE_IIMAGE_DATA() As Byte, ByVal ITEM_PRIORITY As Long, ByVal UNIQUE_ITEM_ID As String, ByVal TITLE As String, ByVal URL As String, ByVal ITEM_IMAGE_URL As String, ByVal DESCRIPTION As String, ByVal READED As Boolean) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(RSS_ID,System.Guid)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(ITEM_ID,System.Guid)
            If (RSS_NAME Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RSS_NAME")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(RSS_NAME,String)
            End If
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(RSS_SERVICE_PRIORITY,Long)
            If (SERVICE_IIMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SERVICE_IIMAGE_URL")
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(SERVICE_IIMAGE_URL,String)
            End If
            If (SERVICE_IIMAGE_DATA Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SERVICE_IIMAGE_DATA")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(SERVICE_IIMAGE_DATA,Byte())
            End If
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(ITEM_PRIORITY,Long)
            If (UNIQUE_ITEM_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UNIQUE_ITEM_ID")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(UNIQUE_ITEM_ID,String)
            End If
            If (TITLE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TITLE")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(TITLE,String)
            End If
            If (URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("URL")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(URL,String)
            End If
            If (ITEM_IMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ITEM_IMAGE_URL")
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(ITEM_IMAGE_URL,String)
            End If
            If (DESCRIPTION Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DESCRIPTION")
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(DESCRIPTION,String)
            End If
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(READED,Boolean)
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
        Public Overloads Overridable Function Update(ByVal RSS_ID As System.Guid, ByVal ITEM_ID As System.Guid, ByVal RSS_NAME As String, ByVal RSS_SERVICE_PRIORITY As Long, ByVal SERVICE_IIMAGE_URL As String, ByVal SERVICE_IIMAGE_DATA() As Byte, ByVal ITEM_PRIORITY As Long, ByVal UNIQUE_ITEM_ID As String, ByVal TITLE As String, ByVal URL As String, ByVal ITEM_IMAGE_URL As String, ByVal DESCRIPTION As String, ByVal READED As Boolean, ByVal Original_RSS_ID As System.Guid, ByVal Original_ITEM_ID As System.Guid, ByVal Original_RSS_NAME As String, ByVal Original_RSS_SERVICE_PRIORITY As Long, ByVal Original_SERVICE_IIMAGE_URL As String, ByVal Original_SERVICE_IIMAGE_DATA() As Byte, ByVal Original_ITEM_PRIORITY As Long, ByVal Original_UNIQUE_ITEM_ID As String, ByVal Original_TITLE As String, ByVal Original_URL As String, ByVal Original_ITEM_IMAGE_URL As String, ByVal Original_DESCRIPTION As String, ByVal Original_READED As Boolean) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(RSS_ID,System.Guid)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ITEM_ID,System.Guid)
            If (RSS_NAME Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RSS_NAME")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(RSS_NAME,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(RSS_SERVICE_PRIORITY,Long)
            If (SERVICE_IIMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SERVICE_IIMAGE_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(SERVICE_IIMAGE_URL,String)
            End If
            If (SERVICE_IIMAGE_DATA Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SERVICE_IIMAGE_DATA")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(SERVICE_IIMAGE_DATA,Byte())
            End If
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(ITEM_PRIORITY,Long)
            If (UNIQUE_ITEM_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UNIQUE_ITEM_ID")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(UNIQUE_ITEM_ID,String)
            End If
            If (TITLE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TITLE")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(TITLE,String)
            End If
            If (URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(URL,String)
            End If
            If (ITEM_IMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ITEM_IMAGE_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(ITEM_IMAGE_URL,String)
            End If
            If (DESCRIPTION Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DESCRIPTION")
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(DESCRIPTION,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(READED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_RSS_ID,System.Guid)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_ITEM_ID,System.Guid)
            If (Original_RSS_NAME Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RSS_NAME")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_RSS_NAME,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_RSS_SERVICE_PRIORITY,Long)
            If (Original_SERVICE_IIMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SERVICE_IIMAGE_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_SERVICE_IIMAGE_URL,String)
            End If
            If (Original_SERVICE_IIMAGE_DATA Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SERVICE_IIMAGE_DATA")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_SERVICE_IIMAGE_DATA,Byte())
            End If
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_ITEM_PRIORITY,Long)
            If (Original_UNIQUE_ITEM_ID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UNIQUE_ITEM_ID")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_UNIQUE_ITEM_ID,String)
            End If
            If (Original_TITLE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_TITLE")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_TITLE,String)
            End If
            If (Original_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_URL,String)
            End If
            If (Original_ITEM_IMAGE_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ITEM_IMAGE_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_ITEM_IMAGE_URL,String)
            End If
            If (Original_DESCRIPTION Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DESCRIPTION")
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_DESCRIPTION,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_READED,Boolean)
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
        Public Overloads Overridable Function Update(ByVal RSS_NAME As String, ByVal RSS_SERVICE_PRIORITY As Long, ByVal SERVICE_IIMAGE_URL As String, ByVal SERVICE_IIMAGE_DATA() As Byte, ByVal ITEM_PRIORITY As Long, ByVal UNIQUE_ITEM_ID As String, ByVal TITLE As String, ByVal URL As String, ByVal ITEM_IMAGE_URL As String, ByVal DESCRIPTION As String, ByVal READED As Boolean, ByVal Original_RSS_ID As System.Guid, ByVal Original_ITEM_ID As System.Guid, ByVal Original_RSS_NAME As String, ByVal Original_RSS_SERVICE_PRIORITY As Long, ByVal Original_SERVICE_IIMAGE_URL As String, ByVal Original_SERVICE_IIMAGE_DATA() As Byte, ByVal Original_ITEM_PRIORITY As Long, ByVal Original_UNIQUE_ITEM_ID As String, ByVal Original_TITLE As String, ByVal Original_URL As String, ByVal Original_ITEM_IMAGE_URL As String, ByVal Original_DESCRIPTION As String, ByVal Original_READED As Boolean) As Integer
            Return Me.Update(Original_RSS_ID, Original_ITEM_ID, RSS_NAME, RSS_SERVICE_PRIORITY, SERVICE_IIMAGE_URL, SERVICE_IIMAGE_DATA, ITEM_PRIORITY, UNIQUE_ITEM_ID, TITLE, URL, ITEM_IMAGE_URL, DESCRIPTION, READED, Original_RSS_ID, Original_ITEM_ID, Original_RSS_NAME, Original_RSS_SERVICE_PRIORITY, Original_SERVICE_IIMAGE_URL, Original_SERVICE_IIMAGE_DATA, Original_ITEM_PRIORITY, Original_UNIQUE_ITEM_ID, Original_TITLE, Original_URL, Original_ITEM_IMAGE_URL, Original_DESCRIPTION, Original_READED)
        End Function
    End Class
    
End Namespace
