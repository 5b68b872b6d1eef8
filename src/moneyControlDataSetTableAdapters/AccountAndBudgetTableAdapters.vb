Namespace moneyControlDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.ComponentModel.DataObjectAttribute(True)> _
    Public Class AccountTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Lazily built adapter that holds the table mapping and the INSERT, UPDATE and DELETE
        ''' commands for the Account table; read it only through the Adapter property so that
        ''' InitAdapter has run first.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlServerCe.SqlCeDataAdapter

        ''' <summary>
        ''' Connection that all commands of this adapter share; it stays Nothing until the
        ''' Connection getter first builds one, unless a caller assigns one through the setter
        ''' before then.
        ''' </summary>
        Private _connection As Global.System.Data.SqlServerCe.SqlCeConnection

        ''' <summary>
        ''' Array of SELECT commands. InitCommandCollection fills only index 0, and Fill and GetData
        ''' both take their query from that slot.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand

        ''' <summary>
        ''' When True, Fill empties the target table before loading, so rows are replaced rather
        ''' than appended to.
        ''' </summary>
        Private _clearBeforeFill As Boolean

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            ' Defaults to clearing, so a repeated Fill on the same table yields one copy of each
            ' row instead of adding the same rows again.
            Me.ClearBeforeFill = True
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlServerCe.SqlCeDataAdapter
            Get
                ' Builds the adapter on first access. InitAdapter reads Me.Connection, so the
                ' first call may also create the default connection.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Property Connection() As Global.System.Data.SqlServerCe.SqlCeConnection
            Get
                ' Creates the default connection only when none has been set yet. After that, the
                ' same instance is returned and shared by every command.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection()
                End If
                Return Me._connection
            End Get
            Set(ByVal value As Global.System.Data.SqlServerCe.SqlCeConnection)
                ' The field is stored before Me.Adapter and Me.CommandCollection are touched. If
                ' either is still unbuilt, its lazy init then reads Me.Connection and already
                ' picks up this value instead of creating a default connection, and the
                ' assignments below repoint any commands that already exist.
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
                ' Repoints every SELECT command as well, so Fill and GetData read over the same
                ' connection that Insert, Update and Delete write through.
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i), Global.System.Data.SqlServerCe.SqlCeCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand()
            Get
                ' Builds the SELECT command on first use, which also forces the connection to
                ' exist because InitCommandCollection reads Me.Connection.
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection()
                End If
                Return Me._commandCollection
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitAdapter()
            ' Sets up the mapping and the three write commands that Adapter.Update dispatches to
            ' by row state: Added rows go to InsertCommand, Modified rows to UpdateCommand and
            ' Deleted rows to DeleteCommand. Each command gets its parameters in the order of its
            ' @p names, and the typed Insert, Update and Delete methods below set them by that
            ' index.
            Me._adapter = New Global.System.Data.SqlServerCe.SqlCeDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' "Table" is the default source name a data adapter gives to a result set it fills, so
            ' this mapping routes every Fill of this adapter into the dataset's Account table,
            ' column for column.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Account"
            tableMapping.ColumnMappings.Add("Account_ID", "Account_ID")
            tableMapping.ColumnMappings.Add("Account_Parent_ID", "Account_Parent_ID")
            tableMapping.ColumnMappings.Add("Account_Name", "Account_Name")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' Matches on the key column only, so a row is deleted whatever its other columns
            ' currently hold in the database.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Account] WHERE (([Account_ID] = @p1))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SqlServerCe.SqlCeParameter = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p1"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.IsNullable = True
            param.SourceColumn = "Account_ID"
            ' Deleted rows keep only their original values, so the key is read from the Original
            ' version. The DELETE then targets the row as it was loaded.
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' The key is inserted from the row like any other column. The caller must supply an
            ' Account_ID that is not yet taken, or the INSERT fails for that row.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Account] ([Account_ID], [Account_Parent_ID], [Account_Name]) VALUES " & _
                "(@p1, @p2, @p3)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p1"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.IsNullable = True
            param.SourceColumn = "Account_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p2"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.IsNullable = True
            param.SourceColumn = "Account_Parent_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            ' No DbType is set for the name parameter, unlike the integer parameters around it, so
            ' its type follows whatever value is assigned.
            param.ParameterName = "@p3"
            param.IsNullable = True
            param.SourceColumn = "Account_Name"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' The SET list rewrites Account_ID too, so a key can be changed in place; the WHERE
            ' clause finds the row by @p4, not by the new value.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Account] SET [Account_ID] = @p1, [Account_Parent_ID] = @p2, [Account_Name" & _
                "] = @p3 WHERE (([Account_ID] = @p4))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p1"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.IsNullable = True
            param.SourceColumn = "Account_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p2"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.IsNullable = True
            param.SourceColumn = "Account_Parent_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p3"
            param.IsNullable = True
            param.SourceColumn = "Account_Name"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p4"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.IsNullable = True
            param.SourceColumn = "Account_ID"
            ' The WHERE key reads the Original version, while @p1 reads the current one. For
            ' example, if a row loaded with Account_ID 5 is edited to 9, the statement becomes SET
            ' Account_ID = 9 ... WHERE Account_ID = 5.
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlServerCe.SqlCeConnection()
            ' Points at moneyControl.sdf in the directory of the executing assembly's code base,
            ' so the database file is expected to sit beside the program.
            Me._connection.ConnectionString = ("Data Source =" & (System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase) + "\moneyControl.sdf;"))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitCommandCollection()
            ' A one-element array (upper bound 0) holding the single query that returns all
            ' Account rows with no filter.
            Me._commandCollection = New Global.System.Data.SqlServerCe.SqlCeCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT [Account_ID], [Account_Parent_ID], [Account_Name] FROM [Account]"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)> _
        Public Overloads Overridable Function Fill(ByVal dataTable As moneyControlDataSet.AccountDataTable) As Integer
            ' SelectCommand is assigned on every call rather than once, so the adapter always runs
            ' slot 0 even if something else changed the select command in between.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = True) Then
                ' Skipped when ClearBeforeFill is False. In that case rows already in the table
                ' remain, and loaded rows are added alongside them.
                dataTable.Clear()
            End If
            ' Returns the number of rows the adapter reports as added or refreshed by this load.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], True)> _
        Public Overloads Overridable Function GetData() As moneyControlDataSet.AccountDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' Always loads into a fresh table, so ClearBeforeFill plays no part here and the
            ' caller gets a table that no other code holds.
            Dim dataTable As moneyControlDataSet.AccountDataTable = New moneyControlDataSet.AccountDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Overridable Function Update(ByVal dataTable As moneyControlDataSet.AccountDataTable) As Integer
            ' Sends every added, changed or deleted row in the table through the matching command
            ' and returns the total number of rows affected.
            Return Me.Adapter.Update(dataTable)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Overridable Function Update(ByVal dataSet As moneyControlDataSet) As Integer
            ' "Account" is the dataset table name from the mapping, so only that table of the
            ' dataset is written and any other tables are left untouched.
            Return Me.Adapter.Update(dataSet, "Account")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' Wraps the single row in a one-element array so it follows the same path as the array
            ' overload.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' Rows whose state is Unchanged send no statement. Only added, modified and deleted
            ' rows count toward the result.
            Return Me.Adapter.Update(dataRows)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, True)> _
        Public Overloads Overridable Function Delete(ByVal p1 As Integer) As Integer
            ' Runs the DELETE directly with the given key rather than through a DataRow, so no
            ' in-memory table is changed.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(p1, Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' ConnectionState is a flag set, so the Open bit is masked out. The connection is
            ' opened only if that bit is clear.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closes only a connection that was Closed before the call. A caller who opened it
                ' first, for example to run several statements in a row, finds it still open
                ' afterwards.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, True)> _
        Public Overloads Overridable Function Insert(ByVal p1 As Integer, ByVal p2 As Integer, ByVal p3 As String) As Integer
            ' Fills the parameters by position (@p1 to @p3) in the order that InitAdapter added
            ' them, then runs the INSERT and returns the rows affected, which is 1 on success.
            ' Example: Insert(3, 1, "Savings") writes Account_ID 3, Account_Parent_ID 1,
            ' Account_Name "Savings".
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(p1, Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(p2, Integer)
            If (p3 Is Nothing) Then
                ' A missing name is rejected before any connection work, so nothing is opened or
                ' written when p3 is Nothing.
                Throw New Global.System.ArgumentNullException("p3")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(p3, String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
        Public Overloads Overridable Function Update(ByVal p1 As Integer, ByVal p2 As Integer, ByVal p3 As String, ByVal p4 As Integer) As Integer
            ' p1 to p3 become the new column values and p4 is the key the WHERE clause matches.
            ' The method returns the number of rows changed, which is 0 if no row has key p4.
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(p1, Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(p2, Integer)
            If (p3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("p3")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(p3, String)
            End If
            ' The fourth parameter is the only one the WHERE clause reads, so a wrong p4 updates
            ' nothing rather than the wrong row.
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(p4, Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
        Public Overloads Overridable Function Update(ByVal p2 As Integer, ByVal p3 As String, ByVal p4 As Integer) As Integer
            ' Passes p4 both as the new Account_ID and as the match key, so the key never changes.
            ' Example: Update(7, "Food", 12) sets Account_Parent_ID 7 and Account_Name "Food" on
            ' the row whose Account_ID is 12, which keeps 12.
            Return Me.Update(p4, p2, p3, p4)
        End Function

    End Class

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.ComponentModel.DataObjectAttribute(True)> _
    Public Class BudgetTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Lazily built adapter that holds the Budget table mapping and the write commands. It is
        ''' reached only through Adapter, so InitAdapter runs before first use.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlServerCe.SqlCeDataAdapter

        ''' <summary>
        ''' Connection shared by every Budget command. It is created on first read unless the setter
        ''' supplies one earlier.
        ''' </summary>
        Private _connection As Global.System.Data.SqlServerCe.SqlCeConnection

        ''' <summary>
        ''' Holds the single SELECT command in slot 0, which Fill and GetData both use.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand

        Private _clearBeforeFill As Boolean

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            ' Clearing is on by default, so refilling a Budget table replaces its rows rather than
            ' adding them a second time.
            Me.ClearBeforeFill = True
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlServerCe.SqlCeDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Property Connection() As Global.System.Data.SqlServerCe.SqlCeConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection()
                End If
                Return Me._connection
            End Get
            Set(ByVal value As Global.System.Data.SqlServerCe.SqlCeConnection)
                ' Stored first so that any lazy adapter or command init triggered below reads this
                ' connection rather than building the default one.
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
                ' Carries the new connection to the SELECT command too, so reads and writes go
                ' through the same connection.
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i), Global.System.Data.SqlServerCe.SqlCeCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection()
                End If
                Return Me._commandCollection
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitAdapter()
            ' Builds the Budget mapping plus DELETE, INSERT and UPDATE commands. Their parameter
            ' order (@p1 upward) is the index order that the typed Insert and Update methods fill.
            Me._adapter = New Global.System.Data.SqlServerCe.SqlCeDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            ' Routes the adapter's default "Table" result into the dataset's Budget table, with
            ' each of the four columns mapped to the same name.
            tableMapping.DataSetTable = "Budget"
            tableMapping.ColumnMappings.Add("Budget_ID", "Budget_ID")
            tableMapping.ColumnMappings.Add("Budget_Account_ID", "Budget_Account_ID")
            tableMapping.ColumnMappings.Add("Budget_MnthYr", "Budget_MnthYr")
            tableMapping.ColumnMappings.Add("Budget_Amount", "Budget_Amount")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' Deletes by Budget_ID alone. The other three columns play no part in finding the row.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Budget] WHERE (([Budget_ID] = @p1))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SqlServerCe.SqlCeParameter = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p1"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.IsNullable = True
            param.SourceColumn = "Budget_ID"
            ' Read from the Original version, because a deleted row carries no current values, so
            ' the key is the one it was loaded with.
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' Budget_ID comes from the row or the caller, so each new budget row needs a key not
            ' already used in the table.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Budget] ([Budget_ID], [Budget_Account_ID], [Budget_MnthYr], [Budget_" & _
                "Amount]) VALUES (@p1, @p2, @p3, @p4)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p1"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.IsNullable = True
            param.SourceColumn = "Budget_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p2"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.IsNullable = True
            param.SourceColumn = "Budget_Account_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p3"
            param.IsNullable = True
            param.SourceColumn = "Budget_MnthYr"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p4"
            ' The amount is sent as Currency, which matches the Nullable Decimal that Insert and
            ' Update accept for it.
            param.DbType = Global.System.Data.DbType.Currency
            param.IsNullable = True
            param.SourceColumn = "Budget_Amount"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' Like the Account update, this can change Budget_ID itself; @p5 supplies the key used
            ' to find the row.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Budget] SET [Budget_ID] = @p1, [Budget_Account_ID] = @p2, [Budget_MnthYr]" & _
                " = @p3, [Budget_Amount] = @p4 WHERE (([Budget_ID] = @p5))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p1"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.IsNullable = True
            param.SourceColumn = "Budget_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p2"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.IsNullable = True
            param.SourceColumn = "Budget_Account_ID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p3"
            param.IsNullable = True
            param.SourceColumn = "Budget_MnthYr"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p4"
            param.DbType = Global.System.Data.DbType.Currency
            param.IsNullable = True
            param.SourceColumn = "Budget_Amount"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SqlServerCe.SqlCeParameter()
            param.ParameterName = "@p5"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.IsNullable = True
            param.SourceColumn = "Budget_ID"
            ' The match key uses the Original version, so a row whose Budget_ID was edited from 8
            ' to 10 is written as SET Budget_ID = 10 ... WHERE Budget_ID = 8.
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlServerCe.SqlCeConnection()
            ' The same file location as the Account adapter, moneyControl.sdf beside the executing
            ' assembly, but a separate connection instance unless one is assigned.
            Me._connection.ConnectionString = ("Data Source =" & (System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase) + "\moneyControl.sdf;"))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitCommandCollection()
            ' One-element array holding the unfiltered query over all Budget rows.
            Me._commandCollection = New Global.System.Data.SqlServerCe.SqlCeCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT [Budget_ID], [Budget_Account_ID], [Budget_MnthYr], [Budget_Amount] FROM [B" & _
                "udget]"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)> _
        Public Overloads Overridable Function Fill(ByVal dataTable As moneyControlDataSet.BudgetDataTable) As Integer
            ' Slot 0 is made the select command each time before loading, so every Fill runs the
            ' full-table query.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            ' Returns the count of rows loaded. When ClearBeforeFill is False, rows already in the
            ' table are kept beside the loaded ones.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], True)> _
        Public Overloads Overridable Function GetData() As moneyControlDataSet.BudgetDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' A new table per call, so earlier data and ClearBeforeFill have no effect on what is
            ' returned.
            Dim dataTable As moneyControlDataSet.BudgetDataTable = New moneyControlDataSet.BudgetDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Overridable Function Update(ByVal dataTable As moneyControlDataSet.BudgetDataTable) As Integer
            ' Each changed row goes to the command that matches its state, and the return value is
            ' the total number of rows affected.
            Return Me.Adapter.Update(dataTable)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Overridable Function Update(ByVal dataSet As moneyControlDataSet) As Integer
            ' Writes only the dataset's Budget table, named as in the mapping.
            Return Me.Adapter.Update(dataSet, "Budget")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' Sends the single row through the same path as the array overload, inside a
            ' one-element array.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, True)> _
        Public Overloads Overridable Function Delete(ByVal p1 As Integer) As Integer
            ' Deletes the Budget row with key p1 directly and returns 1 if it existed, 0
            ' otherwise. It opens and closes the connection by the same rule as the Account
            ' methods.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(p1, Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, True)> _
        Public Overloads Overridable Function Insert(ByVal p1 As Integer, ByVal p2 As Integer, ByVal p3 As String, ByVal p4 As Global.System.Nullable(Of Decimal)) As Integer
            ' Unlike the Account insert, no argument is rejected here. Null inputs are stored as
            ' database NULLs instead of raising an exception.
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(p1, Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(p2, Integer)
            If (p3 Is Nothing) Then
                ' A Nothing MnthYr is written as DBNull, because the parameter needs DBNull rather
                ' than Nothing to send a database NULL.
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(p3, String)
            End If
            ' An empty Nullable amount becomes DBNull. Example: Insert(5, 2, "x", Nothing) stores
            ' Budget_ID 5, Budget_Account_ID 2, MnthYr "x" and a NULL amount.
            If (p4.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(p4.Value, Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                ' Opened only when the Open flag is clear. The Finally block closes it again only
                ' if it started Closed.
                Me.Adapter.InsertCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
        Public Overloads Overridable Function Update(ByVal p1 As Integer, ByVal p2 As Integer, ByVal p3 As String, ByVal p4 As Global.System.Nullable(Of Decimal), ByVal p5 As Integer) As Integer
            ' p1 to p4 are the new values and p5 is the key matched by WHERE. Nothing for p3 or an
            ' empty p4 is stored as NULL, as in Insert.
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(p1, Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(p2, Integer)
            If (p3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(p3, String)
            End If
            If (p4.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(p4.Value, Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            ' The key is set last, at index 4, the position of @p5 in the parameter list that
            ' InitAdapter built.
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(p5, Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    ' Leaves a connection that the caller had already opened as it was found, and
                    ' closes only one this call opened from Closed.
                    Me.Adapter.UpdateCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
        Public Overloads Overridable Function Update(ByVal p2 As Integer, ByVal p3 As String, ByVal p4 As Global.System.Nullable(Of Decimal), ByVal p5 As Integer) As Integer
            ' Reuses p5 as both the new Budget_ID and the match key, so the key stays fixed.
            ' Example: Update(2, Nothing, 150.5D, 8) sets account 2, a NULL MnthYr and amount
            ' 150.5 on the row with Budget_ID 8.
            Return Me.Update(p5, p2, p3, p4, p5)
        End Function

    End Class

End Namespace
