Namespace moneyControlDataSetTableAdapters
    
    ''' <summary>
    ''' Reads and writes rows of the Ledger table of a local SQL Server Compact database for the
    ''' typed LedgerDataTable. The adapter, the connection and the select command are each built on
    ''' first access, so constructing the component does not touch the database. Fill and GetData
    ''' run the select. The table-based Update overloads let the data adapter pick the delete,
    ''' insert or update command for each row. The parameter-based Insert, Update and Delete run a
    ''' single statement directly.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.DataObjectAttribute(true)>  _
    Public Class LedgerTableAdapter
        Inherits System.ComponentModel.Component
        
        ''' <summary>
        ''' Built once by InitAdapter on the first read of Adapter. It holds the Ledger table
        ''' mapping and the delete, insert and update commands, whose parameters bind to Ledger
        ''' columns.
        ''' </summary>
        Private WithEvents _adapter As System.Data.SqlServerCe.SqlCeDataAdapter
        
        ''' <summary>
        ''' Shared by every command of this adapter. InitConnection creates it on first read unless
        ''' a caller assigns one through Connection first.
        ''' </summary>
        Private _connection As System.Data.SqlServerCe.SqlCeConnection
        
        ''' <summary>
        ''' Holds the select command at index 0, its only entry, created by InitCommandCollection.
        ''' </summary>
        Private _commandCollection() As System.Data.SqlServerCe.SqlCeCommand
        
        ''' <summary>
        ''' Backing field for ClearBeforeFill; it is true after construction.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        ''' <summary>
        ''' Sets ClearBeforeFill to true, so by default Fill replaces the table contents instead of
        ''' adding to them.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' Every method that runs SQL reaches the adapter through this property, so InitAdapter
        ''' runs at most once per instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private ReadOnly Property Adapter() As System.Data.SqlServerCe.SqlCeDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        ''' <summary>
        ''' Reading creates the default connection on demand. Writing stores the new connection and
        ''' rebinds each existing command to it, so all commands always share one connection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Property Connection() As System.Data.SqlServerCe.SqlCeConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                ' Reading Adapter here runs InitAdapter if it has not run yet. InitAdapter reads
                ' Connection, and _connection is already set above, so that build uses the new
                ' value instead of creating a default connection.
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
                ' Reading CommandCollection likewise builds the select command if needed, so after
                ' this setter every command, the select included, uses value.
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),System.Data.SqlServerCe.SqlCeCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        ''' <summary>
        ''' Builds the array of select commands on first access; Fill and GetData both use index 0.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected ReadOnly Property CommandCollection() As System.Data.SqlServerCe.SqlCeCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        ''' <summary>
        ''' When true, Fill empties the passed table before loading. When false, the loaded rows go
        ''' into the table alongside the rows already there.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New System.Data.SqlServerCe.SqlCeDataAdapter()
            ' The adapter names its first result set "Table". This mapping sends that result set
            ' to the dataset's Ledger table, with each column kept under the same name.
            Dim tableMapping As System.Data.Common.DataTableMapping = New System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Ledger"
            tableMapping.ColumnMappings.Add("Ledger_ID", "Ledger_ID")
            tableMapping.ColumnMappings.Add("Ledger_Account_ID", "Ledger_Account_ID")
            tableMapping.ColumnMappings.Add("Ledger_Date", "Ledger_Date")
            tableMapping.ColumnMappings.Add("Ledger_Debit", "Ledger_Debit")
            tableMapping.ColumnMappings.Add("Ledger_Credit", "Ledger_Credit")
            tableMapping.ColumnMappings.Add("Ledger_Memo", "Ledger_Memo")
            Me._adapter.TableMappings.Add(tableMapping)
            ' Delete matches on the key only. Its parameter reads the row's Original version, so a
            ' row whose Ledger_ID was edited before deletion is removed by the key stored in the
            ' database.
            Me._adapter.DeleteCommand = New System.Data.SqlServerCe.SqlCeCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Ledger] WHERE (([Ledger_ID] = @p1))"
            Me._adapter.DeleteCommand.CommandType = System.Data.CommandType.Text
            Dim param As System.Data.SqlServerCe.SqlCeParameter = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p1"
            param.DbType = System.Data.DbType.Int32
            param.IsNullable = true
            param.SourceColumn = "Ledger_ID"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            ' Insert writes all six columns, Ledger_ID included, so the key value comes from the
            ' row or the caller rather than from this statement.
            Me._adapter.InsertCommand = New System.Data.SqlServerCe.SqlCeCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Ledger] ([Ledger_ID], [Ledger_Account_ID], [Ledger_Date], [Ledger_De"& _ 
                "bit], [Ledger_Credit], [Ledger_Memo]) VALUES (@p1, @p2, @p3, @p4, @p5, @p6)"
            Me._adapter.InsertCommand.CommandType = System.Data.CommandType.Text
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p1"
            param.DbType = System.Data.DbType.Int32
            param.IsNullable = true
            param.SourceColumn = "Ledger_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p2"
            param.DbType = System.Data.DbType.Int32
            param.IsNullable = true
            param.SourceColumn = "Ledger_Account_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p3"
            param.DbType = System.Data.DbType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Ledger_Date"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p4"
            param.DbType = System.Data.DbType.Currency
            param.IsNullable = true
            param.SourceColumn = "Ledger_Debit"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p5"
            param.DbType = System.Data.DbType.Currency
            param.IsNullable = true
            param.SourceColumn = "Ledger_Credit"
            Me._adapter.InsertCommand.Parameters.Add(param)
            ' No DbType is set for the memo parameter, so its type follows the value assigned at
            ' run time.
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p6"
            param.IsNullable = true
            param.SourceColumn = "Ledger_Memo"
            Me._adapter.InsertCommand.Parameters.Add(param)
            ' Update can change the key. Parameters @p1 to @p6 take the row's current values,
            ' while @p7 is bound to the Original Ledger_ID and finds the row as stored. For
            ' example, a row loaded with key 5 and edited to key 9 runs SET [Ledger_ID] = 9 with
            ' WHERE [Ledger_ID] = 5.
            Me._adapter.UpdateCommand = New System.Data.SqlServerCe.SqlCeCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Ledger] SET [Ledger_ID] = @p1, [Ledger_Account_ID] = @p2, [Ledger_Date] ="& _ 
                " @p3, [Ledger_Debit] = @p4, [Ledger_Credit] = @p5, [Ledger_Memo] = @p6 WHERE (([L"& _ 
                "edger_ID] = @p7))"
            Me._adapter.UpdateCommand.CommandType = System.Data.CommandType.Text
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p1"
            param.DbType = System.Data.DbType.Int32
            param.IsNullable = true
            param.SourceColumn = "Ledger_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p2"
            param.DbType = System.Data.DbType.Int32
            param.IsNullable = true
            param.SourceColumn = "Ledger_Account_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p3"
            param.DbType = System.Data.DbType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Ledger_Date"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p4"
            param.DbType = System.Data.DbType.Currency
            param.IsNullable = true
            param.SourceColumn = "Ledger_Debit"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p5"
            param.DbType = System.Data.DbType.Currency
            param.IsNullable = true
            param.SourceColumn = "Ledger_Credit"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p6"
            param.IsNullable = true
            param.SourceColumn = "Ledger_Memo"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            ' This seventh parameter is the only one in UpdateCommand that reads the Original row
            ' version; the first six read the Current version by default.
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p7"
            param.DbType = System.Data.DbType.Int32
            param.IsNullable = true
            param.SourceColumn = "Ledger_ID"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            ' The database path is the folder of the executing assembly's code base joined with
            ' the file name. It is worked out when the connection is first needed, not at
            ' construction.
            Me._connection = New System.Data.SqlServerCe.SqlCeConnection()
            Me._connection.ConnectionString = ("Data Source =" + (System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetName().CodeBase) + "\moneyControl.sdf;"))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            ' An array with upper bound 0 has exactly one element, which holds the single select
            ' query.
            Me._commandCollection = New System.Data.SqlServerCe.SqlCeCommand(0) {}
            Me._commandCollection(0) = New System.Data.SqlServerCe.SqlCeCommand()
            ' Reading Connection here creates the default connection if none was assigned, so the
            ' select shares it with the adapter's commands.
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT [Ledger_ID], [Ledger_Account_ID], [Ledger_Date], [Ledger_Debit], [Ledger_C"& _ 
                "redit], [Ledger_Memo] FROM [Ledger]"
            Me._commandCollection(0).CommandType = System.Data.CommandType.Text
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As moneyControlDataSet.LedgerDataTable) As Integer
            ' The select command is assigned on every call, so Fill and GetData share one adapter.
            ' The data adapter opens a closed connection for the fill and closes it again
            ' afterwards.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' With ClearBeforeFill off, the new rows are added to whatever dataTable already
            ' holds. The return value is the count of rows the adapter added or refreshed.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As moneyControlDataSet.LedgerDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' GetData always fills a fresh table, so ClearBeforeFill has no effect here, and the
            ' row count returned by Fill is discarded.
            Dim dataTable As moneyControlDataSet.LedgerDataTable = New moneyControlDataSet.LedgerDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Overridable Function Update(ByVal dataTable As moneyControlDataSet.LedgerDataTable) As Integer
            ' Each added, modified or deleted row goes through the matching insert, update or
            ' delete command, and unchanged rows are skipped. The result is the total number of
            ' rows affected.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Overridable Function Update(ByVal dataSet As moneyControlDataSet) As Integer
            ' Finds the table named Ledger in the dataset and pushes its changed rows.
            Return Me.Adapter.Update(dataSet, "Ledger")
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Overridable Function Update(ByVal dataRow As System.Data.DataRow) As Integer
            ' Wraps the single row in a one-element array so that the array overload of the
            ' adapter processes it.
            Return Me.Adapter.Update(New System.Data.DataRow() {dataRow})
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal p1 As Integer) As Integer
            ' Parameter index 0 is @p1, the only parameter added to DeleteCommand in InitAdapter.
            ' Positional indices in these methods follow the order in which InitAdapter added the
            ' parameters.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(p1,Integer)
            ' The state is captured before opening, so the Finally block closes the connection
            ' only if this method opened it. A connection the caller had already opened stays
            ' open.
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' The Open flag is tested with a bitwise And, so any state without that bit leads to
            ' opening the connection.
            If ((Me.Adapter.DeleteCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                ' Returns the number of rows deleted, which is 0 when no Ledger row has that key.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal p1 As Integer, ByVal p2 As Integer, ByVal p3 As Date, ByVal p4 As System.Nullable(Of Decimal), ByVal p5 As System.Nullable(Of Decimal), ByVal p6 As String) As Integer
            ' Indices 0 to 5 line up with @p1 to @p6 in the order InitAdapter added them. Here p1
            ' becomes Ledger_ID and p2 becomes Ledger_Account_ID.
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(p1,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(p2,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(p3,Date)
            ' Debit and credit are optional, and an empty Nullable is sent as DBNull so the column
            ' stores NULL. For example, p4 = 12.50 and p5 = Nothing write a debit of 12.50 and a
            ' NULL credit.
            If (p4.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(p4.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = System.DBNull.Value
            End If
            If (p5.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(p5.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = System.DBNull.Value
            End If
            ' A Nothing memo is also stored as NULL, not as an empty string.
            If (p6 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(p6,String)
            End If
            ' Uses the same pattern as Delete: open the connection if it is closed, and close it
            ' only if this method opened it.
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal p1 As Integer, ByVal p2 As Integer, ByVal p3 As Date, ByVal p4 As System.Nullable(Of Decimal), ByVal p5 As System.Nullable(Of Decimal), ByVal p6 As String, ByVal p7 As Integer) As Integer
            ' p1 to p6 are the new column values, and p7 at index 6 is the key of the row to
            ' change. Passing a p1 that differs from p7 moves the row to a new key.
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(p1,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(p2,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(p3,Date)
            If (p4.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(p4.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = System.DBNull.Value
            End If
            If (p5.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(p5.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = System.DBNull.Value
            End If
            If (p6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(p6,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(p7,Integer)
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' Returns the number of rows changed, which is 0 when no row has key p7.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal p2 As Integer, ByVal p3 As Date, ByVal p4 As System.Nullable(Of Decimal), ByVal p5 As System.Nullable(Of Decimal), ByVal p6 As String, ByVal p7 As Integer) As Integer
            ' This overload keeps the key unchanged by passing p7 both as the new Ledger_ID and as
            ' the WHERE key. For example, Update(3, d, 10D, Nothing, "x", 7) sets account 3 on row
            ' 7, and its key stays 7.
            Return Me.Update(p7, p2, p3, p4, p5, p6, p7)
        End Function
    End Class
    
    ''' <summary>
    ''' Reads the Login table into the typed LoginDataTable and inserts rows into it. It uses the
    ''' same lazy adapter, connection and select command scheme as LedgerTableAdapter. InitAdapter
    ''' configures only an insert command, so Insert is the single parameter-based write method.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.DataObjectAttribute(true)>  _
    Public Class LoginTableAdapter
        Inherits System.ComponentModel.Component
        
        ''' <summary>
        ''' Holds the Login mapping and the insert command; it is built on the first use of Adapter.
        ''' </summary>
        Private WithEvents _adapter As System.Data.SqlServerCe.SqlCeDataAdapter
        
        ''' <summary>
        ''' Connection shared by the insert command and the select command.
        ''' </summary>
        Private _connection As System.Data.SqlServerCe.SqlCeConnection
        
        ''' <summary>
        ''' One-element array holding the select over all five Login columns.
        ''' </summary>
        Private _commandCollection() As System.Data.SqlServerCe.SqlCeCommand
        
        Private _clearBeforeFill As Boolean
        
        ''' <summary>
        ''' ClearBeforeFill defaults to true, the same as in the ledger adapter.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' Creates the adapter on first access, so InitAdapter runs at most once per instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private ReadOnly Property Adapter() As System.Data.SqlServerCe.SqlCeDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        ''' <summary>
        ''' Writing rebinds each command that exists. InitAdapter assigns only an insert command, so
        ''' the delete and update checks below find Nothing and skip.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Property Connection() As System.Data.SqlServerCe.SqlCeConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                ' Reading Adapter may build the adapter here. _connection is already set, so that
                ' build picks up the new connection.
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
                        CType(Me.CommandCollection(i),System.Data.SqlServerCe.SqlCeCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        ''' <summary>
        ''' Builds the select command array on first access; index 0 is used by Fill and GetData.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected ReadOnly Property CommandCollection() As System.Data.SqlServerCe.SqlCeCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        ''' <summary>
        ''' When true, Fill clears the passed table before loading; when false, the loaded rows go
        ''' in alongside the existing ones.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New System.Data.SqlServerCe.SqlCeDataAdapter()
            ' Maps the adapter's default result-set name "Table" onto the dataset's Login table,
            ' keeping every column name unchanged.
            Dim tableMapping As System.Data.Common.DataTableMapping = New System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Login"
            tableMapping.ColumnMappings.Add("Login_ID", "Login_ID")
            tableMapping.ColumnMappings.Add("Login_Enable", "Login_Enable")
            tableMapping.ColumnMappings.Add("Login_Password", "Login_Password")
            tableMapping.ColumnMappings.Add("Login_Question", "Login_Question")
            tableMapping.ColumnMappings.Add("Login_Answer", "Login_Answer")
            Me._adapter.TableMappings.Add(tableMapping)
            ' The insert writes all five columns, so Login_ID comes from the row or the caller.
            Me._adapter.InsertCommand = New System.Data.SqlServerCe.SqlCeCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Login] ([Login_ID], [Login_Enable], [Login_Password], [Login_Questio"& _ 
                "n], [Login_Answer]) VALUES (@p1, @p2, @p3, @p4, @p5)"
            Me._adapter.InsertCommand.CommandType = System.Data.CommandType.Text
            Dim param As System.Data.SqlServerCe.SqlCeParameter = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p1"
            param.DbType = System.Data.DbType.Int32
            param.IsNullable = true
            param.SourceColumn = "Login_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p2"
            ' Login_Enable is sent as a fixed-length string parameter.
            param.DbType = System.Data.DbType.StringFixedLength
            param.IsNullable = true
            param.SourceColumn = "Login_Enable"
            Me._adapter.InsertCommand.Parameters.Add(param)
            ' The password, question and answer parameters have no DbType, so their types follow
            ' the values assigned at run time.
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p3"
            param.IsNullable = true
            param.SourceColumn = "Login_Password"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p4"
            param.IsNullable = true
            param.SourceColumn = "Login_Question"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p5"
            param.IsNullable = true
            param.SourceColumn = "Login_Answer"
            Me._adapter.InsertCommand.Parameters.Add(param)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            ' Points at the same database file as the ledger adapter, but each adapter instance
            ' creates its own connection object.
            Me._connection = New System.Data.SqlServerCe.SqlCeConnection()
            Me._connection.ConnectionString = ("Data Source =" + (System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetName().CodeBase) + "\moneyControl.sdf;"))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            ' One element, upper bound 0, for the single select query.
            Me._commandCollection = New System.Data.SqlServerCe.SqlCeCommand(0) {}
            Me._commandCollection(0) = New System.Data.SqlServerCe.SqlCeCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT [Login_ID], [Login_Enable], [Login_Password], [Login_Question], [Login_Ans"& _ 
                "wer] FROM [Login]"
            Me._commandCollection(0).CommandType = System.Data.CommandType.Text
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As moneyControlDataSet.LoginDataTable) As Integer
            ' Sets the select command on each call. A closed connection is opened and closed by
            ' the adapter around the fill.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As moneyControlDataSet.LoginDataTable
            ' Always loads into a new table, so ClearBeforeFill plays no part and the row count is
            ' discarded.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As moneyControlDataSet.LoginDataTable = New moneyControlDataSet.LoginDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Overridable Function Update(ByVal dataTable As moneyControlDataSet.LoginDataTable) As Integer
            ' Each changed row is sent to the adapter command that matches its state. Of those
            ' commands, InitAdapter configures only the insert command.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Overridable Function Update(ByVal dataSet As moneyControlDataSet) As Integer
            ' Finds the dataset table named Login and pushes its changed rows.
            Return Me.Adapter.Update(dataSet, "Login")
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Overridable Function Update(ByVal dataRow As System.Data.DataRow) As Integer
            ' Wraps the single row in a one-element array for the array overload.
            Return Me.Adapter.Update(New System.Data.DataRow() {dataRow})
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal p1 As Integer, ByVal p2 As String, ByVal p3 As String, ByVal p4 As String, ByVal p5 As String) As Integer
            ' Index 0 is @p1, so p1 becomes Login_ID.
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(p1,Integer)
            ' Login_Enable is required. A Nothing p2 raises ArgumentNullException before the other
            ' parameters are set and before the connection is touched.
            If (p2 Is Nothing) Then
                Throw New System.ArgumentNullException("p2")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(p2,String)
            End If
            ' The password, question and answer are optional; each Nothing value is sent as DBNull
            ' and stored as NULL.
            If (p3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(p3,String)
            End If
            If (p4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(p4,String)
            End If
            If (p5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(p5,String)
            End If
            ' Opens the connection only if it is closed, and the Finally block closes it only when
            ' this method opened it.
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                ' Returns the number of rows inserted, as reported by ExecuteNonQuery.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
