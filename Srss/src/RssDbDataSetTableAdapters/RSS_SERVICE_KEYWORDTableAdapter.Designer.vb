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
    Public Class RSS_SERVICE_KEYWORDTableAdapter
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
            tableMapping.DataSetTable = "RSS_SERVICE_KEYWORD"
            tableMapping.ColumnMappings.Add("RSS_ID", "RSS_ID")
            tableMapping.ColumnMappings.Add("KEYWORD_ID", "KEYWORD_ID")
            tableMapping.ColumnMappings.Add("ENABELED", "ENABELED")
            tableMapping.ColumnMappings.Add("COMMENT", "COMMENT")
            tableMapping.ColumnMappings.Add("KEYWORD_PRIORITY", "KEYWORD_PRIORITY")
            tableMapping.ColumnMappings.Add("INSERT_DATE", "INSERT_DATE")
            tableMapping.ColumnMappings.Add("INSERT_UID", "INSERT_UID")
            tableMapping.ColumnMappings.Add("UPDATE_DATE", "UPDATE_DATE")
            tableMapping.ColumnMappings.Add("UPDATE_UID", "UPDATE_UID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [main].[sqlite_default_schema].[RSS_SERVICE_KEYWORD] WHERE (([RSS_ID]"& _ 
                " = @Original_RSS_ID) AND ([KEYWORD_ID] = @Original_KEYWORD_ID) AND ([ENABELED] ="& _ 
                " @Original_ENABELED) AND ([COMMENT] = @Original_COMMENT) AND ([KEYWORD_PRIORITY]"& _ 
                " = @Original_KEYWORD_PRIORITY) AND ([INSERT_DATE] = @Original_INSERT_DATE) AND ("& _ 
                "[INSERT_UID] = @Original_INSERT_UID) AND ([UPDATE_DATE] = @Original_UPDATE_DATE)"& _ 
                " AND ([UPDATE_UID] = @Original_UPDATE_UID))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SQLite.SQLiteParameter = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_KEYWORD_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "KEYWORD_ID"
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
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "COMMENT"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_KEYWORD_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "KEYWORD_PRIORITY"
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
            param.DbType = Global.System.Data.DbType.[String]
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
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UPDATE_UID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [main].[sqlite_default_schema].[RSS_SERVICE_KEYWORD] ([RSS_ID], [KEYWO"& _ 
                "RD_ID], [ENABELED], [COMMENT], [KEYWORD_PRIORITY], [INSERT_DATE], [INSERT_UID], "& _ 
                "[UPDATE_DATE], [UPDATE_UID]) VALUES (@RSS_ID, @KEYWORD_ID, @ENABELED, @COMMENT, "& _ 
                "@KEYWORD_PRIORITY, @INSERT_DATE, @INSERT_UID, @UPDATE_DATE, @UPDATE_UID)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@KEYWORD_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "KEYWORD_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ENABELED"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "ENABELED"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@COMMENT"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "COMMENT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@KEYWORD_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "KEYWORD_PRIORITY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@INSERT_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "INSERT_DATE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@INSERT_UID"
            param.DbType = Global.System.Data.DbType.[String]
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
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UPDATE_UID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [main].[sqlite_default_schema].[RSS_SERVICE_KEYWORD] SET [RSS_ID] = @RSS_ID"& _ 
                ", [KEYWORD_ID] = @KEYWORD_ID, [ENABELED] = @ENABELED, [COMMENT] = @COMMENT, [KEY"& _ 
                "WORD_PRIORITY] = @KEYWORD_PRIORITY, [INSERT_DATE] = @INSERT_DATE, [INSERT_UID] ="& _ 
                " @INSERT_UID, [UPDATE_DATE] = @UPDATE_DATE, [UPDATE_UID] = @UPDATE_UID WHERE (([R"& _ 
                "SS_ID] = @Original_RSS_ID) AND ([KEYWORD_ID] = @Original_KEYWORD_ID) AND ([ENABE"& _ 
                "LED] = @Original_ENABELED) AND ([COMMENT] = @Original_COMMENT) AND ([KEYWORD_PRI"& _ 
                "ORITY] = @Original_KEYWORD_PRIORITY) AND ([INSERT_DATE] = @Original_INSERT_DATE)"& _ 
                " AND ([INSERT_UID] = @Original_INSERT_UID) AND ([UPDATE_DATE] = @Original_UPDATE"& _ 
                "_DATE) AND ([UPDATE_UID] = @Original_UPDATE_UID))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "RSS_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@KEYWORD_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "KEYWORD_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ENABELED"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "ENABELED"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@COMMENT"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "COMMENT"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@KEYWORD_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "KEYWORD_PRIORITY"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@INSERT_DATE"
            param.DbType = Global.System.Data.DbType.DateTime
            param.DbType = Global.System.Data.DbType.DateTime
            param.SourceColumn = "INSERT_DATE"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@INSERT_UID"
            param.DbType = Global.System.Data.DbType.[String]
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
            param.DbType = Global.System.Data.DbType.[String]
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
            param.ParameterName = "@Original_KEYWORD_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.SourceColumn = "KEYWORD_ID"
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
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "COMMENT"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_KEYWORD_PRIORITY"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "KEYWORD_PRIORITY"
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
            param.DbType = Global.System.Data.DbType.[String]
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
            param.DbType = Global.System.Data.DbType.[String]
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
            Me._commandCollection = New Global.System.Data.SQLite.SQLiteCommand(3) {}
            Me._commandCollection(0) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT [RSS_ID], [KEYWORD_ID], [ENABELED], [COMMENT], [KEYWORD_PRIORITY], [INSERT_"& _ 
                "DATE], [INSERT_UID], [UPDATE_DATE], [UPDATE_UID] FROM [RSS_SERVICE_KEYWORD]"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "DELETE FROM RSS_SERVICE_KEYWORD WHERE RSS_ID = ? and KEYWORD_ID = ?"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SQLite.SQLiteParameter = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = ""
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(1).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "KEYWORD_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = ""
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(1).Parameters.Add(param)
            Me._commandCollection(2) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "DELETE FROM RSS_SERVICE_KEYWORD WHERE rss_id = ?"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = ""
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(2).Parameters.Add(param)
            Me._commandCollection(3) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT RSS_ID, KEYWORD_ID, ENABELED, COMMENT, KEYWORD_PRIORITY, INSERT_DATE, INSE"& _ 
                "RT_UID, UPDATE_DATE, UPDATE_UID FROM RSS_SERVICE_KEYWORD WHERE RSS_ID = ?"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "RSS_ID"
            param.DbType = Global.System.Data.DbType.Guid
            param.DbType = Global.System.Data.DbType.Guid
            param.Size = 1024
            param.SourceColumn = "RSS_ID"
            Me._commandCollection(3).Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As RssDbDataSet.RSS_SERVICE_KEYWORDDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As RssDbDataSet.RSS_SERVICE_KEYWORDDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As RssDbDataSet.RSS_SERVICE_KEYWORDDataTable = New RssDbDataSet.RSS_SERVICE_KEYWORDDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByRSS_ID(ByVal RSS_ID As System.Guid) As RssDbDataSet.RSS_SERVICE_KEYWORDDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(RSS_ID,System.Guid)
            Dim dataTable As RssDbDataSet.RSS_SERVICE_KEYWORDDataTable = New RssDbDataSet.RSS_SERVICE_KEYWORDDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As RssDbDataSet.RSS_SERVICE_KEYWORDDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As RssDbDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "RSS_SERVICE_KEYWORD")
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
        Public Overloads Overridable Function Delete(ByVal Original_RSS_ID As System.Guid, ByVal Original_KEYWORD_ID As System.Guid, ByVal Original_ENABELED As Boolean, ByVal Original_COMMENT As String, ByVal Original_KEYWORD_PRIORITY As Long, ByVal Original_INSERT_DATE As Date, ByVal Original_INSERT_UID As String, ByVal Original_UPDATE_DATE As Date, ByVal Original_UPDATE_UID As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_RSS_ID,System.Guid)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_KEYWORD_ID,System.Guid)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_ENABELED,Boolean)
            If (Original_COMMENT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COMMENT")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_COMMENT,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_KEYWORD_PRIORITY,Long)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_INSERT_DATE,Date)
            If (Original_INSERT_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_INSERT_UID")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_INSERT_UID,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_UPDATE_DATE,Date)
            If (Original_UPDATE_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UPDATE_UID")
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_UPDATE_UID,String)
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
        Public Overloads Overridable Function Insert(ByVal RSS_ID As System.Guid, ByVal KEYWORD_ID As System.Guid, ByVal ENABELED As Boolean, ByVal COMMENT As String, ByVal KEYWORD_PRIORITY As Long, ByVal INSERT_DATE As Date, ByVal INSERT_UID As String, ByVal UPDATE_DATE As Date, ByVal UPDATE_UID As String) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(RSS_ID,System.Guid)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(KEYWORD_ID,System.Guid)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(ENABELED,Boolean)
            If (COMMENT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COMMENT")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(COMMENT,String)
            End If
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(KEYWORD_PRIORITY,Long)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(INSERT_DATE,Date)
            If (INSERT_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("INSERT_UID")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(INSERT_UID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(UPDATE_DATE,Date)
            If (UPDATE_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UPDATE_UID")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(UPDATE_UID,String)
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
        Public Overloads Overridable Function Update(ByVal RSS_ID As System.Guid, ByVal KEYWORD_ID As System.Guid, ByVal ENABELED As Boolean, ByVal COMMENT As String, ByVal KEYWORD_PRIORITY As Long, ByVal INSERT_DATE As Date, ByVal INSERT_UID As String, ByVal UPDATE_DATE As Date, ByVal UPDATE_UID As String, ByVal Original_RSS_ID As System.Guid, ByVal Original_KEYWORD_ID As System.Guid, ByVal Original_ENABELED As Boolean, ByVal Original_COMMENT As String, ByVal Original_KEYWORD_PRIORITY As Long, ByVal Original_INSERT_DATE As Date, ByVal Original_INSERT_UID As String, ByVal Original_UPDATE_DATE As Date, ByVal Original_UPDATE_UID As String) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(RSS_ID,System.Guid)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(KEYWORD_ID,System.Guid)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(ENABELED,Boolean)
            If (COMMENT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COMMENT")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(COMMENT,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(KEYWORD_PRIORITY,Long)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(INSERT_DATE,Date)
            If (INSERT_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("INSERT_UID")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(INSERT_UID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(UPDATE_DATE,Date)
            If (UPDATE_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UPDATE_UID")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(UPDATE_UID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Original_RSS_ID,System.Guid)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_KEYWORD_ID,System.Guid)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_ENABELED,Boolean)
            If (Original_COMMENT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COMMENT")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_COMMENT,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_KEYWORD_PRIORITY,Long)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_INSERT_DATE,Date)
            If (Original_INSERT_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_INSERT_UID")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_INSERT_UID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_UPDATE_DATE,Date)
            If (Original_UPDATE_UID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UPDATE_UID")
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_UPDATE_UID,String)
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
        Public Overloads Overridable Function Update(ByVal ENABELED As Boolean, ByVal COMMENT As String, ByVal KEYWORD_PRIORITY As Long, ByVal INSERT_DATE As Date, ByVal INSERT_UID As String, ByVal UPDATE_DATE As Date, ByVal UPDATE_UID As String, ByVal Original_RSS_ID As System.Guid, ByVal Original_KEYWORD_ID As System.Guid, ByVal Original_ENABELED As Boolean, ByVal Original_COMMENT As String, ByVal Original_KEYWORD_PRIORITY As Long, ByVal Original_INSERT_DATE As Date, ByVal Original_INSERT_UID As String, ByVal Original_UPDATE_DATE As Date, ByVal Original_UPDATE_UID As String) As Integer
            Return Me.Update(Original_RSS_ID, Original_KEYWORD_ID, ENABELED, COMMENT, KEYWORD_PRIORITY, INSERT_DATE, INSERT_UID, UPDATE_DATE, UPDATE_UID, Original_RSS_ID, Original_KEYWORD_ID, Original_ENABELED, Original_COMMENT, Original_KEYWORD_PRIORITY, Original_INSERT_DATE, Original_INSERT_UID, Original_UPDATE_DATE, Original_UPDATE_UID)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteQueryKey(ByVal RSS_ID As System.Guid, ByVal KEYWORD_ID As System.Guid) As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(1)
            command.Parameters(0).Value = CType(RSS_ID,System.Guid)
            command.Parameters(1).Value = CType(KEYWORD_ID,System.Guid)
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
    End Class
    
End Namespace
