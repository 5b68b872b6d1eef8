Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Accountwise Report "

    ''' <summary>
    ''' Prepares the account report panel for a new query. It sets blnacc so the row context menu
    ''' works on this list, refills the account combo with fillAccCombo using the argument
    ''' "1,2,3,4,5,6,7,8", and clears the previous rows and balance labels. Both date pickers start
    ''' at today.
    ''' </summary>
    Private Sub mnuReportAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportAcc.Click
        ' mnuContextUpdate_Click, mnuContextDelete_Click and updateVoucher read this flag to
        ' choose lstAcc over lstGrp and to rerun btnAcc_Click after a change.
        blnacc = True
        fillAccCombo(cmbAcc, "1,2,3,4,5,6,7,8")
        lstAcc.Clear()
        lblAccTot.Visible = False
        lblAc.Text = ""
        lblaccf.Visible = False
        lblaccfa.Text = ""
        dtAcc1.Value = Today
        dtAcc2.Value = Today
        ShowPanel(pnlAccount)
    End Sub

    ''' <summary>
    ''' Lists the ledger rows of the chosen account and of its sub-accounts, optionally limited to a
    ''' period, then shows the balance and the brought-forward amount. updateVoucher and
    ''' mnuContextDelete_Click call it again to refresh the list after editing or deleting a row.
    ''' </summary>
    Private Sub btnAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcc.Click
        ' Convert.ToInt32 turns a Nothing SelectedValue into 0, so an empty combo is also rejected
        ' here.
        If Convert.ToInt32(cmbAcc.SelectedValue) < 1 Then
            MessageBox.Show("Select Account.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' If neither radio button is checked, fromdt and todt stay Nothing. VB compares Nothing as
        ' equal to "", so the date filter and the carry-forward are skipped and the query covers
        ' every date.
        Dim fromdt, todt, memo As String
        Dim acid As Integer = cmbAcc.SelectedValue
        If AccRD1.Checked = True Then
            ' The current calendar month runs from day 1 to Date.DaysInMonth. For example, a
            ' February in a leap year ends on day 29. The dates go to the query as
            ' culture-formatted strings from CStr.
            fromdt = CStr(New Date(Year(Today), Month(Today), 1))
            todt = CStr(New Date(Year(Today), Month(Today), Date.DaysInMonth(Year(Today), Month(Today))))
        ElseIf AccRD2.Checked = True Then
            ' .Date drops the time of day, so both bounds are midnight of the picked days.
            fromdt = CStr(dtAcc1.Value.Date)
            todt = CStr(dtAcc2.Value.Date)
        End If
        ' cn, cmd and dr are form fields shared by every report handler. Each handler opens its
        ' own connection and closes it before it finishes.
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        ' An expense account with sub-accounts lists their entries; the other account of each entry
        ' is found through the voucher's Transactions rows.
        Dim sql As String = "SELECT l.Ledger_ID, l.Ledger_Date, l.Ledger_Memo, l.Ledger_Debit, l.Ledger_Credit, o.Ledger_Account_ID FROM Ledger l " & _
            "left join Transactions t on t.Trans_Ledger_ID = l.Ledger_ID left join Transactions t2 on t2.Trans_ID = t.Trans_ID and t2.Trans_Ledger_ID <> l.Ledger_ID " & _
            "left join Ledger o on o.Ledger_ID = t2.Trans_Ledger_ID where l.Ledger_Account_ID in (select Account_ID from Account where Account_ID=@accid or Account_Parent_ID=@accid)"
        ' The between clause and its two parameters are added together only when a period exists.
        ' This keeps the SQL text and the parameter list in step.
        If fromdt <> "" Then
            sql = sql & " and (l.Ledger_Date between @fromdt and @todt)"
        End If
        ' Ordering by date and then by Ledger_ID keeps entries made on the same day in the order
        ' they were entered.
        cmd = New SqlCeCommand(sql & " order by l.Ledger_Date, l.Ledger_ID", cn)
        cmd.Parameters.AddWithValue("@accid", acid)
        If fromdt <> "" Then
            cmd.Parameters.AddWithValue("@fromdt", fromdt)
            cmd.Parameters.AddWithValue("@todt", todt)
        End If
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        Me.lstAcc.Clear()
        ' FullRowSelect lets a click on any cell focus the item, and the context-menu handlers
        ' find the row through FocusedItem.
        Me.lstAcc.FullRowSelect = True
        ' The zero-width first column keeps Ledger_ID for Update... and Delete.
        Me.lstAcc.Columns.Add("", 0, HorizontalAlignment.Left)
        Me.lstAcc.Columns.Add("Date", 60, HorizontalAlignment.Left)
        Me.lstAcc.Columns.Add("Particulars", 70, HorizontalAlignment.Left)
        Me.lstAcc.Columns.Add("Debit", 45, HorizontalAlignment.Right)
        Me.lstAcc.Columns.Add("Credit", 45, HorizontalAlignment.Right)
        Me.lstAcc.View = View.Details
        Dim itmx As ListViewItem
        Do While dr.Read()
            memo = dr(2).ToString
            ' When the memo is blank, the Particulars column shows the name of the voucher's other
            ' account. That account comes from the o join as column 5.
            If Trim(memo) = "" Then
                memo = Common.getAccountName(dr(5))
            End If
            ' The item text becomes SubItems(0), which the context-menu handlers convert back into
            ' the Ledger_ID.
            itmx = New ListViewItem(dr(0).ToString)
            itmx.SubItems.Add(Format(dr(1), "dd-MMM-yy"))
            itmx.SubItems.Add(memo)
            ' Only one of Debit and Credit is normally filled. A null column prints as an empty
            ' string through DBNull.ToString.
            itmx.SubItems.Add(dr(3).ToString)
            itmx.SubItems.Add(dr(4).ToString)
            Me.lstAcc.Items.Add(itmx)
        Loop
        dr.Close()
        cn.Close()
        lblAccTot.Text = "Account balance:"
        lblAccTot.Visible = True
        ' The sub-account balance is used when the account has children, so the total covers the
        ' same rows the query listed through Account_Parent_ID.
        If Common.hasSubAcc(acid) = True Then
            lblAc.Text = Common.getCurrency() & " " & Common.getSubAccountBalance(acid, fromdt, todt)
        Else
            lblAc.Text = Common.getCurrency() & " " & Common.getAccountBalance(acid, fromdt, todt)
        End If
        ' Only a dated period has a balance brought forward from before it.
        If fromdt <> "" Then
            lblaccf.Visible = True
            lblaccfa.Text = Common.getCurrency() & " " & Common.getAccCarryFwdBal(acid, fromdt)
        Else
            lblaccf.Visible = False
            lblaccfa.Text = ""
        End If
        ' Forces a garbage collection once the report is built, as every report handler in this
        ' class does at its end.
        GC.Collect()
    End Sub

#End Region

#Region " Groupwise Report "

    ''' <summary>
    ''' Same preparation as the account report, but blnacc is cleared so the context menu acts on
    ''' lstGrp. The combo is filled by fillAccCombo with the argument "0".
    ''' </summary>
    Private Sub mnuReportGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportGrp.Click
        blnacc = False
        fillAccCombo(cmbGrp, "0")
        lstGrp.Clear()
        lblGrpTot.Visible = False
        lblgt.Text = ""
        lblgrcf.Visible = False
        lblgrcfa.Text = ""
        dtgrp1.Value = Today
        dtgrp2.Value = Today
        ShowPanel(pnlGroup)
    End Sub

    ''' <summary>
    ''' The custom-period pickers are editable only while the custom-period option is selected.
    ''' </summary>
    Private Sub grpRD2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpRD2.CheckedChanged
        dtgrp1.Enabled = grpRD2.Checked
        dtgrp2.Enabled = grpRD2.Checked
    End Sub

    ''' <summary>
    ''' Runs the same steps as btnAcc_Click for a group. It matches ledger rows whose account has
    ''' the group as parent, or whose account's parent has the group as parent, so the match goes
    ''' two levels down.
    ''' </summary>
    Private Sub bntGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntGrp.Click
        If Convert.ToInt32(cmbGrp.SelectedValue) < 1 Then
            MessageBox.Show("Select Group.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Dim fromdt, todt As String
        Dim gid As Integer = cmbGrp.SelectedValue
        If grpRD1.Checked = True Then
            fromdt = CStr(New Date(Year(Today), Month(Today), 1))
            todt = CStr(New Date(Year(Today), Month(Today), Date.DaysInMonth(Year(Today), Month(Today))))
        ElseIf grpRD2.Checked = True Then
            fromdt = CStr(dtgrp1.Value.Date)
            todt = CStr(dtgrp2.Value.Date)
        End If
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        ' The group's accounts and their sub-accounts (only expense accounts have any).
        Dim sql As String = "SELECT l.Ledger_ID, l.Ledger_Date, l.Ledger_Account_ID, l.Ledger_Debit, l.Ledger_Credit FROM Ledger l inner join Account a on l.Ledger_Account_ID = a.Account_ID " & _
            "where (a.Account_Parent_ID=@grpid or a.Account_Parent_ID in (select Account_ID from Account where Account_Parent_ID=@grpid))"
        If fromdt <> "" Then
            sql = sql & " and (l.Ledger_Date between @fromdt and @todt)"
        End If
        cmd = New SqlCeCommand(sql & " order by l.Ledger_Date, l.Ledger_ID", cn)
        cmd.Parameters.AddWithValue("@grpid", gid)
        If fromdt <> "" Then
            cmd.Parameters.AddWithValue("@fromdt", fromdt)
            cmd.Parameters.AddWithValue("@todt", todt)
        End If
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        Me.lstGrp.Clear()
        Me.lstGrp.FullRowSelect = True
        ' The hidden zero-width column holds Ledger_ID, as in the account report, so the shared
        ' context menu can work on either list.
        Me.lstGrp.Columns.Add("", 0, HorizontalAlignment.Left)
        Me.lstGrp.Columns.Add("Date", 60, HorizontalAlignment.Left)
        Me.lstGrp.Columns.Add("Account", 70, HorizontalAlignment.Left)
        Me.lstGrp.Columns.Add("Debit", 45, HorizontalAlignment.Right)
        Me.lstGrp.Columns.Add("Credit", 45, HorizontalAlignment.Right)
        Me.lstGrp.View = View.Details
        Dim itmx As ListViewItem
        Do While dr.Read()
            itmx = New ListViewItem(dr(0).ToString)
            itmx.SubItems.Add(Format(dr(1), "dd-MMM-yy"))
            ' Each row looks up its account name through Common.getAccountName, so a long period
            ' makes one lookup per listed entry.
            itmx.SubItems.Add(Common.getAccountName(dr(2)))
            itmx.SubItems.Add(dr(3).ToString)
            itmx.SubItems.Add(dr(4).ToString)
            Me.lstGrp.Items.Add(itmx)
        Loop
        dr.Close()
        cn.Close()
        lblGrpTot.Text = "Group balance:"
        lblGrpTot.Visible = True
        ' The group balance uses the same fromdt and todt as the listing. Nothing for both means
        ' all dates.
        lblgt.Text = Common.getCurrency() & " " & Common.getGroupBalance(gid, fromdt, todt)
        If fromdt <> "" Then
            lblgrcf.Visible = True
            lblgrcfa.Text = Common.getCurrency() & " " & Common.getGrpCarryFwdBal(gid, fromdt)
        Else
            lblgrcf.Visible = False
            lblgrcfa.Text = ""
        End If
        GC.Collect()
    End Sub

#End Region

#Region " Report Entries "

    ''' <summary>
    ''' Loads the voucher behind the focused report row back into its entry screen for editing. The
    ''' rows of the same Trans_ID are read and split into the debit and credit sides. Trans_Type
    ''' then chooses the contra screen or the receipt/payment screen, which gets the values. Last,
    ''' lid1 and lid2 are stored so updateVoucher can rewrite those two ledger rows.
    ''' </summary>
    Private Sub mnuContextUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContextUpdate.Click
        Try
            Dim lid, ttype, dlid, clid, debac, creac As Integer
            Dim amt, memo As String
            Dim vdate As Date
            If blnacc = True Then
                ' If nothing is focused, FocusedItem is Nothing. The resulting exception lands in
                ' the Catch below as "No record selected". The text is converted to Integer
                ' implicitly.
                lid = lstAcc.FocusedItem.SubItems(0).Text
            Else
                lid = lstGrp.FocusedItem.SubItems(0).Text
            End If
            cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
            cn.Open()
            ' The subquery finds the clicked row's Trans_ID, so the query returns every ledger row
            ' of that voucher whichever side was clicked.
            cmd = New SqlCeCommand("SELECT t.Trans_Type, l.Ledger_ID, l.Ledger_Account_ID, l.Ledger_Date, l.Ledger_Debit, l.Ledger_Memo FROM Transactions t inner join Ledger l on l.Ledger_ID = t.Trans_Ledger_ID " & _
                                   "where t.Trans_ID in (select Trans_ID from Transactions where Trans_Ledger_ID=@lid)", cn)
            cmd.Parameters.AddWithValue("@lid", lid)
            dr = cmd.ExecuteReader(CommandBehavior.Default)
            Do While dr.Read()
                ' ttype, vdate and memo keep the values of the last row read. amt is taken only
                ' from the row that has a debit.
                ttype = dr(0)
                ' The debit row is the account the money went to, the credit row the one it came from.
                If IsDBNull(dr(4)) Then
                    clid = dr(1)
                    creac = dr(2)
                Else
                    dlid = dr(1)
                    debac = dr(2)
                    amt = dr(4).ToString
                End If
                vdate = dr(3)
                memo = dr(5).ToString
            Loop
            dr.Close()
            cn.Close()
            ' Type 1 opens the contra screen. Types 2 and 3 share the receipt/payment controls and
            ' differ only in the menu handler called. Any other type gets the opening-balance
            ' message.
            Select Case ttype
                Case 1
                    ' The menu handler runs first, so the values set after it are not overwritten
                    ' by its reset of the screen.
                    mnuContra_Click(sender, e)
                    cmbCFA.SelectedValue = creac
                    cmbCTA.SelectedValue = debac
                    txtCAmt.Text = amt
                    CDtPicker.Value = vdate
                Case 2, 3
                    If ttype = 2 Then
                        mnuRecipt_Click(sender, e)
                    Else
                        mnuPayment_Click(sender, e)
                    End If
                    CMBRPFA.SelectedValue = creac
                    CMBRPTA.SelectedValue = debac
                    txtRPAmt.Text = amt
                    RPDtpicker.Value = vdate
                    txtMemo.Text = memo
                Case Else
                    MessageBox.Show("Re-enter the opening balance from Setup > Edit/Delete Accounts.", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    ' Leaving here skips the lid1/lid2 assignment, so the earlier values of both
                    ' fields stay.
                    Exit Sub
            End Select
            ' The voucher screen's menu handler cleared them; Submit now changes these two rows.
            lid1 = dlid
            lid2 = clid
        Catch ex As Exception
            ' Any exception in the block, including a database error, shows this same message.
            MessageBox.Show("No record selected.", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Rewrites both sides of the voucher opened by mnuContextUpdate_Click. The lid1 row gets toac
    ''' with the amount as debit, and the lid2 row gets frac with the amount as credit. Both rows
    ''' get the same date, amount and memo. toac, frac, lid1 and lid2 are form fields read as they
    ''' stand when this is called.
    ''' </summary>
    Private Sub updateVoucher(ByVal amt As Decimal, ByVal vdate As Date, ByVal memo As String)
        'Submit on an entry opened from a report changes its two ledger rows
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        ' Only Ledger_Debit is written on this row, so its credit column keeps whatever it held.
        cmd = New SqlCeCommand("update Ledger set Ledger_Account_ID=@accid, Ledger_Date=@dt, Ledger_Debit=@amt, Ledger_Memo=@memo where Ledger_ID=@id", cn)
        cmd.Parameters.AddWithValue("@accid", toac)
        cmd.Parameters.AddWithValue("@dt", vdate)
        cmd.Parameters.AddWithValue("@amt", amt)
        cmd.Parameters.AddWithValue("@memo", memo)
        cmd.Parameters.AddWithValue("@id", lid1)
        cmd.ExecuteNonQuery()
        ' The second row writes the same amount to Ledger_Credit, which keeps the two sides equal.
        cmd = New SqlCeCommand("update Ledger set Ledger_Account_ID=@accid, Ledger_Date=@dt, Ledger_Credit=@amt, Ledger_Memo=@memo where Ledger_ID=@id", cn)
        cmd.Parameters.AddWithValue("@accid", frac)
        cmd.Parameters.AddWithValue("@dt", vdate)
        cmd.Parameters.AddWithValue("@amt", amt)
        cmd.Parameters.AddWithValue("@memo", memo)
        cmd.Parameters.AddWithValue("@id", lid2)
        cmd.ExecuteNonQuery()
        cn.Close()
        ' Both ledger IDs go back to 0 once the rows are written.
        lid1 = 0
        lid2 = 0
        MessageBox.Show("Voucher updated.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        ' Returns to whichever report was open and reruns it with the radio and date choices still
        ' on its panel, so the edited row shows its new values.
        If blnacc = True Then
            ShowPanel(pnlAccount)
            btnAcc_Click(Nothing, EventArgs.Empty)
        Else
            ShowPanel(pnlGroup)
            bntGrp_Click(Nothing, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the whole voucher behind the focused row of whichever report list is active, after a
    ''' Yes/No confirmation that defaults to No.
    ''' </summary>
    Private Sub mnuContextDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContextDelete.Click
        Try
            Dim lid As Integer
            ' blnacc tells which report's list the menu serves.
            If blnacc = True Then
                lid = lstAcc.FocusedItem.SubItems(0).Text
            Else
                lid = lstGrp.FocusedItem.SubItems(0).Text
            End If
            If MessageBox.Show("Delete selected record. Are you sure?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
                cn.Open()
                cmd = New SqlCeCommand("SELECT Trans_ID FROM Transactions where Trans_Ledger_ID=@lid", cn)
                cmd.Parameters.AddWithValue("@lid", lid)
                ' If the row has no Transactions entry, ExecuteScalar gives Nothing, which becomes
                ' 0 in the Integer.
                Dim tid As Integer = cmd.ExecuteScalar
                ' The whole voucher goes: its ledger rows, then its Transactions rows.
                cmd = New SqlCeCommand("delete from Ledger where Ledger_ID=@lid or Ledger_ID in (select Trans_Ledger_ID from Transactions where Trans_ID=@tid)", cn)
                cmd.Parameters.AddWithValue("@lid", lid)
                cmd.Parameters.AddWithValue("@tid", tid)
                cmd.ExecuteNonQuery()
                ' The Transactions rows are deleted after the Ledger rows, because the previous
                ' statement's subquery needs them to find the other ledger rows.
                cmd = New SqlCeCommand("delete from Transactions where Trans_ID=@tid", cn)
                cmd.Parameters.AddWithValue("@tid", tid)
                cmd.ExecuteNonQuery()
                cn.Close()
                MessageBox.Show("Record deleted.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                If blnacc = True Then
                    ' Reruns the active report so the deleted rows leave the list.
                    btnAcc_Click(sender, e)
                Else
                    bntGrp_Click(sender, e)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("No record selected.", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
        GC.Collect()
    End Sub

#End Region

#Region " Trial Balance "

    ''' <summary>
    ''' Builds the trial balance as an HTML table in balsh_st. Each account whose parent is 0
    ''' becomes a shaded heading row, followed by its child accounts with their all-time balance in
    ''' the Debit or Credit column and running totals. The HTML is then shown in wbBalSheet, and
    ''' btnBalSht_Click can save the same string.
    ''' </summary>
    Private Sub mnuBalSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBalSheet.Click
        Dim bal, dtot, ctot As Decimal
        Dim deb, cre As String
        ShowPanel(pnlBalSheet)
        wbBalSheet.Visible = False
        btnBalSht.Visible = False
        lblBalSht.Visible = True
        prgsBalSht.Visible = True
        ' The progress bar moves one step per heading row read by the outer loop. Its maximum is
        ' 8.
        prgsBalSht.Maximum = 8
        prgsBalSht.Value = 0
        ' DoEvents lets the panel repaint and show the progress label before the database work
        ' begins.
        Application.DoEvents()
        balsh_st = "<html><body topmargin='0' leftmargin='0'><table border='1' cellpadding='2' cellspacing='0' style='border-collapse: collapse' bordercolor='#6F4FAA' width='100%'>" & _
                   "<tr><td colspan='3' bgcolor='#6F4FAA' align='center'><font size='2' color='#FFFFFF'><b>Trial Balance as on " & Common.getDt() & "</b></font></td></tr>" & _
                   "<tr><td><font size='2'><b>Account</b></font></td><td align='right'><font size='2'><b>Debit</b></font></td><td align='right'><font size='2'><b>Credit</b></font></td></tr>"
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        cmd = New SqlCeCommand("SELECT Account_ID, Account_Name FROM Account where Account_Parent_ID = 0 order by Account_ID", cn)
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        Do While dr.Read()
            balsh_st = balsh_st & "<tr><td colspan='3' bgcolor='#E6E0F2'><font size='2'><b>" & dr(1) & "</b></font></td></tr>"
            ' cmd is replaced by the child query while dr, the reader of the heading rows, stays
            ' open on the same connection. The child rows are sorted by name.
            cmd = New SqlCeCommand("SELECT Account_ID, Account_Name FROM Account where Account_Parent_ID=@gid order by Account_Name", cn)
            cmd.Parameters.AddWithValue("@gid", dr(0))
            dr1 = cmd.ExecuteReader(CommandBehavior.Default)
            Do While dr1.Read()
                ' An expense account with sub-accounts carries their balance.
                If Common.hasSubAcc(dr1(0)) = True Then
                    ' Empty period strings ask for the balance over the whole history.
                    bal = Common.getSubAccountBalance(dr1(0), "", "")
                Else
                    bal = Common.getAccountBalance(dr1(0), "", "")
                End If
                deb = ""
                cre = ""
                ' A positive balance goes to Debit and a negative one to Credit as its absolute
                ' value. For example, -250 shows 250 under Credit and adds 250 to ctot. A zero
                ' balance leaves both cells blank and both totals unchanged.
                If bal > 0 Then
                    deb = bal
                    dtot = dtot + bal
                ElseIf bal < 0 Then
                    cre = -bal
                    ctot = ctot - bal
                End If
                balsh_st = balsh_st & "<tr><td><font size='2'>" & dr1(1) & "</font></td><td align='right'><font size='2'>" & deb & "</font></td><td align='right'><font size='2'>" & cre & "</font></td></tr>"
            Loop
            dr1.Close()
            prgsBalSht.Value = prgsBalSht.Value + 1
            Application.DoEvents()
        Loop
        dr.Close()
        cn.Close()
        ' The totals row closes the table and the document, so balsh_st is a complete HTML page.
        balsh_st = balsh_st & "<tr><td><font size='2'><b>Total (" & Common.getCurrency() & ")</b></font></td><td align='right'><font size='2'><b>" & dtot & "</b></font></td><td align='right'><font size='2'><b>" & ctot & "</b></font></td></tr></table></body></html>"
        wbBalSheet.DocumentText = balsh_st
        lblBalSht.Visible = False
        prgsBalSht.Visible = False
        wbBalSheet.Visible = True
        btnBalSht.Visible = True
        GC.Collect()
    End Sub

    Private Sub btnBalSht_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBalSht.Click
        ' Writes exactly the HTML that is displayed, so the saved file matches the screen.
        If SaveFileBalSht.ShowDialog() = DialogResult.OK Then
            Dim sw As New System.IO.StreamWriter(SaveFileBalSht.FileName)
            sw.Write(balsh_st)
            sw.Close()
            MessageBox.Show("Report saved.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
    End Sub

#End Region

#Region " Yearly Report "

    ''' <summary>
    ''' Returns, through the ByRef arguments, the income and expense of one calendar month. Both are
    ''' reset to 0 first. It is called once per month by the yearly report and the year summary.
    ''' </summary>
    Private Sub getMonthIncExp(ByVal mth As Integer, ByVal yr As Integer, ByRef inc As Decimal, ByRef exp As Decimal)
        'income and expense as the monthly report counts them
        Dim fromdt As String = CStr(New Date(yr, mth, 1))
        Dim todt As String = CStr(New Date(yr, mth, Date.DaysInMonth(yr, mth)))
        inc = 0
        exp = 0
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        ' Accounts under parent 4 count as income, accounts under 5 go through
        ' getLoanExpenseBalance, and accounts under 3 count as expense. This is the same split
        ' GenMthRep uses.
        cmd = New SqlCeCommand("SELECT Account_ID, Account_Parent_ID FROM Account where Account_Parent_ID in (3,4,5)", cn)
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        Do While dr.Read()
            If dr(1) = 4 Then
                ' Income sits on the credit side, as in the monthly report.
                inc = inc - Common.getAccountBalance(dr(0), fromdt, todt)
            ElseIf dr(1) = 5 Then
                ' Accounts under parent 5 add to expense through their own balance function.
                exp = exp + Common.getLoanExpenseBalance(dr(0), fromdt, todt)
            ElseIf Common.hasSubAcc(dr(0)) = True Then
                exp = exp + Common.getSubAccountBalance(dr(0), fromdt, todt)
            Else
                exp = exp + Common.getAccountBalance(dr(0), fromdt, todt)
            End If
        Loop
        dr.Close()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Hides the last yearly report and its save button until a new one is generated, then fills
    ''' the year combo.
    ''' </summary>
    Private Sub mnuReportYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportYear.Click
        wbYear.Visible = False
        btnSavRpt.Visible = False
        fillYearCombo(CmbYrRpt, 0)
        ShowPanel(pnlYear)
    End Sub

    ''' <summary>
    ''' Builds a twelve-row HTML table for the selected year by calling getMonthIncExp once per
    ''' month. It adds a totals row and enables saving. Each month opens its own connection inside
    ''' getMonthIncExp.
    ''' </summary>
    Private Sub btnYrRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYrRpt.Click
        Dim inc, exp, inctot, exptot As Decimal
        wbYear.Visible = False
        btnSavRpt.Visible = False
        lblPrgsYr.Visible = True
        prgsYrRpt.Visible = True
        prgsYrRpt.Maximum = 12
        prgsYrRpt.Value = 0
        Application.DoEvents()
        yrrpt_st = "<html><body topmargin='0' leftmargin='0'><table border='1' cellpadding='2' cellspacing='0' style='border-collapse: collapse' bordercolor='#6F4FAA' width='100%'>" & _
                   "<tr><td colspan='4' bgcolor='#6F4FAA' align='center'><font size='2' color='#FFFFFF'><b>Yearly report for " & CmbYrRpt.SelectedItem & " (" & Common.getCurrency() & ")</b></font></td></tr>" & _
                   "<tr><td><font size='2'><b>Month</b></font></td><td align='right'><font size='2'><b>Income</b></font></td><td align='right'><font size='2'><b>Expense</b></font></td><td align='right'><font size='2'><b>Saving</b></font></td></tr>"
        For m As Integer = 1 To 12
            ' The combo's selected year is converted implicitly to the Integer parameter.
            getMonthIncExp(m, CmbYrRpt.SelectedItem, inc, exp)
            inctot = inctot + inc
            exptot = exptot + exp
            ' Saving is income minus expense for the month. For example, 5000 and 3200 give 1800.
            ' A negative result means spending was above income.
            yrrpt_st = yrrpt_st & "<tr><td><font size='2'>" & MonthName(m, True) & "</font></td><td align='right'><font size='2'>" & inc & "</font></td><td align='right'><font size='2'>" & exp & "</font></td><td align='right'><font size='2'>" & inc - exp & "</font></td></tr>"
            prgsYrRpt.Value = m
            Application.DoEvents()
        Next
        ' The totals row uses the exact Decimal sums, unlike the year summary, which rounds each
        ' month.
        yrrpt_st = yrrpt_st & "<tr><td><font size='2'><b>Total</b></font></td><td align='right'><font size='2'><b>" & inctot & "</b></font></td><td align='right'><font size='2'><b>" & exptot & "</b></font></td><td align='right'><font size='2'><b>" & inctot - exptot & "</b></font></td></tr></table></body></html>"
        wbYear.DocumentText = yrrpt_st
        lblPrgsYr.Visible = False
        prgsYrRpt.Visible = False
        wbYear.Visible = True
        btnSavRpt.Visible = True
        GC.Collect()
    End Sub

    Private Sub btnSavRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavRpt.Click
        ' Saves the yrrpt_st string last shown in wbYear.
        If SaveFileYrRpt.ShowDialog() = DialogResult.OK Then
            Dim sw As New System.IO.StreamWriter(SaveFileYrRpt.FileName)
            sw.Write(yrrpt_st)
            sw.Close()
            MessageBox.Show("Report saved.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
    End Sub

#End Region

#Region " Year Summary "

    ''' <summary>
    ''' Also runs when pctsummary is clicked. It hides the previous summary until btnGrpYr_Click
    ''' produces a new one.
    ''' </summary>
    Private Sub mnuGraphYr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphYr.Click, pctsummary.Click
        TabControl3.Visible = False
        lblYrGrp.Visible = False
        prgsYrGrp.Visible = False
        fillYearCombo(cmbYrGrp, 0)
        ShowPanel(pnlYrGraph)
    End Sub

    ''' <summary>
    ''' Produces the same monthly income and expense figures as the yearly report, rounded to whole
    ''' numbers. They are stored in the form's income, expense and saving arrays, which feed both
    ''' the HTML table and the line chart.
    ''' </summary>
    Private Sub btnGrpYr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrpYr.Click
        ' One-letter month labels for the chart axis, in calendar order to line up with array
        ' indices 0 to 11.
        Dim mths() As String = {"J", "F", "M", "A", "M", "J", "J", "A", "S", "O", "N", "D"}
        Dim inc, exp As Decimal
        ' New arrays on every run, so no month keeps a figure from a previously selected year.
        income = New Integer(11) {}
        expense = New Integer(11) {}
        saving = New Integer(11) {}
        TabControl3.Visible = False
        lblYrGrp.Visible = True
        prgsYrGrp.Visible = True
        prgsYrGrp.Maximum = 12
        prgsYrGrp.Value = 0
        Application.DoEvents()
        yrgrp_st = "<html><body topmargin='0' leftmargin='0'><table border='1' cellpadding='2' cellspacing='0' style='border-collapse: collapse' bordercolor='#6F4FAA' width='100%'>" & _
                   "<tr><td colspan='4' bgcolor='#6F4FAA' align='center'><font size='2' color='#FFFFFF'><b>Year summary for " & cmbYrGrp.SelectedItem & " (" & Common.getCurrency() & ")</b></font></td></tr>" & _
                   "<tr><td><font size='2'><b>Month</b></font></td><td align='right'><font size='2'><b>Inflow</b></font></td><td align='right'><font size='2'><b>Outflow</b></font></td><td align='right'><font size='2'><b>Savings</b></font></td></tr>"
        For m As Integer = 1 To 12
            getMonthIncExp(m, cmbYrGrp.SelectedItem, inc, exp)
            ' CInt rounds half to even, so 1234.5 becomes 1234 and 1235.5 becomes 1236. Saving is
            ' taken from the rounded values, so the three columns always agree.
            income(m - 1) = CInt(inc)
            expense(m - 1) = CInt(exp)
            saving(m - 1) = income(m - 1) - expense(m - 1)
            yrgrp_st = yrgrp_st & "<tr><td><font size='2'>" & MonthName(m, True) & "</font></td><td align='right'><font size='2'>" & income(m - 1) & "</font></td><td align='right'><font size='2'>" & expense(m - 1) & "</font></td><td align='right'><font size='2'>" & saving(m - 1) & "</font></td></tr>"
            prgsYrGrp.Value = m
            Application.DoEvents()
        Next
        yrgrp_st = yrgrp_st & "</table></body></html>"
        wbYrGrp.DocumentText = yrgrp_st
        ' The chart is drawn into pctYrGrp from the same arrays as the table.
        CommonGraphs.DrawLineChart(pctYrGrp, mths, income, expense, saving)
        lblYrGrp.Visible = False
        prgsYrGrp.Visible = False
        wbYrGrp.Visible = True
        ' The summary opens on its first tab each time it is generated.
        TabControl3.SelectedIndex = 0
        TabControl3.Visible = True
        GC.Collect()
    End Sub

#End Region

    ''' <summary>
    ''' Also runs when pctreport is clicked. It hides the tabs and the save button until
    ''' btnMth_Click builds a report, then fills the month and year combos.
    ''' </summary>
    Private Sub mnuReportMnth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportMnth.Click, pctreport.Click
        TabControl1.Visible = False
        btnMthRpt.Visible = False
        ' Clearing the old HTML keeps the previous report from showing when the panel reopens.
        wbReport.DocumentText = ""
        ShowPanel(pnlMonth)
        fillMonthCombo(cmbMon)
        fillYearCombo(CmbYr, 0)
    End Sub


    ''' <summary>
    ''' Wraps the GenMthRep fragment in a titled HTML page and shows it. GenMthRep also draws the
    ''' charts and makes wbReport and the save button visible, and it runs while the string is
    ''' built, before DocumentText is set.
    ''' </summary>
    Private Sub btnMth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMth.Click
        mthrpt_st = ""
        btnMthRpt.Visible = False
        wbReport.Visible = False
        TabControl1.Visible = True
        TabControl1.SelectedIndex = 0
        mthrpt_st = "<html><body topmargin='0' leftmargin='0'><table border='1' cellpadding='2' cellspacing='0' style='border-collapse: collapse' bordercolor='#6F4FAA' width='100%'><tr><td bgcolor='#6F4FAA' align='center'><font size='2' color='#FFFFFF'><b>Monthly report for " & _
                        cmbMon.SelectedItem & ", " & CmbYr.SelectedItem & "</b></font></td></tr><tr><td>" & _
                        GenMthRep(cmbMon.SelectedItem, CmbYr.SelectedItem) & "</td></tr></table></body></html>"
        wbReport.DocumentText = mthrpt_st

    End Sub

    ''' <summary>
    ''' Gives the whole-number percentage change from frnum to tonum. For example, a budget of 200
    ''' and an actual of 250 give (50/200)*100 = 25, and an actual of 150 gives -25. The untyped
    ''' parameters are Objects. The difference and the result are rounded to Integer, so 200 to
    ''' 250.6 gives a diff of 51 and 25.5 rounds to 26.
    ''' </summary>
    Private Function CalcPercent(ByVal frnum, ByVal tonum)
        ' A zero starting amount returns 0 instead of dividing by zero, so it reads the same as no
        ' change.
        If frnum = 0 Then
            Return 0
        End If
        Dim diff As Integer = tonum - frnum
        Dim pct As Integer = (diff / frnum) * 100

        Return pct
    End Function

#Region " Monthly Report "

    Private Function GenMthRep(ByVal mn As String, ByVal yr As String) As String
        'rows of the month's income and expense accounts with their budgets, then the totals and the three graphs
        Dim cur As String = Common.getCurrency()
        ' The three-letter month name is looked up in the array. For example, "MAR" is at index 2,
        ' so the month is 3. The year string converts implicitly.
        Dim fdt As New Date(yr, Array.IndexOf(New String() {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"}, mn) + 1, 1)
        Dim fromdt As String = CStr(fdt)
        ' The last day runs to its last second, so entries made during that day count.
        Dim todt As String = CStr(fdt.AddMonths(1).AddSeconds(-1))
        Dim amt, bgamt, inc, exp, bginc, bgexp As Decimal
        Dim incrows, exprows, acname As String
        Dim legends As New List(Of String)
        Dim shares As New List(Of Integer)
        Dim pcls As New List(Of String)
        Dim colours() As Color = {Color.Red, Color.Blue, Color.Orange, Color.Green, Color.Purple, Color.Brown, Color.Gold, Color.Teal}

        pnlProgress.Visible = True
        lblLoading.Text = "Generating report..."
        ProgressBar1.Value = 0
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        ' The three parameters are parent IDs 4, 3 and 5, and the rows are sorted by account name.
        ' That sort order sets the row order in both tables and the order of the pie slices.
        cmd = New SqlCeCommand("SELECT Account_ID, Account_Parent_ID FROM Account where Account_Parent_ID in (@inc, @exp, @loan) order by Account_Name", cn)
        cmd.Parameters.AddWithValue("@inc", 4)
        cmd.Parameters.AddWithValue("@exp", 3)
        cmd.Parameters.AddWithValue("@loan", 5)
        ' The accounts are first loaded into a DataTable, so the loop runs with cn already closed.
        da = New SqlCeDataAdapter(cmd)
        dt = New DataTable()
        da.Fill(dt)
        cn.Close()
        ' One progress step per account row.
        ProgressBar1.Maximum = dt.Rows.Count
        pnlProgress.Refresh()
        For Each row As DataRow In dt.Rows
            If row("Account_Parent_ID") = 4 Then
                ' Income sits on the credit side, so its balance comes negative.
                amt = -Common.getAccountBalance(row("Account_ID"), fromdt, todt)
            ElseIf row("Account_Parent_ID") = 5 Then
                amt = Common.getLoanExpenseBalance(row("Account_ID"), fromdt, todt)
            ElseIf Common.hasSubAcc(row("Account_ID")) Then
                amt = Common.getSubAccountBalance(row("Account_ID"), fromdt, todt)
            Else
                amt = Common.getAccountBalance(row("Account_ID"), fromdt, todt)
            End If
            ' The budget is looked up by account, month name and year. It is shown beside the
            ' actual amount and adds to the income or expense budget total.
            bgamt = Common.getBudgetAmt(row("Account_ID"), mn, yr)
            acname = Common.getAccountName(row("Account_ID"))
            If row("Account_Parent_ID") = 4 Then
                inc += amt
                bginc += bgamt
                incrows = incrows & MthRepRow(acname, amt, bgamt, cur)
            Else
                exp += amt
                bgexp += bgamt
                exprows = exprows & MthRepRow(acname, amt, bgamt, cur)
                ' Only an expense or loan account whose amount rounds above 0 gets a pie slice.
                ' For example, 0.4 is left out.
                If CInt(amt) > 0 Then
                    legends.Add(acname)
                    shares.Add(amt)
                    ' Slice colours cycle through the eight colours, so a ninth slice reuses red
                    ' because 8 Mod 8 = 0.
                    pcls.Add(CStr(colours(pcls.Count Mod colours.Length).ToArgb()))
                End If
            End If
            ProgressBar1.Value += 1
            ProgressBar1.Refresh()
        Next

        ' The Decimal totals are converted to Integer for the chart. Saving is drawn as income
        ' minus expense.
        CommonGraphs.DrawBarChart(pctBarGraph, New String() {"Income", "Expense", "Saving"}, New Integer() {inc, exp, inc - exp}, _
                                  New String() {CStr(Color.Green.ToArgb()), CStr(Color.Red.ToArgb()), CStr(Color.Blue.ToArgb())})
        ' Bars come in budget/actual pairs for income, expense and saving. Only the first bar of
        ' each pair carries a group label.
        CommonGraphs.DrawBudgetBarChart(pctBudgetGraph, New String() {"Budget", "Actual", "Budget", "Actual", "Budget", "Actual"}, New String() {"Income", "", "Expense", "", "Saving", ""}, _
                                        New Integer() {bginc, inc, bgexp, exp, bginc - bgexp, inc - exp}, _
                                        New String() {CStr(Color.Olive.ToArgb()), CStr(Color.DarkOliveGreen.ToArgb()), CStr(Color.Olive.ToArgb()), CStr(Color.DarkOliveGreen.ToArgb()), CStr(Color.Olive.ToArgb()), CStr(Color.DarkOliveGreen.ToArgb())})
        ' A month with no expense has no pie to share out.
        If shares.Count > 0 Then
            CommonGraphs.DrawPieChart(pctPieGraph, legends.ToArray(), shares.ToArray(), pcls.ToArray())
        Else
            ' Clearing the image keeps a previous month's pie from showing.
            pctPieGraph.Image = Nothing
        End If
        pnlProgress.Visible = False
        wbReport.Visible = True
        btnMthRpt.Visible = True
        GC.Collect()
        ' The fragment lists income rows, then expense rows, then total income, total expense and
        ' saving, each through MthRepRow with its budget and percentage.
        Return "<table border='0' cellpadding='1' cellspacing='0' width='100%' style='font-size: 8pt'>" & _
               "<tr bgcolor='#E6E0F2'><td><b>Account</b></td><td align='right'><b>Actual</b></td><td align='right'><b>Budget</b></td><td align='right'><b>%</b></td></tr>" & _
               "<tr><td colspan='4'><b>Income</b></td></tr>" & incrows & "<tr><td colspan='4'><b>Expenses</b></td></tr>" & exprows & _
               MthRepRow("<b>Total Income</b>", inc, bginc, cur) & MthRepRow("<b>Total Expense</b>", exp, bgexp, cur) & _
               MthRepRow("<b>Saving</b>", inc - exp, bginc - bgexp, cur) & "</table>"
    End Function

    ''' <summary>
    ''' Builds one table row with the currency-prefixed actual and budget and the percentage from
    ''' CalcPercent. A zero budget shows 0%.
    ''' </summary>
    Private Function MthRepRow(ByVal acname As String, ByVal amt As Decimal, ByVal bgamt As Decimal, ByVal cur As String) As String
        Return "<tr><td>" & acname & "</td><td align='right'>" & cur & " " & amt & "</td><td align='right'>" & cur & " " & bgamt & "</td><td align='right'>" & CalcPercent(bgamt, amt) & "%</td></tr>"
    End Function

    Private Sub btnMthRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMthRpt.Click
        ' The filter is set on each save, so the dialog offers only .htm files. WriteAllText saves
        ' the mthrpt_st last built by btnMth_Click.
        SaveFileMthRpt.Filter = "HTML File (*.htm)|*.htm"
        If SaveFileMthRpt.ShowDialog() = DialogResult.OK Then
            System.IO.File.WriteAllText(SaveFileMthRpt.FileName, mthrpt_st)
            MessageBox.Show("Report saved.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
    End Sub

#End Region

End Class
