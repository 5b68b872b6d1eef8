Imports System.Data.SqlServerCe
Partial Public Class Form1

    Inherits System.Windows.Forms.Form

#Region " Account "

    ''' <summary>
    ''' Holds the Trans_ID of the selected account's opening-balance transaction, or 0 when it has
    ''' none. cmbModAc_SelectedIndexChanged sets it, and btnEditAc_Click reads it, so an account
    ''' must be selected before it can be saved.
    ''' </summary>
    Private obtid As Integer

    ''' <summary>
    ''' Also called after a successful add. It reloads both combos and blanks the inputs, so a new
    ''' account can be entered at once.
    ''' </summary>
    Private Sub mnuAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAccount.Click
        'the groups are the accounts under parent 0
        fillAccCombo(cmbAddAc, "0")
        fillAccCombo(cmbRecAc, "1,2")
        txtAddAc.Text = ""
        txtObal.Text = ""
        ShowPanel(pnlAddAccount)
    End Sub

    Private Sub cmbAddAc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAddAc.SelectedIndexChanged
        'a loan's opening balance is received in a cash or bank account
        Dim isloan As Boolean = cmbAddAc.SelectedIndex > 0 AndAlso Convert.ToInt32(cmbAddAc.SelectedValue) = 5
        lblRecAc.Visible = isloan
        cmbRecAc.Visible = isloan
        lbltxt1.Visible = isloan
        lbltxt2.Visible = isloan
    End Sub

    ''' <summary>
    ''' The checks run in order, and the first one that fails shows its message and stops. Only when
    ''' all pass is the account inserted, its opening balance posted and the panel reset. GC.Collect
    ''' runs on every path.
    ''' </summary>
    Private Sub btnAddAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAc.Click
        Dim gid As Integer = Convert.ToInt32(cmbAddAc.SelectedValue)
        If gid < 1 Then
            MessageBox.Show("Select Group.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf Common.getRegistered() = False And Common.getMaxAccountNo(gid) = True Then
            MessageBox.Show("Unregistered version allows only 2 accounts in a group. Please register to add more.", "Unregistered", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        ElseIf Trim(txtAddAc.Text) = "" Then
            MessageBox.Show("Enter Account Name.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf accExists(Trim(txtAddAc.Text), 0) Then
            MessageBox.Show("Account already exists.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf Trim(txtObal.Text) <> "" And Not IsNumeric(txtObal.Text) Then
            MessageBox.Show("Enter a valid amount.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtObal.Text = ""
        ElseIf gid = 5 And Trim(txtObal.Text) <> "" And Convert.ToInt32(cmbRecAc.SelectedValue) < 1 Then
            MessageBox.Show("Select Received in Account.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            Dim acid As Integer = Common.getMaxAccount()
            ' cn and cmd are shared form fields that each handler overwrites. Each operation opens
            ' a new connection and closes it when done.
            cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
            cn.Open()
            Dim sql As String = "INSERT INTO Account (Account_ID, Account_Parent_ID, Account_Name) values (@id, @pid, @name)"
            cmd = New SqlCeCommand(sql, cn)
            cmd.Parameters.AddWithValue("@id", acid)
            cmd.Parameters.AddWithValue("@pid", gid)
            cmd.Parameters.AddWithValue("@name", Trim(txtAddAc.Text))
            cmd.ExecuteNonQuery()
            cn.Close()
            obal = 0
            ' obal has already passed IsNumeric, so the text converts implicitly, for example
            ' "250" gives 250.
            If Trim(txtObal.Text) <> "" Then obal = txtObal.Text
            ' A zero balance writes no ledger rows. The account then has no opening-balance
            ' transaction, and cmbModAc_SelectedIndexChanged later hides the amount field for it.
            If obal <> 0 Then
                'a loan gives its balance to the received in account, the others hold it
                Dim tid As Integer = Common.getMaxTrans()
                ' Example: a loan of 1000 debits 1000 to the chosen cash or bank account and
                ' credits 1000 to the new loan account. Any other group gets a single debit row on
                ' the new account, alone in its transaction.
                If gid = 5 Then
                    addLedger(tid, cmbRecAc.SelectedValue, "Ledger_Debit", obal, Today, "Opening Balance", 4)
                    addLedger(tid, acid, "Ledger_Credit", obal, Today, "Opening Balance", 4)
                Else
                    addLedger(tid, acid, "Ledger_Debit", obal, Today, "Opening Balance", 4)
                End If
            End If
            MessageBox.Show("Account created.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            mnuAccount_Click(sender, e)
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' acid is the ID to leave out of the count, so a rename can keep the account's own name. New
    ''' accounts pass 0. It replaces the shared cn and cmd, so callers run it before opening their
    ''' own connection.
    ''' </summary>
    Private Function accExists(ByVal acname As String, ByVal acid As Integer) As Boolean
        'True when another account already has this name
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        cmd = New SqlCeCommand("SELECT count(Account_ID) FROM Account where Account_Name=@name and Account_ID<>@id", cn)
        cmd.Parameters.AddWithValue("@name", acname)
        cmd.Parameters.AddWithValue("@id", acid)
        accExists = Convert.ToInt32(cmd.ExecuteScalar) > 0
        cn.Close()
    End Function

    Private Sub mnuView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView.Click
        'groups, their accounts and the expense sub accounts; parents come before their children
        Dim nodes As New Dictionary(Of Integer, TreeNode)
        Dim cur As String = Common.getCurrency()
        TreeView1.Nodes.Clear()
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        cmd = New SqlCeCommand("SELECT Account_ID, Account_Name, Account_Parent_ID FROM Account order by Account_Parent_ID, Account_ID", cn)
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        Do While dr.Read()
            ' Rows with parent 0 become root nodes and show no balance. Every other row is added
            ' under its parent's node. If the parent has not been read yet, the lookup throws
            ' KeyNotFoundException.
            If dr(2) = 0 Then
                nodes.Add(dr(0), TreeView1.Nodes.Add(dr(1).ToString))
            Else
                ' Example: an account Cash with a balance of 150 and currency text X is shown as
                ' "Cash (X 150)".
                nodes.Add(dr(0), nodes(dr(2)).Nodes.Add(dr(1) & " (" & cur & " " & Common.getAccountBalance(dr(0), "", "") & ")"))
            End If
        Loop
        dr.Close()
        cn.Close()
        TreeView1.ExpandAll()
        ShowPanel(pnlViewAll)
        GC.Collect()
    End Sub

    Private Sub mnuModAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuModAc.Click
        'the user's accounts: not the groups, not the sub accounts
        fillAccCombo(cmbModAc, "1,2,3,4,5,6,7,8")
        ' The edit panel and the delete button stay hidden until cmbModAc_SelectedIndexChanged
        ' sees a real selection.
        pnlEditAc.Visible = False
        bntDelete.Visible = False
        ShowPanel(pnlModAc)
    End Sub

    Private Sub cmbModAc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbModAc.SelectedIndexChanged
        ' Reset first, so that the previous account's transaction is never carried over to an
        ' account with no opening balance.
        obtid = 0
        If cmbModAc.SelectedIndex > 0 Then
            txtEditAc.Text = cmbModAc.Text
            'its own opening balance: a loan's credit row, or a row alone in its transaction
            cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
            cn.Open()
            ' For a loan of 1000, the cash account's debit row shares its transaction with the
            ' loan's credit row and has no credit. That row is excluded, so the cash account does
            ' not show the loan's amount as its own. Only the first matching row is read.
            Dim sql As String = "SELECT l.Ledger_Debit, l.Ledger_Credit, t.Trans_ID FROM Ledger l inner join Transactions t on t.Trans_Ledger_ID = l.Ledger_ID where l.Ledger_Account_ID=@accid and t.Trans_Type = 4 and (l.Ledger_Credit is not null or (select count(*) from Transactions x where x.Trans_ID = t.Trans_ID) = 1)"
            cmd = New SqlCeCommand(sql, cn)
            cmd.Parameters.AddWithValue("@accid", cmbModAc.SelectedValue)
            dr = cmd.ExecuteReader(CommandBehavior.Default)
            If dr.Read() Then
                ' A null debit marks the loan's credit row, so the credit amount is shown instead.
                If IsDBNull(dr(0)) Then
                    txtEditAmt.Text = dr(1).ToString
                Else
                    txtEditAmt.Text = dr(0).ToString
                End If
                obtid = dr(2)
            End If
            dr.Close()
            cn.Close()
        End If
        ' The amount can only be edited when an opening balance already exists. An account without
        ' one cannot gain one here.
        txtEditAmt.Visible = obtid > 0
        lblReEntAmt.Visible = obtid > 0
        pnlEditAc.Visible = cmbModAc.SelectedIndex > 0
        bntDelete.Visible = cmbModAc.SelectedIndex > 0
    End Sub

    Private Sub btnEditAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditAc.Click
        Dim acid As Integer = Convert.ToInt32(cmbModAc.SelectedValue)
        If Trim(txtEditAc.Text) = "" Then
            MessageBox.Show("Enter Account Name.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf accExists(Trim(txtEditAc.Text), acid) Then
            MessageBox.Show("Account already exists.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf obtid > 0 And Not IsNumeric(txtEditAmt.Text) Then
            MessageBox.Show("Enter a valid amount.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
            cn.Open()
            cmd = New SqlCeCommand("update Account set Account_Name=@name where Account_ID=@id", cn)
            cmd.Parameters.AddWithValue("@name", Trim(txtEditAc.Text))
            cmd.Parameters.AddWithValue("@id", acid)
            cmd.ExecuteNonQuery()
            If obtid > 0 Then
                'the opening balance changes on both sides of its transaction
                For Each col As String In New String() {"Ledger_Debit", "Ledger_Credit"}
                    ' col comes only from the fixed two-name array, so the concatenation can only
                    ' insert one of those column names.
                    cmd = New SqlCeCommand("update Ledger set " & col & "=@amt where " & col & " is not null and Ledger_ID in (select Trans_Ledger_ID from Transactions where Trans_ID=@tid)", cn)
                    cmd.Parameters.AddWithValue("@amt", CDec(txtEditAmt.Text))
                    cmd.Parameters.AddWithValue("@tid", obtid)
                    cmd.ExecuteNonQuery()
                Next
            End If
            cn.Close()
            MessageBox.Show("Account updated.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Reloading the menu rebuilds the combo with the new name and hides the edit controls
            ' again.
            mnuModAc_Click(sender, e)
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Deletion goes ahead only when emptyExpAcc returns True, hasSubAcc returns False, and the
    ''' user answers Yes. No is the default button. Only the Account row itself is deleted.
    ''' </summary>
    Private Sub bntDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntDelete.Click
        Dim acid As Integer = Convert.ToInt32(cmbModAc.SelectedValue)
        If Common.emptyExpAcc(acid) = False Then
            MessageBox.Show("This account has entries and cannot be deleted.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf Common.hasSubAcc(acid) = True Then
            MessageBox.Show("This account has sub accounts and cannot be deleted.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf MessageBox.Show("Delete selected account. Are you sure?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
            cn.Open()
            cmd = New SqlCeCommand("delete from Account where Account_ID=@id", cn)
            cmd.Parameters.AddWithValue("@id", acid)
            cmd.ExecuteNonQuery()
            cn.Close()
            MessageBox.Show("Account deleted.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            mnuModAc_Click(sender, e)
        End If
        GC.Collect()
    End Sub

#End Region

#Region " Sub Account "

    Private Sub mnuSubAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubAccount.Click
        ' Lists the accounts under parent 3, which this panel treats as the expense accounts.
        fillAccCombo(CmbSelSubAcc, "3")
        txtSubAcc.Text = ""
        showSubAcc()
        ShowPanel(pnlSubAccount)
    End Sub

    Private Sub CmbSelSubAcc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSelSubAcc.SelectedIndexChanged
        showSubAcc()
    End Sub

    Private Sub showSubAcc()
        'lists the sub accounts of the chosen expense account
        lstSubAcc.Clear()
        pnlSubAcc.Visible = False
        If CmbSelSubAcc.SelectedIndex > 0 Then
            Dim itmx As ListViewItem
            lstSubAcc.FullRowSelect = True
            ' The zero-width first column holds Account_ID.
            lstSubAcc.Columns.Add("", 0, HorizontalAlignment.Left)
            lstSubAcc.Columns.Add("Sub Account", 200, HorizontalAlignment.Left)
            lstSubAcc.View = View.Details
            cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
            cn.Open()
            cmd = New SqlCeCommand("SELECT Account_ID, Account_Name FROM Account where Account_Parent_ID=@pid order by Account_Name", cn)
            cmd.Parameters.AddWithValue("@pid", CmbSelSubAcc.SelectedValue)
            dr = cmd.ExecuteReader(CommandBehavior.Default)
            Do While dr.Read()
                ' The item text is the Account_ID. btnReSubAcc_Click and mnuContextSubAccDel_Click
                ' read it back through SubItems(0).
                itmx = New ListViewItem(dr(0).ToString)
                itmx.SubItems.Add(dr(1).ToString)
                lstSubAcc.Items.Add(itmx)
            Loop
            dr.Close()
            cn.Close()
        End If
        GC.Collect()
    End Sub

    Private Sub btnSubAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubAcc.Click
        Dim expid As Integer = Convert.ToInt32(CmbSelSubAcc.SelectedValue)
        If expid < 1 Then
            MessageBox.Show("Select Expense A/c.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf Trim(txtSubAcc.Text) = "" Then
            MessageBox.Show("Enter Sub Account Name.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf accExists(Trim(txtSubAcc.Text), 0) Then
            MessageBox.Show("Account already exists.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf Common.countExpenseSubAccount(expid) = 0 And Common.emptyExpAcc(expid) = False Then
            MessageBox.Show("This expense account already has entries; sub accounts cannot be added to it.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            Dim acid As Integer = Common.getMaxAccount()
            cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
            cn.Open()
            cmd = New SqlCeCommand("INSERT INTO Account (Account_ID, Account_Parent_ID, Account_Name) values (@id, @pid, @name)", cn)
            cmd.Parameters.AddWithValue("@id", acid)
            cmd.Parameters.AddWithValue("@pid", expid)
            cmd.Parameters.AddWithValue("@name", Trim(txtSubAcc.Text))
            cmd.ExecuteNonQuery()
            cn.Close()
            ' Only the name is cleared. The chosen expense account stays selected, so several sub
            ' accounts can be added in a row.
            txtSubAcc.Text = ""
            MessageBox.Show("Sub account created.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            showSubAcc()
        End If
        GC.Collect()
    End Sub

    Private Sub mnuContextSubAccUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextSubAccUpd.Click
        Try
            ' With no focused item, FocusedItem is Nothing. The resulting exception is caught and
            ' shown as "No record selected."
            txtReSubAcc.Text = lstSubAcc.FocusedItem.SubItems(1).Text
            pnlSubAcc.Visible = True
        Catch ex As Exception
            MessageBox.Show("No record selected.", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnReSubAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReSubAcc.Click
        ' There is no Try here. The rename panel is shown only after mnuContextSubAccUpd_Click
        ' found a focused item. The ID text converts implicitly to Integer.
        Dim subid As Integer = lstSubAcc.FocusedItem.SubItems(0).Text
        If Trim(txtReSubAcc.Text) = "" Then
            MessageBox.Show("Enter Sub Account Name.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf accExists(Trim(txtReSubAcc.Text), subid) Then
            MessageBox.Show("Account already exists.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
            cn.Open()
            cmd = New SqlCeCommand("update Account set Account_Name=@name where Account_ID=@id", cn)
            cmd.Parameters.AddWithValue("@name", Trim(txtReSubAcc.Text))
            cmd.Parameters.AddWithValue("@id", subid)
            cmd.ExecuteNonQuery()
            cn.Close()
            MessageBox.Show("Sub account updated.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            showSubAcc()
        End If
        GC.Collect()
    End Sub

    Private Sub btnCnSubAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCnSubAcc.Click
        pnlSubAcc.Visible = False
    End Sub

    Private Sub mnuContextSubAccDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextSubAccDel.Click
        Try
            ' The catch covers every failure in this block, including database errors, and reports
            ' each one as "No record selected."
            Dim subid As Integer = lstSubAcc.FocusedItem.SubItems(0).Text
            ' The same entry check that guards expense accounts decides whether a sub account can
            ' be removed.
            If Common.emptyExpAcc(subid) = False Then
                MessageBox.Show("This sub account has entries and cannot be deleted.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ElseIf MessageBox.Show("Delete selected record. Are you sure?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
                cn.Open()
                cmd = New SqlCeCommand("delete from Account where Account_ID=@id", cn)
                cmd.Parameters.AddWithValue("@id", subid)
                cmd.ExecuteNonQuery()
                cn.Close()
                MessageBox.Show("Record deleted.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                showSubAcc()
            End If
        Catch ex As Exception
            MessageBox.Show("No record selected.", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
        GC.Collect()
    End Sub

#End Region

End Class
