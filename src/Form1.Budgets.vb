' Manages monthly budgets held in the Budget table of a SQL Server Compact database, where each
' row ties an account to an amount under a month-year key built as the three-letter month, a
' hyphen and the year. Bulk creation replaces a whole month with the accounts checked in lstABg
' and takes their amounts from the pipe-separated strings in MyList. btnBgNew_Click instead adds
' or updates a single row, depending on whether bgid is nonzero. showBudget lists the chosen
' month, keeps budget ids in a hidden first column and totals income, expenses and savings into
' labels. The methods share the form-level cn, cmd and dr fields, and the addbg flag decides
' whether a single save returns to the view panel.
Imports System.Data.SqlServerCe

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checked accounts are counted first, so nothing is deleted when none is selected. Once
    ''' confirmed, the existing month is wiped before any insert, so the checked list becomes the
    ''' whole budget for that month.
    ''' </summary>
    Private Sub btnABg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnABg.Click
        'this event creates monthly budget
        Dim chk As Integer = 0
        Dim ac_chk As Integer = 0
        Dim mth As Integer
        For Each itmx As ListViewItem In lstABg.Items
            If itmx.Checked = True Then
                ac_chk = ac_chk + 1
            End If
        Next
        If ac_chk > 0 Then
            ' Maps the abbreviation to a month number: SEP gives 9, so budate becomes the first of
            ' September in the chosen year. Any other value leaves mth at 0, which the Date
            ' constructor rejects with an exception.
            Select Case cmbABgMn.SelectedItem
                Case Is = "JAN" : mth = 1
                Case Is = "FEB" : mth = 2
                Case Is = "MAR" : mth = 3
                Case Is = "APR" : mth = 4
                Case Is = "MAY" : mth = 5
                Case Is = "JUN" : mth = 6
                Case Is = "JUL" : mth = 7
                Case Is = "AUG" : mth = 8
                Case Is = "SEP" : mth = 9
                Case Is = "OCT" : mth = 10
                Case Is = "NOV" : mth = 11
                Case Is = "DEC" : mth = 12
                Case Else
            End Select
            Dim budate As Date = New Date(cmbABgYr.SelectedItem, mth, 1)
            Dim tdate As Date = Today
            ' A month starting on or before today is the current or a past one, so it asks for
            ' confirmation. The dialog defaults to No, and chk stays 0 unless Yes is chosen.
            If budate <= tdate Then
                Dim result As DialogResult = MessageBox.Show("You are trying to modify current/previous budget. Are you sure?", "Confirm Budget", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                Select Case result
                    Case DialogResult.Yes : chk = 1
                End Select
            Else
                chk = 1
            End If
            If chk = 1 Then
                cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
                cn.Open()
                ' Every row under the month-year key is deleted before inserting, so running this
                ' again for the same month replaces its rows rather than adding duplicates.
                Dim sql As String = "delete from Budget where Budget_MnthYr=@mnthyr"
                cmd = New SqlCeCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                ' The key is the month abbreviation, a hyphen and the year, the same format that
                ' showBudget and btnBgNew_Click query by, so rows written here appear in the view.
                cmd.Parameters.AddWithValue("@mnthyr", cmbABgMn.SelectedItem & "-" & cmbABgYr.SelectedItem)
                cmd.ExecuteNonQuery()
                For Each itmx As ListViewItem In lstABg.Items
                    If itmx.Checked = True Then
                        Dim sqlstr As String = "INSERT INTO Budget (Budget_ID, Budget_Account_ID, Budget_MnthYr, Budget_Amount) values (@id, @accid, @mnthyr, @amt)"
                        cmd = New SqlCeCommand(sqlstr, cn)
                        cmd.CommandText = sqlstr
                        ' Each row takes its own id from Common.getMaxBudget, which is called once
                        ' per insert.
                        cmd.Parameters.AddWithValue("@id", Common.getMaxBudget())
                        ' SubItems(1) carries the account id, and the same value is the lookup key
                        ' for the amount in MyList.
                        cmd.Parameters.AddWithValue("@accid", itmx.SubItems(1).Text)
                        cmd.Parameters.AddWithValue("@mnthyr", cmbABgMn.SelectedItem & "-" & cmbABgYr.SelectedItem)
                        cmd.Parameters.AddWithValue("@amt", getMyListAmt(itmx.SubItems(1).Text))
                        ' A failing insert only shows its message and the loop moves on. Because
                        ' the delete has already run, the month can end up with fewer rows than
                        ' were checked.
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        Finally
                        End Try
                    End If
                Next
                cn.Close()
                MessageBox.Show("Budget created.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                ' Points the view combos at the month just created and resets the totals and
                ' context items before showBudget reloads them from the database.
                fillMonthCombo(cmbViewBgMn)
                cmbViewBgMn.SelectedItem = cmbABgMn.SelectedItem
                fillYearCombo(cmbViewBgYr, 0)
                cmbViewBgYr.SelectedItem = cmbABgYr.SelectedItem
                lstBg.Clear()
                mnuContextBgAdd.Enabled = False
                mnuContextBgUpdate.Enabled = False
                mnuContextBgDelete.Enabled = False
                lblBInc.Text = Common.getCurrency() & " 0"
                lblBExp.Text = Common.getCurrency() & " 0"
                lblBSav.Text = Common.getCurrency() & " 0"
                showBudget()
                TabControl2.SelectedIndex = 0
                ' MyList is emptied once the rows are written, so a later bulk creation starts
                ' with no amounts.
                MyList.Clear()
                ShowPanel(pnlViewBudget)
            End If
        Else
            MessageBox.Show("Please select an account to create budget.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Finds the amount for an account in MyList, whose entries are pipe-separated with the account
    ''' id first and the amount third. For an entry 12|x|500 and ac_id 12 it returns 500. With no
    ''' matching entry the loop ends and the function returns Nothing.
    ''' </summary>
    Private Function getMyListAmt(ByVal ac_id As Integer)
        For Each item As String In MyList
            Dim bgbudget() As String = Split(item, "|")
            If bgbudget(0) = ac_id Then
                Return bgbudget(2)
            End If
        Next
    End Function

    ''' <summary>
    ''' Works in two modes. A nonzero bgid updates that row; otherwise a new row is inserted, but
    ''' only after checking that no budget exists for the same account and month-year key.
    ''' </summary>
    Private Sub btnBgNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBgNew.Click
        'add or update budget if in edit mode
        If Convert.ToInt32(cmbBgAcc.SelectedValue) < 1 Then
            MessageBox.Show("Select Account. (If no account available, Go to 'Setup > Create Account')", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf Trim(txtBgAmt.Text) = "" Then
            MessageBox.Show("Enter Amount.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf txtBgAmt.Text <> "" And Not IsNumeric(txtBgAmt.Text) Then
            MessageBox.Show("Enter a valid amount.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtBgAmt.Text = ""
        Else
            If txtBgAmt.Text = 0 Then
                MessageBox.Show("Enter a valid amount.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Else
                cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
                cn.Open()
                Dim sql As String
                If bgid <> 0 Then
                    sql = "update Budget set Budget_Account_ID=@accid, Budget_MnthYr=@mnthyr, Budget_Amount=@amt where Budget_ID=@id"
                    cmd = New SqlCeCommand(sql, cn)
                    cmd.CommandText = sql
                    cmd.Parameters.AddWithValue("@accid", cmbBgAcc.SelectedValue)
                    cmd.Parameters.AddWithValue("@mnthyr", cmbBgMth.SelectedItem & "-" & cmbBgYr.SelectedItem)
                    cmd.Parameters.AddWithValue("@amt", Me.txtBgAmt.Text)
                    cmd.Parameters.AddWithValue("@id", bgid)
                    Try
                        cmd.ExecuteNonQuery()
                        MessageBox.Show("Budget updated.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    Finally
                        ' Resetting bgid in Finally returns the form to insert mode whether or not
                        ' the update succeeded.
                        bgid = 0
                        txtBgAmt.Text = ""
                    End Try
                    cn.Close()
                    showBudget()
                    ShowPanel(pnlViewBudget)
                Else
                    ' Budget_Account_ID together with Budget_MnthYr acts as the uniqueness rule: a
                    ' match stops the insert and clears the inputs.
                    sql = "SELECT * FROM Budget where Budget_Account_ID=@accid and Budget_MnthYr=@mnthyr"
                    cmd = New SqlCeCommand(sql, cn)
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@accid", cmbBgAcc.SelectedValue)
                    cmd.Parameters.AddWithValue("@mnthyr", cmbBgMth.SelectedItem & "-" & cmbBgYr.SelectedItem)
                    dr = cmd.ExecuteReader(CommandBehavior.Default)
                    ' The reader is closed in both branches before the same connection runs
                    ' another command.
                    If dr.Read() Then
                        dr.Close()
                        MessageBox.Show("Budget of this A/c for selected month & year already exists.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        Me.txtBgAmt.Text = ""
                        Me.cmbBgAcc.SelectedIndex = 0
                    Else
                        dr.Close()
                        sql = "INSERT INTO Budget (Budget_ID, Budget_Account_ID, Budget_MnthYr, Budget_Amount) values (@id, @accid, @mnthyr, @amt)"
                        cmd = New SqlCeCommand(sql, cn)
                        cmd.CommandText = sql
                        cmd.Parameters.AddWithValue("@id", Common.getMaxBudget())
                        cmd.Parameters.AddWithValue("@accid", cmbBgAcc.SelectedValue)
                        cmd.Parameters.AddWithValue("@mnthyr", cmbBgMth.SelectedItem & "-" & cmbBgYr.SelectedItem)
                        cmd.Parameters.AddWithValue("@amt", Me.txtBgAmt.Text)
                        Try
                            cmd.ExecuteNonQuery()
                            MessageBox.Show("Budget added for this account.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        Finally
                        End Try
                    End If
                    cn.Close()
                    Me.txtBgAmt.Text = ""
                    Me.cmbBgAcc.SelectedIndex = 0
                    ' addbg is set True when the panel is opened through mnuContextBgAdd_Click and
                    ' False by mnuBudgetView_Click. When it is True, a save returns to the
                    ' refreshed view; otherwise the entry panel stays open for another entry.
                    If addbg = True Then
                        showBudget()
                        ShowPanel(pnlViewBudget)
                    End If
                End If
            End If
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Handles both the menu item and the picture box, and does nothing but warn unless
    ''' Common.getRegistered returns True. It resets the view to an empty list with zero totals and
    ''' disabled context items. It also clears bgid and addbg, so a later save starts in insert mode
    ''' and stays on the entry panel.
    ''' </summary>
    Private Sub mnuBudgetView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBudgetView.Click, pctbudget.Click
        If Common.getRegistered() = True Then
            TabControl2.SelectedIndex = 0
            MyList.Clear()
            fillMonthCombo(cmbViewBgMn)
            fillYearCombo(cmbViewBgYr, 0)
            lstBg.Clear()
            mnuContextBgAdd.Enabled = False
            mnuContextBgUpdate.Enabled = False
            mnuContextBgDelete.Enabled = False
            lblBInc.Text = Common.getCurrency() & " 0"
            lblBExp.Text = Common.getCurrency() & " 0"
            lblBSav.Text = Common.getCurrency() & " 0"
            bgid = 0
            addbg = False
            ShowPanel(pnlViewBudget)
        Else
            MessageBox.Show("Please register to use this feature.", "Unregistered", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub btnBgView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBgView.Click
        'call to view budget
        showBudget()
    End Sub

    ''' <summary>
    ''' Runs three queries on one connection for the month chosen in the view combos: first the row
    ''' list, then the income total, then the expense total.
    ''' </summary>
    Private Sub showBudget()
        'function to view budget
        budget_inc = 0
        budget_exp = 0
        budget_sav = 0

        Me.lstBg.Visible = True
        Dim bgCmd As SqlCeCommand
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        'budget amount
        Dim itmx As New ListViewItem()
        Dim actname As String
        Dim sql As String = "SELECT b.budget_id, b.budget_amount, a.account_id FROM Budget b inner join account a on a.account_id = b.budget_account_id where Budget_MnthYr=@mnthyr order by a.account_name"
        bgCmd = New SqlCeCommand(sql, cn)
        bgCmd.CommandType = CommandType.Text
        bgCmd.Parameters.AddWithValue("@mnthyr", cmbViewBgMn.SelectedItem & "-" & cmbViewBgYr.SelectedItem)
        dr = bgCmd.ExecuteReader(CommandBehavior.Default)
        ' Clear removes the columns as well as the items, so the columns are added again on every
        ' call.
        Me.lstBg.Clear()
        Me.lstBg.FullRowSelect = True
        ' The zero-width first column holds budget_id, which mnuContextBgAdd_Click reads back
        ' through SubItems(0).
        Me.lstBg.Columns.Add("", 0, HorizontalAlignment.Left)
        Me.lstBg.Columns.Add("Account", 140, HorizontalAlignment.Left)
        Me.lstBg.Columns.Add("Amount", 80, HorizontalAlignment.Left)
        Me.lstBg.View = View.Details
        Dim c As Integer = 0
        Do While dr.Read()
            ' The displayed name is looked up through Common.getAccountName using the account id
            ' from the third selected column.
            actname = Common.getAccountName(dr(2))
            itmx = New ListViewItem(dr(0).ToString)
            itmx.SubItems.Add(actname)
            itmx.SubItems.Add(dr(1).ToString)
            Me.lstBg.Items.Add(itmx)
            itmx = Nothing
            actname = ""
            c += 1
        Loop
        ' The context items are enabled only when the month has rows, since Add reads the budget
        ' id of the focused row.
        If c <= 0 Then
            MessageBox.Show("No record found.", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            mnuContextBgAdd.Enabled = False
            mnuContextBgUpdate.Enabled = False
            mnuContextBgDelete.Enabled = False
        Else
            mnuContextBgAdd.Enabled = True
            mnuContextBgUpdate.Enabled = True
            mnuContextBgDelete.Enabled = True
        End If
        dr.Close()

        'INCOME
        sql = "SELECT b.budget_amount FROM Budget b inner join account a on a.account_id = b.budget_account_id where a.account_parent_id = 4 and b.Budget_MnthYr=@mnthyr"
        ' Income sums the rows whose account has parent id 4, while the expense query below sums
        ' rows whose parent id is anything other than 4.
        bgCmd = New SqlCeCommand(sql, cn)
        bgCmd.CommandType = CommandType.Text
        bgCmd.Parameters.AddWithValue("@mnthyr", cmbViewBgMn.SelectedItem & "-" & cmbViewBgYr.SelectedItem)
        dr = bgCmd.ExecuteReader(CommandBehavior.Default)
        Do While dr.Read()
            budget_inc += dr("budget_amount")
        Loop
        dr.Close()
        lblBInc.Text = Common.getCurrency() & " " & budget_inc

        'EXPENSES
        sql = "SELECT b.budget_amount FROM Budget b inner join account a on a.account_id = b.budget_account_id where a.account_parent_id not in (4) and b.Budget_MnthYr=@mnthyr"
        bgCmd = New SqlCeCommand(sql, cn)
        bgCmd.CommandType = CommandType.Text
        bgCmd.Parameters.AddWithValue("@mnthyr", cmbViewBgMn.SelectedItem & "-" & cmbViewBgYr.SelectedItem)
        dr = bgCmd.ExecuteReader(CommandBehavior.Default)
        Do While dr.Read()
            budget_exp += dr("budget_amount")
        Loop
        dr.Close()
        lblBExp.Text = Common.getCurrency() & " " & budget_exp

        ' Savings is income minus expenses, so 5000 income and 3200 expenses show 1800. A negative
        ' figure means planned spending exceeds planned income.
        budget_sav = budget_inc - budget_exp
        lblBSav.Text = Common.getCurrency() & " " & budget_sav

        cn.Close()
        cn.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Takes the focused row's budget id to find its month and year and preselects them on the
    ''' entry panel. It then opens the panel in add mode with addbg True, so the next save returns
    ''' to the view.
    ''' </summary>
    Private Sub mnuContextBgAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextBgAdd.Click
        'open the add budget panel for the selected month & year
        Try
            Dim chk, budget_id As Integer
            chk = 0
            budget_id = lstBg.FocusedItem.SubItems(0).Text
            fillAccCombo(cmbBgAcc, "3,4,5")
            fillMonthCombo(cmbBgMth)
            cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
            cn.Open()
            ' budget_id is an Integer, so only digits reach the SQL text.
            Dim sql As String = "SELECT * FROM Budget where Budget_ID =" & budget_id
            cmd = New SqlCeCommand(sql, cn)
            cmd.CommandType = CommandType.Text
            dr = cmd.ExecuteReader(CommandBehavior.Default)
            Dim tempdate() As String
            Do While dr.Read()
                ' The stored key is split at the hyphen: the month part selects the month combo
                ' and the year part is passed to fillYearCombo.
                tempdate = Split(dr(2), "-")
                cmbBgMth.SelectedItem = tempdate(0)
                fillYearCombo(cmbBgYr, tempdate(1))
            Loop
            dr.Close()
            cn.Close()
            Dim mth As Integer
            ' Uses the same month mapping and past-month check as btnABg_Click. If no row was
            ' read, tempdate is still Nothing, and the resulting exception lands in the Catch
            ' below.
            Select Case tempdate(0)
                Case Is = "JAN" : mth = 1
                Case Is = "FEB" : mth = 2
                Case Is = "MAR" : mth = 3
                Case Is = "APR" : mth = 4
                Case Is = "MAY" : mth = 5
                Case Is = "JUN" : mth = 6
                Case Is = "JUL" : mth = 7
                Case Is = "AUG" : mth = 8
                Case Is = "SEP" : mth = 9
                Case Is = "OCT" : mth = 10
                Case Is = "NOV" : mth = 11
                Case Is = "DEC" : mth = 12
                Case Else
            End Select
            Dim budate As Date = New Date(tempdate(1), mth, 1)
            Dim tdate As Date = Today
            If budate <= tdate Then
                Dim result As DialogResult = MessageBox.Show("You are trying to modify current/previous budget. Are you sure?", "Confirm Budget", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                Select Case result
                    Case DialogResult.Yes : chk = 1
                End Select
            Else
                chk = 1
            End If
            If chk = 1 Then
                lblNewBudget.Text = "Add Budget"
                btnBgNew.Text = "Add"
                addbg = True
                ShowPanel(pnlNewBudget)
            End If
        Catch ex As Exception
            MessageBox.Show("No record selected." & ex.ToString, "Notification", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Class
