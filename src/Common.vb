Imports System.IO
Imports System.Reflection
Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices
Imports System.ComponentModel

''' <summary>
''' Shared database and device helpers for the ledger application. Each data method builds a new
''' SqlCeConnection to the database file in the executable's folder, runs one or two commands,
''' reports any exception in a MessageBox and closes everything in Finally. After an error the
''' caller receives the default for the return type. The connection, command and reader fields are
''' shared by all methods, so a method that calls another one here must finish that call before
''' building its own command or reader, as getGroupBalance and getLoanExpenseBalance do.
''' </summary>
Public Class Common
    ''' <summary>
    ''' Replaced by every data method; getExpAccId and getGroupID declare a local of the same name
    ''' instead.
    ''' </summary>
    Private Shared cnn As SqlCeConnection
    ''' <summary>
    ''' Shared command that methods overwrite with a new SqlCeCommand for each query; the Finally
    ''' blocks dispose whichever command it holds at that moment.
    ''' </summary>
    Private Shared cmd As New SqlCeCommand
    ''' <summary>
    ''' Main shared reader used by most queries and closed in each Finally block.
    ''' </summary>
    Private Shared drf As SqlCeDataReader
    ''' <summary>
    ''' Second reader: holds the child-ID list in getSubAccountBalance and the parent-name lookup in
    ''' getAccountName, which runs while drf is still reading.
    ''' </summary>
    Private Shared drf1 As SqlCeDataReader
    ''' <summary>
    ''' Suffix appended straight after ApplicationLocation(), which has no trailing separator, so it
    ''' starts with a backslash; it names the database file and carries the password option of the
    ''' connection string.
    ''' </summary>
    Friend Shared connStr As String = "\moneyControl.sdf;password=YOUR_DB_PASSWORD"
    Private Shared da As SqlCeDataAdapter
    Private Shared dt As DataTable

    ''' <summary>
    ''' Directory of the running assembly's CodeBase, without a trailing separator. Every connection
    ''' string is built as "Data Source= " plus this folder plus connStr, so the database must sit
    ''' next to the executable.
    ''' </summary>
    Public Shared Function ApplicationLocation() As String
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase)
    End Function

    ''' <summary>
    ''' Replaces each apostrophe with a space so text can be placed inside a single-quoted SQL
    ''' literal; for example don't becomes don t. Empty input skips the If and the function ends
    ''' without Return, giving Nothing.
    ''' </summary>
    Public Shared Function sqlsafe(ByVal StringS)
        If StringS <> "" Then
            StringS = Replace(StringS, "'", " ")
            Return StringS
        End If
    End Function
  
    ''' <summary>
    ''' Reports whether acc is a direct child of parent accounts 4 to 8 by reading every such
    ''' Account_ID and comparing in a loop. On a match it returns True; otherwise Exit Function
    ''' leaves the untyped result as Nothing. An exception shows its message and also yields
    ''' Nothing.
    ''' </summary>
    Public Shared Function checkIncomeGrp(ByVal acc As Integer)
        Dim sql As String
        Dim check As Integer = 0
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            sql = "SELECT account_id from account where account_parent_id in (4,5,6,7,8)"
            Dim cmd As New SqlCeCommand(sql, cnn)
            cmd.CommandType = CommandType.Text
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                ' drf(...) is late bound, so the column value is converted to compare with the
                ' Integer acc; Exit While stops at the first match.
                If acc = drf("account_id") Then
                    check = 1
                    Exit While
                End If
            End While
            If check = 1 Then
                Return True
            Else

                Exit Function
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            drf.Close()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Looks up the budget of one account for one period. The period key is plain text built as mn
    ''' &amp; "-" &amp; yr, so it must match the stored Budget_MnthYr exactly: mn=5, yr=12 gives
    ''' "5-12", which does not match a row stored as "05-12".
    ''' </summary>
    Public Shared Function getBudgetAmt(ByVal acid, ByVal mn, ByVal yr)
        Dim amt As Decimal = 0.0
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim sql As String = "SELECT * from Budget where Budget_Account_ID =@acid and Budget_MnthYr=@mnthyr"
            Dim cmd As New SqlCeCommand(sql, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@acid", acid)
            cmd.Parameters.AddWithValue("@mnthyr", mn & "-" & yr)
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            ' If several rows share the key, each read overwrites amt, so the last row returned
            ' wins.
            While drf.Read()
                amt = drf("Budget_Amount")
            End While
            ' A missing row and a stored amount of zero both give 0.
            If amt <> 0 Then
                Return amt
            Else
                Return 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            drf.Close()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Opening balance of one account before a date: sums Ledger_Debit and Ledger_Credit over rows
    ''' with Ledger_Date strictly earlier than Adt and returns debits minus credits. Rows dated on
    ''' Adt itself are excluded. Example: debits 500 and 200 with one credit of 300 give 700 - 300 =
    ''' 400.
    ''' </summary>
    Public Shared Function getAccCarryFwdBal(ByVal AId, ByVal Adt)
        Dim cre, deb, bal As Decimal
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim str As String = "SELECT * FROM Ledger where Ledger_Account_ID=@aid and Ledger_Date < @adt"
            cmd = New SqlCeCommand(str, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@aid", AId)
            cmd.Parameters.AddWithValue("@adt", CStr(Adt))
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                ' Either column may be NULL on a row that carries only the other side. Such values
                ' are skipped because Convert.ToDecimal would reject DBNull.
                If Not IsDBNull(drf("Ledger_Credit")) Then
                    cre = cre + Convert.ToDecimal(drf("Ledger_Credit"))
                End If
                If Not IsDBNull(drf("Ledger_Debit")) Then
                    deb = deb + Convert.ToDecimal(drf("Ledger_Debit"))
                End If
            End While
            ' Positive means net debit; an account with more credits than debits returns a
            ' negative value.
            bal = deb - cre
            Return bal
        Catch ex As Exception
            MessageBox.Show("getAccCarryFwdBal" & ex.Message)
        Finally
            drf.Close()
            Call GC.Collect()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Balance of one account over an inclusive date range, or over all its rows when either date
    ''' is empty. BETWEEN includes both ends, so getAccCarryFwdBal(acc, fromdt) plus this result
    ''' over fromdt..todt covers every row up to and including todt.
    ''' </summary>
    Public Shared Function getAccountBalance(ByVal AccId, ByVal fromdt, ByVal todt)
        Dim cre, deb, bal As Decimal
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim str As String
            ' And is not short-circuit, so both comparisons run; if only one date is given, the
            ' filter is dropped entirely instead of becoming open-ended.
            If fromdt <> "" And todt <> "" Then
                str = "SELECT * FROM Ledger where Ledger_Account_ID=@accid and (Ledger_Date between @fromdt and @todt)"
            Else
                str = "SELECT * FROM Ledger where Ledger_Account_ID=@accid"
            End If
            cmd = New SqlCeCommand(str, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@accid", AccId)
            ' Date parameters are added only in the branch whose SQL names them, mirroring the
            ' test above; both tests must stay identical.
            If fromdt <> "" And todt <> "" Then
                cmd.Parameters.AddWithValue("@fromdt", CStr(fromdt))
                cmd.Parameters.AddWithValue("@todt", CStr(todt))
            End If
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                If Not IsDBNull(drf("Ledger_Credit")) Then
                    cre = cre + Convert.ToDecimal(drf("Ledger_Credit"))
                End If
                If Not IsDBNull(drf("Ledger_Debit")) Then
                    deb = deb + Convert.ToDecimal(drf("Ledger_Debit"))
                End If
            End While
            bal = deb - cre
            Return bal
        Catch ex As Exception
            MessageBox.Show("getAccountBalance" & ex.Message)
        Finally
            drf.Close()
            Call GC.Collect()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Balance of all direct children of AccId, not of AccId itself. The first pass reads the child
    ''' Account_IDs into a comma list, e.g. children 12 and 15 give "12,15". The second pass sums
    ''' debits minus credits of Ledger rows whose account is in that list, optionally limited to an
    ''' inclusive date range.
    ''' </summary>
    Public Shared Function getSubAccountBalance(ByVal AccId, ByVal fromdt, ByVal todt)
        Dim cre, deb, bal As Decimal
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim str As String
            Dim acid As String
            str = "select Account_ID from Account where Account_Parent_ID=@accid"
            cmd = New SqlCeCommand(str, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@accid", AccId)
            drf1 = cmd.ExecuteReader(CommandBehavior.Default)
            While drf1.Read()
                ' acid starts as Nothing, which compares equal to "" in VB, so the first ID starts
                ' the list and later ones are appended after a comma.
                If acid = "" Then
                    acid = drf1(0)
                Else
                    acid = acid & "," & drf1(0)
                End If
            End While
            ' The first reader and command are closed before cmd is replaced, since both commands
            ' share the one open connection and the shared fields.
            drf1.Close()
            cmd.Dispose()
            If fromdt <> "" And todt <> "" Then
                ' The ID list is spliced into the SQL text because IN needs one value per element;
                ' the values are the Account_ID values read just above.
                str = "SELECT * FROM Ledger where Ledger_Account_ID in(" & acid & ") and (Ledger_Date between @fromdt and @todt)"
            Else
                str = "SELECT * FROM Ledger where Ledger_Account_ID in (" & acid & ")"
            End If
            cmd = New SqlCeCommand(str, cnn)
            cmd.CommandType = CommandType.Text
            If fromdt <> "" And todt <> "" Then
                cmd.Parameters.AddWithValue("@fromdt", CStr(fromdt))
                cmd.Parameters.AddWithValue("@todt", CStr(todt))
            Else
                cmd.Parameters.AddWithValue("@accid", AccId)
            End If
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                If Not IsDBNull(drf("Ledger_Credit")) Then
                    cre = cre + Convert.ToDecimal(drf("Ledger_Credit"))
                End If
                If Not IsDBNull(drf("Ledger_Debit")) Then
                    deb = deb + Convert.ToDecimal(drf("Ledger_Debit"))
                End If
            End While
            ' Same sign convention as getAccountBalance: net debit is positive.
            bal = deb - cre
            Return bal
        Catch ex As Exception
            MessageBox.Show("getSubAccountBalance" & ex.Message)
        Finally
            drf.Close()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
            Call GC.Collect()
        End Try
    End Function

    ''' <summary>
    ''' Carry-forward balance for a group: joins Ledger to Account and sums rows of every account
    ''' whose Account_Parent_ID is GId, dated strictly before Gdt. Only direct children count; rows
    ''' posted to GId itself or to grandchildren are not included.
    ''' </summary>
    Public Shared Function getGrpCarryFwdBal(ByVal GId, ByVal Gdt)
        Dim cre, deb, bal As Decimal
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim str As String = "Select * from Ledger l inner join Account a on l.Ledger_Account_ID = a.Account_ID where a.Account_Parent_ID=@gid and Ledger_Date < @gdt"
            cmd = New SqlCeCommand(str, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@gid", GId)
            cmd.Parameters.AddWithValue("@gdt", CStr(Gdt))
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                If Not IsDBNull(drf("Ledger_Credit")) Then
                    cre = cre + Convert.ToDecimal(drf("Ledger_Credit"))
                End If
                If Not IsDBNull(drf("Ledger_Debit")) Then
                    deb = deb + Convert.ToDecimal(drf("Ledger_Debit"))
                End If
            End While
            bal = deb - cre
            Return bal
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            drf.Close()
            Call GC.Collect()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Balance for a group over an inclusive range or all time, across accounts whose parent is
    ''' GrpId. Group 3 is widened one level: getExpAccId returns ",10,11" when accounts 10 and 11
    ''' sit under 3, so the clause becomes in(3,10,11) and accounts under 3 and under its children
    ''' are summed.
    ''' </summary>
    Public Shared Function getGroupBalance(ByVal GrpId, ByVal fromdt, ByVal todt)
        Dim cre, deb, bal As Decimal
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim str As String
            If fromdt <> "" And todt <> "" Then
                If GrpId = 3 Then
                    ' getExpAccId runs here, before cmd is created below, because it reuses the
                    ' shared cmd and drf. With no children it returns Nothing and the clause is
                    ' just in(3).
                    str = "Select * from Ledger l inner join Account a on l.Ledger_Account_ID = a.Account_ID where a.Account_Parent_ID in(3" & getExpAccId() & ") and (Ledger_Date between @fromdt and @todt)"
                Else
                    str = "Select * from Ledger l inner join Account a on l.Ledger_Account_ID = a.Account_ID where a.Account_Parent_ID=@grpid and (Ledger_Date between @fromdt and @todt)"
                End If
            Else
                If GrpId = 3 Then
                    str = "Select * from Ledger l inner join Account a on l.Ledger_Account_ID = a.Account_ID where a.Account_Parent_ID in(3" & getExpAccId() & ")"
                Else
                    str = "Select * from Ledger l inner join Account a on l.Ledger_Account_ID = a.Account_ID where a.Account_Parent_ID=@grpid"
                End If
            End If
            cmd = New SqlCeCommand(str, cnn)
            cmd.CommandType = CommandType.Text
            ' Only the queries for groups other than 3 contain @grpid, so the parameter is added
            ' only for them.
            If GrpId <> 3 Then
                cmd.Parameters.AddWithValue("@grpid", GrpId)
            End If
            If fromdt <> "" And todt <> "" Then
                cmd.Parameters.AddWithValue("@fromdt", CStr(fromdt))
                cmd.Parameters.AddWithValue("@todt", CStr(todt))
            End If
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                If Not IsDBNull(drf("Ledger_Credit")) Then
                    cre = cre + Convert.ToDecimal(drf("Ledger_Credit"))
                End If
                If Not IsDBNull(drf("Ledger_Debit")) Then
                    deb = deb + Convert.ToDecimal(drf("Ledger_Debit"))
                End If
            End While
            bal = deb - cre
            Return bal
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            drf.Close()
            Call GC.Collect()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Total of Ledger_Credit for one account over an inclusive range or all time. Debits are not
    ''' read, so nothing offsets the credits. NULL credits are skipped, and no rows give 0.
    ''' </summary>
    Public Shared Function getLoanIncomeBalance(ByVal AccId, ByVal fromdt, ByVal todt)
        Dim cre As Decimal
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim str As String
            If fromdt <> "" And todt <> "" Then
                str = "SELECT Ledger_Credit FROM Ledger where Ledger_Account_ID=@accid and (Ledger_Date between @fromdt and @todt)"
            Else
                str = "SELECT Ledger_Credit FROM Ledger where Ledger_Account_ID=@accid"
            End If
            cmd = New SqlCeCommand(str, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@accid", AccId)
            If fromdt <> "" And todt <> "" Then
                cmd.Parameters.AddWithValue("@fromdt", CStr(fromdt))
                cmd.Parameters.AddWithValue("@todt", CStr(todt))
            End If
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                If Not IsDBNull(drf("Ledger_Credit")) Then
                    cre = cre + Convert.ToDecimal(drf("Ledger_Credit"))
                End If
            End While
            Return cre
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            drf.Close()
            Call GC.Collect()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Total of Ledger_Debit for one account over an inclusive range or all time. For an account
    ''' whose parent is 5, rows whose Ledger_Memo is exactly 'Opening Balance' are left out, so the
    ''' opening entry is not counted in the total.
    ''' </summary>
    Public Shared Function getLoanExpenseBalance(ByVal AccId, ByVal fromdt, ByVal todt)
        Dim deb As Decimal
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim str As String
            If fromdt <> "" And todt <> "" Then
                ' getGroupID opens its own connection but reuses the shared cmd and drf, which is
                ' why it is called before cmd is built for this query. A NULL memo fails the <>
                ' test in SQL, so such rows are also excluded for group 5.
                If getGroupID(AccId) = 5 Then
                    str = "SELECT Ledger_Debit FROM Ledger where Ledger_Account_ID=@accid and Ledger_Memo <> 'Opening Balance' and (Ledger_Date between @fromdt and @todt)"
                Else
                    str = "SELECT Ledger_Debit FROM Ledger where Ledger_Account_ID=@accid and (Ledger_Date between @fromdt and @todt)"
                End If
            Else
                If getGroupID(AccId) = 5 Then
                    str = "SELECT Ledger_Debit FROM Ledger where Ledger_Account_ID=@accid and Ledger_Memo <> 'Opening Balance'"
                Else
                    str = "SELECT Ledger_Debit FROM Ledger where Ledger_Account_ID=@accid"
                End If
            End If
            cmd = New SqlCeCommand(str, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@accid", AccId)
            If fromdt <> "" And todt <> "" Then
                cmd.Parameters.AddWithValue("@fromdt", CStr(fromdt))
                cmd.Parameters.AddWithValue("@todt", CStr(todt))
            End If
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                If Not IsDBNull(drf("Ledger_Debit")) Then
                    deb = deb + Convert.ToDecimal(drf("Ledger_Debit"))
                End If
            End While
            Return deb
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            drf.Close()
            Call GC.Collect()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the Account_Name of ac, or Nothing when no row matches or the query fails; the
    ''' Return sits after the Try block, so it runs in both cases.
    ''' </summary>
    Public Shared Function getAccName(ByVal ac)
        Dim Acname
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim query As String = "SELECT Account_Name from Account where Account_ID=@ac"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@ac", ac)
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                Acname = drf("Account_Name")
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            drf.Close()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
        Return Acname
    End Function

    ''' <summary>
    ''' Display name of ac, prefixed with its parent's name when the parent ID exceeds 8: an account
    ''' named Fuel whose parent 12 is named Car yields "Car-Fuel". Parents 1 to 8 give the bare
    ''' name. Only one level is added, and a grandparent's name never appears.
    ''' </summary>
    Public Shared Function getAccountName(ByVal ac)
        Dim acname As String
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim query As String = "SELECT Account_Name from Account where Account_ID=@ac"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@ac", ac)
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                acname = drf("Account_Name")
            End While
            ' The name reader is closed before cmd and drf are reused for the parent lookup.
            cmd.Dispose()
            drf.Close()
            query = "SELECT Account_Parent_ID from Account where Account_ID=@ac"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@ac", ac)
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                If drf(0) > 8 Then
                    query = "SELECT Account_Name from Account where Account_ID=@pid"
                    cmd = New SqlCeCommand(query, cnn)
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@pid", drf(0))
                    drf1 = cmd.ExecuteReader(CommandBehavior.Default)
                    While drf1.Read()
                        ' The parent name is prepended, so the result reads parent first.
                        acname = drf1("Account_Name") & "-" & acname
                    End While
                    drf1.Close()
                End If
            End While
            Return acname
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            drf.Close()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds a comma-led list of the IDs of accounts whose parent is 3, such as ",10,11", for
    ''' getGroupBalance to append after the literal 3 in an IN clause. No children leave accid as
    ''' Nothing, which concatenates as empty text.
    ''' </summary>
    Public Shared Function getExpAccId()
        Dim accid As String
        ' A connection of its own: getGroupBalance calls this with its connection in cnn open.
        Dim cnn As SqlCeConnection
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim query As String = "SELECT Account_ID from Account where Account_Parent_ID = 3"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                ' Each ID is preceded by a comma, including the first; the leading comma lets the
                ' caller write "in(3" & list & ")".
                accid = accid & "," & drf("Account_ID")
            End While
            Return accid
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            drf.Close()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns Account_Parent_ID of ac, or Nothing when no row matches or the query fails;
    ''' getLoanExpenseBalance compares the result with 5.
    ''' </summary>
    Public Shared Function getGroupID(ByVal ac)
        Dim pid
        ' A connection of its own, as in getExpAccId, for getLoanExpenseBalance.
        Dim cnn As SqlCeConnection
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim query As String = "SELECT Account_Parent_ID from Account where Account_ID=@ac"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@ac", ac)
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            While drf.Read()
                pid = drf("Account_Parent_ID")
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            drf.Close()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
        Return pid
    End Function

    ''' <summary>
    ''' True when at least one account names ac as its parent. Results are set through the function
    ''' name; Exit Function still runs Finally, and an exception leaves the default False.
    ''' </summary>
    Public Shared Function hasSubAcc(ByVal ac) As Boolean
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim query As String = "SELECT * from Account where Account_Parent_ID=@ac"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@ac", ac)
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            If drf.Read() Then
                hasSubAcc = True
            Else
                hasSubAcc = False
            End If
            Exit Function
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            drf.Close()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' True when no Ledger row references ac, meaning the account has never been posted to. An
    ''' exception returns the default False, the same answer as an account with postings.
    ''' </summary>
    Public Shared Function emptyExpAcc(ByVal ac) As Boolean
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim query As String = "SELECT * from ledger where Ledger_Account_ID=@ac"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@ac", ac)
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            If drf.Read() Then
                emptyExpAcc = False
            Else
                emptyExpAcc = True
            End If
            Exit Function
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            drf.Close()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the current highest Ledger_ID, not the next free one, or 1 when the table is empty.
    ''' On an empty table MAX yields NULL, ExecuteScalar returns DBNull and Convert.ToString turns
    ''' that into "", which is what the test catches. getMaxLedgerID is the variant that adds 1.
    ''' </summary>
    Public Shared Function getMaxLedger()
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim max As String
            Dim query As String = "SELECT Max(Ledger_ID) FROM Ledger"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            max = Convert.ToString(cmd.ExecuteScalar)
            If max = "" Then
                Return 1
            Else
                Return Convert.ToInt32(max)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Next Trans_ID to use: the highest existing value plus 1. A table whose top ID is 41 gives
    ''' 42, and an empty table gives 1.
    ''' </summary>
    Public Shared Function getMaxTrans()
        Dim maxt As String
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim query As String = "SELECT Max(Trans_ID) FROM Transactions"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            maxt = Convert.ToString(cmd.ExecuteScalar)
            If maxt = "" Then
                Return 1
            Else
                Return Convert.ToInt32(maxt) + 1
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Next Account_ID: MAX(Account_ID) + 1, or 1 for an empty table, using the same
    ''' DBNull-to-empty-string test as getMaxTrans.
    ''' </summary>
    Public Shared Function getMaxAccount()
        Dim maxa As String
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim query As String = "SELECT Max(Account_ID) FROM Account"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            maxa = Convert.ToString(cmd.ExecuteScalar)
            If maxa = "" Then
                Return 1
            Else
                Return Convert.ToInt32(maxa) + 1
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Next Budget_ID by the same rule: highest plus 1, or 1 when no budget rows exist.
    ''' </summary>
    Public Shared Function getMaxBudget()
        Dim maxa As String
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim query As String = "SELECT Max(Budget_ID) FROM Budget"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            maxa = Convert.ToString(cmd.ExecuteScalar)
            If maxa = "" Then
                Return 1
            Else
                Return Convert.ToInt32(maxa) + 1
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Next Ledger_ID: highest plus 1, or 1 when empty. Unlike getMaxLedger, this returns an unused
    ''' ID; with top ID 41, getMaxLedger gives 41 and this gives 42.
    ''' </summary>
    Public Shared Function getMaxLedgerID()
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim maxa As String
            Dim query As String = "SELECT Max(Ledger_ID) FROM Ledger"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            maxa = Convert.ToString(cmd.ExecuteScalar)
            If maxa = "" Then
                Return 1
            Else
                Return Convert.ToInt32(maxa) + 1
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Currency text from the first Setting row ExecuteScalar returns; "NA" when the table is empty
    ''' or the column is NULL or empty.
    ''' </summary>
    Public Shared Function getCurrency()
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim cur As String
            Dim query As String = "SELECT Currency FROM Setting"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            cur = Convert.ToString(cmd.ExecuteScalar)
            If cur = "" Then
                Return "NA"
            Else
                Return cur
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Login is treated as enabled unless Login_Enable is exactly "N": lowercase "n", an empty
    ''' table or NULL all give True. An exception returns Nothing.
    ''' </summary>
    Public Shared Function getLogin()
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim enable As String
            Dim query As String = "SELECT Login_Enable FROM Login"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            enable = Convert.ToString(cmd.ExecuteScalar)
            If enable = "N" Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' True when the Login table has any row; only the first row is read. An exception returns
    ''' False, the Boolean default.
    ''' </summary>
    Public Shared Function chkLogin() As Boolean
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim query As String = "SELECT * FROM Login"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            drf = cmd.ExecuteReader(CommandBehavior.Default)
            If Not drf.Read() Then
                Return False
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not drf Is Nothing Then drf.Close()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Writes cur into the Currency column of every Setting row, since the UPDATE has no WHERE
    ''' clause, then confirms with a message. A Nothing argument is stored as an empty string. The
    ''' connection is opened before Try, so a failure to open reaches the caller instead of a
    ''' message box.
    ''' </summary>
    Public Shared Sub setCurrency(ByVal cur As String)
        cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
        cnn.Open()
        Dim query As String = "update setting set currency=@cur"
        cmd = New SqlCeCommand(query, cnn)
        cmd.CommandText = query
        cmd.Parameters.AddWithValue("@cur", If(cur, ""))
        Try
            cmd.ExecuteNonQuery()
            MessageBox.Show(cur & " set as default currency.", "Done", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Result holder for GetGeneralInfo; only the serial-number field is filled.
    ''' </summary>
    Public Structure GeneralInfo
        Public SerialNumber As String
    End Structure


    ''' <summary>
    ''' TAPI lineGetGeneralInfo from cellcore.dll: fills the byte array as a LINEGENERALINFO
    ''' structure for the line handle and returns 0 on success.
    ''' </summary>
    Public Declare Function lineGetGeneralInfo Lib "cellcore.dll" (ByVal hLine As IntPtr, ByVal lpLineGeneralInfo() As Byte) As Int32

    <DllImport("coredll.dll", EntryPoint:="CreateProcess")> _
    Public Shared Function CreateProcess(ByVal imageName As String, ByVal cmdLine As String, ByVal lpProcessAttributes As IntPtr, ByVal lpThreadAttributes As IntPtr, ByVal boolInheritHandles As Integer, ByVal dwCreationFlags As Integer, ByVal lpEnvironment As IntPtr, ByVal lpCurrentDir As IntPtr, ByVal si() As Byte, ByVal pi As ProcessInfo) As Integer
    End Function

    ''' <summary>
    ''' Reads the line's serial number. The buffer is laid out as LINEGENERALINFO: its first four
    ''' bytes hold the total size the caller provides. After the call, bytes 36 and 40 hold the
    ''' serial number's size in bytes and its offset from the start of the buffer. The text is
    ''' UTF-16, so a 15-digit number plus its terminating null is 32 bytes, decoded into 16
    ''' characters before the null is cut off.
    ''' </summary>
    Public Shared Function GetGeneralInfo(ByVal l As OpenNETCF.Tapi.Line) As GeneralInfo
        'int GetGeneralInfo(HLINE hLine , LINEGENERALINFO FAR *lpLineGeneralInfo );

        Dim gi As New GeneralInfo

        ' "The total size, in bytes, allocated to the data structure (and will be nonzero)"
        Dim ab(512) As Byte
        ' ab(512) has 513 elements, and the size written into the first four bytes is 512, so the
        ' API is told one byte less than the array holds.
        System.BitConverter.GetBytes(512).CopyTo(ab, 0)

        If lineGetGeneralInfo(l.hLine, ab) <> 0 Then
            ' Any nonzero return is raised as a Win32Exception whose message shows the last error
            ' in hexadecimal; GetIMEINo catches it.
            Throw New Win32Exception(Marshal.GetLastWin32Error, "TAPI Error: " & Marshal.GetLastWin32Error.ToString("X"))
        End If

        Dim offset As Integer = System.BitConverter.ToInt32(ab, 40)
        Dim len As Integer = System.BitConverter.ToInt32(ab, 36)

        ' parse out the data
        gi.SerialNumber = System.Text.Encoding.Unicode.GetString(ab, offset, len)
        ' Keeps the characters before the first null, dropping the terminator included in the
        ' reported size.
        gi.SerialNumber = gi.SerialNumber.Substring(0, gi.SerialNumber.IndexOf(ChrW(0)))

        Return gi
    End Function


    Public Shared Function GetIMEINo()
        Dim imei As String
        Try
            Dim gi As GeneralInfo
            Dim l As OpenNETCF.Tapi.Line
            Dim t As New OpenNETCF.Tapi.Tapi
            t.Initialize()
            l = t.CreateLine(0, OpenNETCF.Tapi.LINEMEDIAMODE.INTERACTIVEVOICE, OpenNETCF.Tapi.LINECALLPRIVILEGE.MONITOR)

            ' go get some info
            gi = GetGeneralInfo(l)
            imei = gi.SerialNumber
            ' A serial of exactly "000" is replaced by a fixed sixteen-digit string, so
            ' getRegistered's Left(i, 10) still receives ten digits.
            If imei = "000" Then
                imei = "1234567891234567"
            End If
            l.Dispose()
            t.Shutdown()
            Return imei
        Catch
            Return 0
        End Try
    End Function

    Public Shared Function ObfuscateString(sInput As String) As String
        Dim iLen As Integer
        Dim iPos As Integer
        Dim sOutput As String

        sOutput = ""
        iLen = sInput.Length

        ' Starts at the last character, so for odd lengths this pass picks the odd positions and
        ' for even lengths the even ones.
        For iPos = iLen To 1 Step -2
            sOutput = sOutput & Mid(sInput, iPos, 1)
        Next

        For iPos = iLen - 1 To 1 Step -2
            sOutput = sOutput & Mid(sInput, iPos, 1)
        Next

        Return sOutput
    End Function

    Public Shared Function UnObfuscateString(sInput As String) As String
        Dim iLen As Integer
        Dim iPos As Integer
        Dim iCenter As Integer
        Dim iEven As Integer
        Dim sOutput As String
        Dim sLeft As String
        Dim sRight As String

        sOutput = ""
        sLeft = ""
        sRight = ""

        iLen = sInput.Length
        iEven = iLen Mod 2
        iCenter = iLen \ 2

        ' For even lengths the second-half character comes first. For odd lengths the first-half
        ' character comes first, and the last pass (iPos = 1) adds only one character, since the
        ' first half holds one extra.
        For iPos = iCenter + iEven To 1 Step -1
            If iEven = 0 Then
                sOutput = sOutput & Mid(sInput, iPos + iCenter, 1)
            End If
            sOutput = sOutput & Mid(sInput, iPos, 1)
            If iEven = 1 And iPos <> 1 Then
                sOutput = sOutput & Mid(sInput, iPos + iCenter, 1)
            End If
        Next

        Return sOutput
    End Function

    ''' <summary>
    ''' Adds the decimal digits of devid and multiplies devid by that sum. For "642531" the digits
    ''' sum to 21 and the result is 642531 × 21 = 13493151. Every character must be a digit, or CInt
    ''' raises an exception to the caller, since there is no Try here.
    ''' </summary>
    Public Shared Function getLicenseCode(ByVal devid)
        Dim rn As Integer
        Dim length As Integer
        Dim i As Integer
        length = Len(devid)
        For i = 1 To length
            ' Mid takes one character at a time, 1-based, and CInt converts that character to its
            ' digit value.
            rn = rn + CInt(Mid(devid, i, 1))
        Next i
        ' devid is untyped, so the multiplication is late bound and converts the text to a number;
        ' getRegistered compares the product, as text, with part of the stored key.
        Dim code As Object = devid * rn
        Return code
    End Function

    ''' <summary>
    ''' Returns the raw LicenceKey from Setting, or "" when it is NULL or absent. The early Close is
    ''' repeated in Finally, which a closed connection allows.
    ''' </summary>
    Public Shared Function getLicenseKey() As String
        Dim lc As String
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim query As String = "SELECT LicenceKey FROM Setting"
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            lc = Convert.ToString(cmd.ExecuteScalar)
            cnn.Close()
            Return lc
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Extracts characters 2, 4, 6, 8, 10 and 12 of the text before the first "|" in LicenceKey:
    ''' "ABCDEFGHIJKLMN" gives "BDFHJL". These are exactly the positions getRegistered drops from
    ''' its comparison. A key without "|" is used whole, and a shorter key yields only the positions
    ''' it has.
    ''' </summary>
    Public Shared Function getVerificationcode() As String
        Dim licensekey As String
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim sql As String = "SELECT LicenceKey FROM Setting"
            cmd = New SqlCeCommand(sql, cnn)
            cmd.CommandType = CommandType.Text
            Dim licsett As String = Convert.ToString(cmd.ExecuteScalar)
            cnn.Close()
            Dim ar() As String = Split(licsett, "|")
            ' Split returns at least one element, so ar(0) exists even for an empty key; then the
            ' loop does not run and the result is Nothing.
            For p = 1 To Len(ar(0))
                If p = 2 Or p = 4 Or p = 6 Or p = 8 Or p = 10 Or p = 12 Then
                    licensekey = licensekey & Mid(ar(0), p, 1)
                End If
            Next
            Return licensekey
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Turns the two coded parts of a licence key into a six-character period. getYear decodes yx
    ''' into four digits, and mx selects the month by which of the twelve three-letter tables
    ''' contains it: the first table gives "01" and the twelfth "12". With year digits Y and mx
    ''' found in the fifth table, the result is Y followed by "05". If either part is not
    ''' recognised, the result is "NA". getLicenseExpired compares this number with the current year
    ''' and month.
    ''' </summary>
    Public Shared Function getKeyPeriod(ByVal mx, yx) As String
        Dim mth01() As String = {"GUF", "TXP", "MTP", "ISH", "FIM", "EOE", "BSY", "OUK", "ROJ", "UHW"}
        Dim mth02() As String = {"RQY", "ZOJ", "TCB", "MTF", "YRS", "DBX", "MJZ", "PUS", "CXB", "HTD"}
        Dim mth03() As String = {"WTL", "PEW", "XTH", "ITT", "GXQ", "ILS", "RNH", "JIA", "AXE", "RXY"}
        Dim mth04() As String = {"HSS", "AUN", "TWN", "KUT", "IUP", "IXQ", "ARF", "FTZ", "EPG", "YLR"}
        Dim mth05() As String = {"FVR", "PTY", "IPD", "OWD", "YTI", "UPR", "OPS", "QZC", "BUX", "OLU"}
        Dim mth06() As String = {"YYL", "DGZ", "XWR", "DOK", "RWT", "MNJ", "NPX", "XZR", "QZJ", "PAZ"}
        Dim mth07() As String = {"UDJ", "ODI", "KSS", "BHU", "NTJ", "LAC", "RZC", "LPE", "CKX", "EFB"}
        Dim mth08() As String = {"VHM", "ZLQ", "TCJ", "YAR", "OHN", "XHX", "TVJ", "YJP", "IID", "BFO"}
        Dim mth09() As String = {"LIW", "EEW", "LBY", "OBO", "EAE", "VVT", "VTG", "VEG", "EKC", "KWB"}
        Dim mth10() As String = {"RAF", "HZL", "HTY", "VUP", "JGC", "ESJ", "YGD", "RBZ", "FAF", "FGL"}
        Dim mth11() As String = {"QII", "DJW", "FIU", "XYH", "MMN", "FCW", "QUU", "POL", "HYR", "AKL"}
        Dim mth12() As String = {"MTM", "RRX", "VNP", "FEG", "ADF", "TZZ", "IFE", "GOG", "BBI", "OUM"}
        Dim mth, yer As String
        mth = "NA"
        ' Each z selects one table, so the loop checks all twelve in order. Exit For leaves only
        ' the inner loop, so if a code appeared in two tables, the later table would set mth last.
        For z = 0 To 11
            If z = 0 Then
                For pp = 0 To 9
                    If mx = mth01(pp) Then
                        mth = "01"
                        Exit For
                    End If
                Next
            End If
            If z = 1 Then
                For pp = 0 To 9
                    If mx = mth02(pp) Then
                        mth = "02"
                        Exit For
                    End If
                Next
            End If
            If z = 2 Then
                For pp = 0 To 9
                    If mx = mth03(pp) Then
                        mth = "03"
                        Exit For
                    End If
                Next
            End If
            If z = 3 Then
                For pp = 0 To 9
                    If mx = mth04(pp) Then
                        mth = "04"
                        Exit For
                    End If
                Next
            End If
            If z = 4 Then
                For pp = 0 To 9
                    If mx = mth05(pp) Then
                        mth = "05"
                        Exit For
                    End If
                Next
            End If
            If z = 5 Then
                For pp = 0 To 9
                    If mx = mth06(pp) Then
                        mth = "06"
                        Exit For
                    End If
                Next
            End If
            If z = 6 Then
                For pp = 0 To 9
                    If mx = mth07(pp) Then
                        mth = "07"
                        Exit For
                    End If
                Next
            End If
            If z = 7 Then
                For pp = 0 To 9
                    If mx = mth08(pp) Then
                        mth = "08"
                        Exit For
                    End If
                Next
            End If
            If z = 8 Then
                For pp = 0 To 9
                    If mx = mth09(pp) Then
                        mth = "09"
                        Exit For
                    End If
                Next
            End If
            If z = 9 Then
                For pp = 0 To 9
                    If mx = mth10(pp) Then
                        mth = "10"
                        Exit For
                    End If
                Next
            End If
            If z = 10 Then
                For pp = 0 To 9
                    If mx = mth11(pp) Then
                        mth = "11"
                        Exit For
                    End If
                Next
            End If
            If z = 11 Then
                For pp = 0 To 9
                    If mx = mth12(pp) Then
                        mth = "12"
                        Exit For
                    End If
                Next
            End If
        Next
        ' Both parts must be recognised; one unmatched part is enough to return "NA".
        yer = getYear(yx)
        If mth = "NA" Or yer = "NA" Then
            Return "NA"
        End If
        Return yer & mth
    End Function

    ''' <summary>
    ''' Decodes an eight-character code as four two-letter pieces at positions 1, 3, 5 and 7. Each
    ''' piece becomes the digit of the table that contains it: the first nine tables give 0 to 8,
    ''' and yr0 gives 9. The four digits are joined in order, so pieces found in the second, first,
    ''' fourth and eighth tables give "1037". Characters after the eighth are ignored.
    ''' </summary>
    Public Shared Function getYear(ByVal yr) As String
        Dim yr01() As String = {"EB", "KF", "NW", "IF", "SA", "RC", "DX", "WI", "OM", "JD"}
        Dim yr02() As String = {"AG", "GM", "FD", "MJ", "OK", "AS", "VG", "TY", "AT", "NS"}
        Dim yr03() As String = {"JF", "FS", "CR", "AY", "CS", "JL", "QJ", "OZ", "RU", "GA"}
        Dim yr04() As String = {"KB", "VQ", "DO", "KO", "NL", "BT", "XS", "ZO", "XG", "AD"}
        Dim yr05() As String = {"UG", "IT", "LN", "WN", "WR", "BM", "GB", "SC", "IU", "MS"}
        Dim yr06() As String = {"XH", "CN", "VF", "MD", "XW", "AI", "VC", "BH", "VN", "UB"}
        Dim yr07() As String = {"EC", "GV", "KN", "IR", "ID", "FQ", "HY", "DQ", "JM", "QM"}
        Dim yr08() As String = {"NM", "QV", "FV", "MR", "PR", "PJ", "OP", "TA", "ZF", "OB"}
        Dim yr09() As String = {"XD", "XI", "TC", "AR", "ZS", "YZ", "GL", "ZN", "UV", "UD"}
        Dim yr0() As String = {"SI", "PK", "JA", "DY", "BZ", "VZ", "XR", "QK", "CY", "KC"}
        Dim yr01x, yr02x, yr03x, yr04x As String
        Dim yer01, yer02, yer03, yer04 As String
        ' Mid returns "" for pieces past the end of a short code, and no table contains "", so
        ' such a piece stays unset.
        yr01x = Mid(yr, 1, 2)
        yr02x = Mid(yr, 3, 2)
        yr03x = Mid(yr, 5, 2)
        yr04x = Mid(yr, 7, 2)
        For z = 0 To 9
            If z = 0 Then
                For pp = 0 To 9
                    If yr01(pp) = yr01x Then
                        ' Assigning the Integer to a String variable stores its text, "0" here.
                        yer01 = 0
                    End If
                    If yr01(pp) = yr02x Then
                        yer02 = 0
                    End If
                    If yr01(pp) = yr03x Then
                        yer03 = 0
                    End If
                    If yr01(pp) = yr04x Then
                        yer04 = 0
                    End If
                Next
            End If
            If z = 1 Then
                For pp = 0 To 9
                    If yr02(pp) = yr01x Then
                        yer01 = 1
                    End If
                    If yr02(pp) = yr02x Then
                        yer02 = 1
                    End If
                    If yr02(pp) = yr03x Then
                        yer03 = 1
                    End If
                    If yr02(pp) = yr04x Then
                        yer04 = 1
                    End If
                Next
            End If
            If z = 2 Then
                For pp = 0 To 9
                    If yr03(pp) = yr01x Then
                        yer01 = 2
                    End If
                    If yr03(pp) = yr02x Then
                        yer02 = 2
                    End If
                    If yr03(pp) = yr03x Then
                        yer03 = 2
                    End If
                    If yr03(pp) = yr04x Then
                        yer04 = 2
                    End If
                Next
            End If
            If z = 3 Then
                For pp = 0 To 9
                    If yr04(pp) = yr01x Then
                        yer01 = 3
                    End If
                    If yr04(pp) = yr02x Then
                        yer02 = 3
                    End If
                    If yr04(pp) = yr03x Then
                        yer03 = 3
                    End If
                    If yr04(pp) = yr04x Then
                        yer04 = 3
                    End If
                Next
            End If
            If z = 4 Then
                For pp = 0 To 9
                    If yr05(pp) = yr01x Then
                        yer01 = 4
                    End If
                    If yr05(pp) = yr02x Then
                        yer02 = 4
                    End If
                    If yr05(pp) = yr03x Then
                        yer03 = 4
                    End If
                    If yr05(pp) = yr04x Then
                        yer04 = 4
                    End If
                Next
            End If
            If z = 5 Then
                For pp = 0 To 9
                    If yr06(pp) = yr01x Then
                        yer01 = 5
                    End If
                    If yr06(pp) = yr02x Then
                        yer02 = 5
                    End If
                    If yr06(pp) = yr03x Then
                        yer03 = 5
                    End If
                    If yr06(pp) = yr04x Then
                        yer04 = 5
                    End If
                Next
            End If
            If z = 6 Then
                For pp = 0 To 9
                    If yr07(pp) = yr01x Then
                        yer01 = 6
                    End If
                    If yr07(pp) = yr02x Then
                        yer02 = 6
                    End If
                    If yr07(pp) = yr03x Then
                        yer03 = 6
                    End If
                    If yr07(pp) = yr04x Then
                        yer04 = 6
                    End If
                Next
            End If
            If z = 7 Then
                For pp = 0 To 9
                    If yr08(pp) = yr01x Then
                        yer01 = 7
                    End If
                    If yr08(pp) = yr02x Then
                        yer02 = 7
                    End If
                    If yr08(pp) = yr03x Then
                        yer03 = 7
                    End If
                    If yr08(pp) = yr04x Then
                        yer04 = 7
                    End If
                Next
            End If
            If z = 8 Then
                For pp = 0 To 9
                    If yr09(pp) = yr01x Then
                        yer01 = 8
                    End If
                    If yr09(pp) = yr02x Then
                        yer02 = 8
                    End If
                    If yr09(pp) = yr03x Then
                        yer03 = 8
                    End If
                    If yr09(pp) = yr04x Then
                        yer04 = 8
                    End If
                Next
            End If
            If z = 9 Then
                For pp = 0 To 9
                    If yr0(pp) = yr01x Then
                        yer01 = 9
                    End If
                    If yr0(pp) = yr02x Then
                        yer02 = 9
                    End If
                    If yr0(pp) = yr03x Then
                        yer03 = 9
                    End If
                    If yr0(pp) = yr04x Then
                        yer04 = 9
                    End If
                Next
            End If
        Next
        ' Unset String variables are Nothing, which equals "" in VB comparisons, so any unmatched
        ' piece gives "NA".
        If yer01 = "" Or yer02 = "" Or yer03 = "" Or yer04 = "" Then
            Return "NA"
        End If
        Return yer01 & yer02 & yer03 & yer04
    End Function

    Public Shared Function getRegistered()
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim sql As String = "SELECT LicenceKey FROM Setting"
            cmd = New SqlCeCommand(sql, cnn)
            cmd.CommandType = CommandType.Text
            Dim licsett As String = Convert.ToString(cmd.ExecuteScalar)
            ' Closed before the TAPI work, since only the one read was needed; the second Close in
            ' Finally is allowed on a closed connection.
            cnn.Close()
            ' A TAPI failure makes GetIMEINo return 0, which becomes "0" here and flows through
            ' the same steps.
            Dim i As String = GetIMEINo()
            i = Left(i, 10)
            i = ObfuscateString(i)
            ' The numeric product is stored as text for the string comparison below.
            Dim licensekey As String = getLicenseCode(i)
            Dim ar() As String
            Dim gt As String
            If licsett <> "" Then
                ar = Split(licsett, "-")
                ' The key is split on "-" here, while getVerificationcode splits on "|"; the two
                ' read complementary positions of the first part.
                For p = 1 To Len(ar(0))
                    If p <> 2 And p <> 4 And p <> 6 And p <> 8 And p <> 10 And p <> 12 Then
                        gt = gt & Mid(ar(0), p, 1)
                    End If
                Next
            End If
            If gt = licensekey Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the licence period has passed or cannot be read, and False when it is
    ''' current or no key is stored. The key is split on "-": part 1 is the month code and part 2
    ''' the year code for getKeyPeriod. Today's period is the year followed by a two-digit month, so
    ''' March gives year &amp; "03", and both periods are compared as integers. An expired key is
    ''' rewritten to its first part followed by "-XXX-XXXXXXXX".
    ''' </summary>
    Public Shared Function getLicenseExpired()
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim sql As String = "SELECT LicenceKey FROM Setting"
            cmd = New SqlCeCommand(sql, cnn)
            cmd.CommandType = CommandType.Text
            Dim lickey As String = Convert.ToString(cmd.ExecuteScalar)
            Dim ar() As String
            Dim pd As String
            Dim todaym, today As String
            If lickey <> "" Then
                ar = Split(lickey, "-")
                todaym = Month(Date.Today)
                ' Month returns 1 to 12; single digits get a leading zero so the string has six
                ' characters and compares numerically like the key period.
                If Len(todaym) < 2 Then
                    todaym = "0" & todaym
                End If
                today = Year(Date.Today) & todaym
                ' A key with fewer than three dash-separated parts makes ar(1) or ar(2) fail,
                ' which lands in the Catch and returns Nothing.
                pd = getKeyPeriod(ar(1), ar(2))
                If pd <> "NA" Then
                    ' The test is strictly earlier, so a key period equal to the current month is
                    ' still valid.
                    If CInt(pd) < CInt(today) Then
                        Dim keyrev As String
                        ' The rewritten parts XXX and XXXXXXXX match no month or year table entry,
                        ' so later calls get "NA" from getKeyPeriod and keep returning True.
                        keyrev = ar(0) & "-XXX-XXXXXXXX"
                        Dim updtsett As String = "update setting set LicenceKey=@key"
                        cmd = New SqlCeCommand(updtsett, cnn)
                        cmd.CommandText = updtsett
                        cmd.Parameters.AddWithValue("@key", keyrev)
                        cmd.ExecuteNonQuery()
                        Return True
                    Else
                        Return False
                    End If
                Else
                    ' An unreadable period counts as expired, but the key is not rewritten.
                    Return True
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' True when group gid has two or more direct child accounts, False for zero or one. gid is an
    ''' Integer, so concatenating it into the SQL adds only digits.
    ''' </summary>
    Public Shared Function getMaxAccountNo(ByVal gid As Integer) As Boolean
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            Dim query As String = "SELECT count(Account_ID) from Account where Account_Parent_ID=" & gid
            cmd = New SqlCeCommand(query, cnn)
            cmd.CommandType = CommandType.Text
            ' COUNT returns a number; it passes through Convert.ToString and is converted back to
            ' Integer on assignment.
            Dim maxt As Integer = Convert.ToString(cmd.ExecuteScalar)
            If maxt < 2 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Number of accounts whose parent is expid; the count is converted to text and back to the
    ''' Integer return type. An exception returns 0.
    ''' </summary>
    Public Shared Function countExpenseSubAccount(ByVal expid As Integer) As Integer
        Dim qs As String
        Try
            cnn = New SqlCeConnection("Data Source= " & ApplicationLocation() & connStr)
            cnn.Open()
            qs = "SELECT count(Account_ID) from Account where Account_Parent_ID=" & expid
            cmd = New SqlCeCommand(qs, cnn)
            cmd.CommandType = CommandType.Text
            Return Convert.ToString(cmd.ExecuteScalar)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnn.Close()
            cmd.Dispose()
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Today's date as day-Mon-year text with an unpadded day and a three-letter English month, so
    ''' day 5 of March gives "5-Mar-" followed by the four-digit year. The month names come from the
    ''' Select Case, not from the current culture.
    ''' </summary>
    Public Shared Function getDt() As String
        Dim mth As String
        Dim day As Integer
        day = DateAndTime.Day(Now)
        Dim year As Integer = DateAndTime.Year(DateTime.Now)
        Dim month As Integer = DateAndTime.Month(DateTime.Now)
        Select Case month
            Case 1
                mth = "Jan"
            Case 2
                mth = "Feb"
            Case 3
                mth = "Mar"
            Case 4
                mth = "Apr"
            Case 5
                mth = "May"
            Case 6
                mth = "Jun"
            Case 7
                mth = "Jul"
            Case 8
                mth = "Aug"
            Case 9
                mth = "Sep"
            Case 10
                mth = "Oct"
            Case 11
                mth = "Nov"
            Case 12
                mth = "Dec"
        End Select
        Return day & "-" & mth & "-" & year
    End Function

End Class
