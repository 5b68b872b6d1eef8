Imports System.IO

Public Class ReportTests

    ''' <summary>
    ''' First day of the current month; LastMonth is the first of the month before, which in January
    ''' falls in the previous year.
    ''' </summary>
    Private Shared ReadOnly ThisMonth As Date = New Date(Year(Today), Month(Today), 1)
    Private Shared ReadOnly LastMonth As Date = ThisMonth.AddMonths(-1)

    ''' <summary>A voucher: credit From, debit To, each row with its Transactions row.</summary>
    Private Shared Sub Voucher(ByVal tid As Integer, ByVal type As Integer, ByVal fromAc As Integer, ByVal toAc As Integer, ByVal amt As Integer, ByVal dt As Date, ByVal memo As String)
        ' Ledger IDs come in pairs: tid * 2 - 1 credits the From account and tid * 2 debits the To
        ' account, so voucher 3 writes ledger 5 (Cash, credit 100) and ledger 6 (Rent, debit 100).
        Harness.Sql("insert into Ledger values (@p0, @p1, @p2, NULL, @p3, @p4), (@p0 + 1, @p5, @p2, @p3, NULL, @p4)", tid * 2 - 1, fromAc, dt, amt, memo, toAc)
        ' Both ledger rows share Trans_ID tid and the voucher type; the voucher tests use 1 for
        ' contra, 2 for receipt and 3 for payment.
        Harness.Sql("insert into Transactions values (@p0, @p1, @p2), (@p0, @p1 + 1, @p2)", tid, tid * 2 - 1, type)
    End Sub

    ''' <summary>Cash 9, Bank 10, Food 11 (sub-account Lunch 15), Rent 12, Salary 13, Car Loan 14; six vouchers.</summary>
    Private Shared Function Books() As moneyControl.Form1
        ' Resulting balances: Cash 300 - 100 + 1000 = 1200, of which 300 comes from last month;
        ' Bank 5000 - 300 - 40 - 200 = 4460; Salary is credited 6000.
        Dim f = Harness.NewForm()
        Harness.Sql("insert into Account values (9, 1, 'Cash'), (10, 2, 'Bank'), (11, 3, 'Food'), (12, 3, 'Rent'), (13, 4, 'Salary'), (14, 5, 'Car Loan'), (15, 11, 'Lunch')")
        Voucher(1, 2, 13, 10, 5000, LastMonth, "Pay")
        Voucher(2, 1, 10, 9, 300, LastMonth, "")
        Voucher(3, 3, 9, 12, 100, ThisMonth, "Rent paid")
        Voucher(4, 3, 10, 15, 40, ThisMonth, "")
        Voucher(5, 3, 10, 14, 200, ThisMonth, "")
        Voucher(6, 2, 13, 9, 1000, ThisMonth, "")
        Return f
    End Function

    Private Shared Function Rows(ByVal lst As ListView) As String()
        ' In a WinForms ListView, sub-item 0 repeats the item's text, so Skip(2) drops it and the
        ' column after it; an empty debit or credit leaves nothing between the bars.
        Return lst.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Skip(2).Select(Function(s) s.Text))).ToArray()
    End Function

    <Fact>
    Public Sub AccountReportForEachPeriod()
        Using f = Books()
            f.mnuReportAcc.PerformClick()
            Assert.True(f.pnlAccount.Visible)
            ' With no account chosen, the report refuses to run and shows exactly one box.
            Dim boxes = Harness.Boxes(Sub() f.btnAcc.PerformClick())
            Assert.Equal({"Mandatory Field", "Select Account."}, boxes.Single())
            f.cmbAcc.SelectedValue = 9
            ' The default period covers this month only: Cash has ledger 5 (credit 100) and ledger
            ' 12 (debit 1000), so the balance is 900, and the 300 from last month appears as the
            ' carried-forward figure.
            f.btnAcc.PerformClick()
            ' The memo, or else the voucher's other account; the ledger ID hidden in front.
            Assert.Equal({"Rent paid||100", "Salary|1000|"}, Rows(f.lstAcc))
            Assert.Equal({"5", "12"}, f.lstAcc.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            Assert.EndsWith(" 900", f.lblAc.Text)
            Assert.True(f.lblaccf.Visible)
            Assert.EndsWith(" 300", f.lblaccfa.Text)
            ' A custom range of last month alone finds only voucher 2's 300 from Bank, with
            ' nothing carried in before it.
            f.AccRD2.Checked = True
            f.dtAcc1.Value = LastMonth
            f.dtAcc2.Value = LastMonth
            f.btnAcc.PerformClick()
            Assert.Equal({"Bank|300|"}, Rows(f.lstAcc))
            Assert.EndsWith(" 300", f.lblAc.Text)
            Assert.EndsWith(" 0", f.lblaccfa.Text)
            ' The whole-history option lists all three Cash rows, totals 1200 and hides the
            ' carried-forward label.
            f.AccRD3.Checked = True
            f.btnAcc.PerformClick()
            Assert.Equal(3, f.lstAcc.Items.Count)
            Assert.EndsWith(" 1200", f.lblAc.Text)
            Assert.False(f.lblaccf.Visible)
            ' An expense account with sub-accounts shows theirs, for every period.
            f.cmbAcc.SelectedValue = 11
            ' Food itself has no ledger rows; the 40 comes from Lunch, still under the
            ' whole-history option.
            f.btnAcc.PerformClick()
            Assert.Equal({"Bank|40|"}, Rows(f.lstAcc))
            Assert.EndsWith(" 40", f.lblAc.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GroupReportForEachPeriod()
        Using f = Books()
            f.mnuReportGrp.PerformClick()
            Assert.True(f.pnlGroup.Visible)
            ' The date pickers stay off until the custom-range option is picked, and they go off
            ' again for the whole-history option.
            Assert.False(f.dtgrp1.Enabled Or f.dtgrp2.Enabled)
            f.cmbGrp.SelectedValue = 3
            ' Group 3 for this month holds Rent 100 and Lunch, shown under its parent as
            ' Food-Lunch 40, for a total of 140.
            f.bntGrp.PerformClick()
            Assert.Equal({"Rent|100|", "Food-Lunch|40|"}, Rows(f.lstGrp))
            Assert.EndsWith(" 140", f.lblgt.Text)
            Assert.True(f.lblgrcf.Visible)
            f.grpRD2.Checked = True
            Assert.True(f.dtgrp1.Enabled And f.dtgrp2.Enabled)
            f.dtgrp1.Value = LastMonth
            f.dtgrp2.Value = LastMonth
            f.cmbGrp.SelectedValue = 2
            ' Group 2 over last month holds Bank's 5000 debit from Salary and its 300 credit to
            ' Cash, net 4700; the rows show the account name, not the memo Pay.
            f.bntGrp.PerformClick()
            Assert.Equal({"Bank|5000|", "Bank||300"}, Rows(f.lstGrp))
            Assert.EndsWith(" 4700", f.lblgt.Text)
            Assert.EndsWith(" 0", f.lblgrcfa.Text)
            f.grpRD3.Checked = True
            Assert.False(f.dtgrp1.Enabled)
            f.cmbGrp.SelectedValue = 1
            ' Group 1 for all time is Cash's three rows, and its total matches the account
            ' report's 1200.
            f.bntGrp.PerformClick()
            Assert.Equal(3, f.lstGrp.Items.Count)
            Assert.EndsWith(" 1200", f.lblgt.Text)
            Assert.False(f.lblgrcf.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheWholeVoucherFromEitherList()
        Using f = Books()
            f.mnuReportAcc.PerformClick()
            f.AccRD3.Checked = True
            f.cmbAcc.SelectedValue = 9
            f.btnAcc.PerformClick()
            ' Nothing is focused yet, so delete stops at a notice.
            Dim boxes = Harness.Boxes(Sub() f.mnuContextDelete.PerformClick())
            Assert.Equal({"Notification", "No record selected."}, boxes.Single())
            f.lstAcc.Items(1).Focused = True
            ' Answering No to the confirmation leaves all 12 ledger rows.
            boxes = Harness.Boxes(Sub() f.mnuContextDelete.PerformClick(), DialogResult.No)
            Assert.Equal(12L, Harness.Sql("select count(*) from Ledger"))
            f.lstAcc.Items(1).Focused = True
            ' Item 1 is the Rent paid row, ledger 5; deleting it also takes its partner, ledger 6,
            ' and both Transactions rows of voucher 3, leaving 10, and the list reloads without
            ' it.
            boxes = Harness.Boxes(Sub() f.mnuContextDelete.PerformClick(), DialogResult.Yes)
            Assert.Equal({"Confirm Delete", "Success"}, boxes.Select(Function(b) b(0)))
            Assert.Equal(0L, Harness.Sql("select count(*) from Ledger where Ledger_ID in (5, 6)"))
            Assert.Equal(0L, Harness.Sql("select count(*) from Transactions where Trans_ID = 3"))
            Assert.Equal(10L, Harness.Sql("select count(*) from Transactions"))
            Assert.Equal({"Bank|300|", "Salary|1000|"}, Rows(f.lstAcc))
            f.mnuReportGrp.PerformClick()
            f.grpRD3.Checked = True
            ' Group 5 holds only Car Loan's ledger 10 from voucher 5; deleting from the group list
            ' removes ledger 9 as well and empties the list.
            f.cmbGrp.SelectedValue = 5
            f.bntGrp.PerformClick()
            f.lstGrp.Items(0).Focused = True
            Harness.Boxes(Sub() f.mnuContextDelete.PerformClick(), DialogResult.Yes)
            Assert.Equal(0, f.lstGrp.Items.Count)
            Assert.Equal(0L, Harness.Sql("select count(*) from Ledger where Ledger_ID in (9, 10)"))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateChangesBothRowsOfTheVoucher()
        Using f = Books()
            f.mnuReportAcc.PerformClick()
            f.AccRD3.Checked = True
            f.cmbAcc.SelectedValue = 9
            f.btnAcc.PerformClick()
            f.lstAcc.Items(1).Focused = True
            ' Update opens the voucher form for the row's type, here payment, filled from both
            ' ledger rows.
            f.mnuContextUpdate.PerformClick()
            Assert.True(f.pnlRPVoucher.Visible)
            Assert.Equal("Payment Voucher Form", f.lblVheading.Text)
            Assert.Equal({9, 12}, {f.CMBRPFA.SelectedValue, f.CMBRPTA.SelectedValue})
            Assert.Equal({"100", "Rent paid"}, {f.txtRPAmt.Text, f.txtMemo.Text})
            ' lid1 holds the debit row 6 and lid2 the credit row 5.
            Assert.Equal({6, 5}, {Harness.Field(f, "lid1"), Harness.Field(f, "lid2")})
            f.CMBRPFA.SelectedValue = 10
            f.CMBRPTA.SelectedValue = 14
            f.txtRPAmt.Text = "150"
            ' Changing both accounts and the amount rewrites rows 5 and 6 in place, keeping the
            ' memo and the count of 12, then clears lid1 and returns to the account report.
            Dim boxes = Harness.Boxes(Sub() f.bntPRVoucher.PerformClick())
            Assert.Equal({"Success", "Voucher updated."}, boxes.Single())
            Assert.Equal("14|150||Rent paid", Harness.Sql("select Ledger_Account_ID || '|' || Ledger_Debit || '|' || ifnull(Ledger_Credit, '') || '|' || Ledger_Memo from Ledger where Ledger_ID = 6"))
            Assert.Equal("10||150", Harness.Sql("select Ledger_Account_ID || '|' || ifnull(Ledger_Debit, '') || '|' || Ledger_Credit from Ledger where Ledger_ID = 5"))
            Assert.Equal(12L, Harness.Sql("select count(*) from Ledger"))
            Assert.Equal(0, Harness.Field(f, "lid1"))
            Assert.True(f.pnlAccount.Visible)
            ' Cash now has two rows, since voucher 3 no longer touches it.
            Assert.Equal(2, f.lstAcc.Items.Count)
            ' A contra from the group report returns there.
            f.mnuReportGrp.PerformClick()
            f.grpRD3.Checked = True
            f.cmbGrp.SelectedValue = 1
            f.bntGrp.PerformClick()
            f.lstGrp.Items(0).Focused = True
            ' Item 0 is voucher 2, the contra from Bank to Cash, so the contra form opens with
            ' Bank as From.
            f.mnuContextUpdate.PerformClick()
            Assert.True(f.pnlContra.Visible)
            Assert.Equal({10, 9}, {f.cmbCFA.SelectedValue, f.cmbCTA.SelectedValue})
            f.txtCAmt.Text = "250"
            ' 250 replaces 300 on both row 3 and row 4; back in the group report, Cash totals 250
            ' + 1000 = 1250, since the rent now comes from Bank.
            Harness.Boxes(Sub() f.btnAddContra.PerformClick())
            Assert.Equal(250L, Harness.Sql("select Ledger_Credit from Ledger where Ledger_ID = 3"))
            Assert.Equal(250L, Harness.Sql("select Ledger_Debit from Ledger where Ledger_ID = 4"))
            Assert.True(f.pnlGroup.Visible)
            Assert.EndsWith(" 1250", f.lblgt.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TrialBalanceColumnsAgreeAndSave()
        Using f = Books()
            ' Opening the menu builds the trial balance at once, without a button.
            f.mnuBalSheet.PerformClick()
            Assert.True(f.pnlBalSheet.Visible And f.btnBalSht.Visible And f.wbBalSheet.Visible)
            Assert.False(f.prgsBalSht.Visible)
            ' Debit total: Cash 1200 + Bank 4460 + Food 40 (Lunch rolled in) + Rent 100 + Car Loan
            ' 200 = 6000, matching Salary's credit of 6000.
            Dim html As String = Harness.Field(f, "balsh_st")
            Assert.Contains("<b>Cash</b></font></td></tr><tr><td><font size='2'>Cash</font></td><td align='right'><font size='2'>1200</font></td><td align='right'><font size='2'></font>", html)
            Assert.Contains("<font size='2'>Food</font></td><td align='right'><font size='2'>40</font>", html)
            Assert.Contains("<font size='2'>Salary</font></td><td align='right'><font size='2'></font></td><td align='right'><font size='2'>6000</font>", html)
            Assert.Contains("<b>6000</b></font></td><td align='right'><font size='2'><b>6000</b></font></td></tr></table>", html)
            Dim file As String = Path.Combine(Path.GetTempPath(), "tb" & Guid.NewGuid().ToString("N") & ".htm")
            Harness.FileNames.Enqueue(file)
            ' Saving writes the same HTML as balsh_st to the queued path.
            Dim boxes = Harness.Boxes(Sub() f.btnBalSht.PerformClick())
            Assert.Equal({"Success", "Report saved."}, boxes.Last())
            Assert.Equal(html, System.IO.File.ReadAllText(file))
            System.IO.File.Delete(file)
        End Using
    End Sub

    <Fact>
    Public Sub YearlyReportCountsAsTheMonthlyReportAndSaves()
        Using f = Books()
            ' A loan's opening balance is no expense.
            Harness.Sql("insert into Ledger values (13, 14, @p0, 999, NULL, 'Opening Balance')", ThisMonth)
            f.mnuReportYear.PerformClick()
            Assert.True(f.pnlYear.Visible)
            Assert.Equal(CStr(Year(Today)), f.CmbYrRpt.SelectedItem)
            ' This month: income 1000, expense Rent 100 + Lunch 40 + Car Loan 200 = 340, saving
            ' 660.
            f.btnYrRpt.PerformClick()
            Assert.True(f.btnSavRpt.Visible And f.wbYear.Visible)
            Dim html As String = Harness.Field(f, "yrrpt_st")
            Assert.Contains("<font size='2'>" & MonthName(Month(Today), True) & "</font></td><td align='right'><font size='2'>1000</font></td><td align='right'><font size='2'>340</font></td><td align='right'><font size='2'>660</font>", html)
            ' Last month's 5000 salary joins the year's total only when last month falls in the
            ' same year, that is unless the tests run in January; last month's contra adds no
            ' expense either way.
            Dim inc As Integer = If(Year(LastMonth) = Year(Today), 6000, 1000)
            Assert.Contains("<b>Total</b></font></td><td align='right'><font size='2'><b>" & inc & "</b></font></td><td align='right'><font size='2'><b>340</b></font></td><td align='right'><font size='2'><b>" & inc - 340 & "</b>", html)
            Dim file As String = Path.Combine(Path.GetTempPath(), "yr" & Guid.NewGuid().ToString("N") & ".htm")
            Harness.FileNames.Enqueue(file)
            Harness.Boxes(Sub() f.btnSavRpt.PerformClick())
            Assert.Equal(html, System.IO.File.ReadAllText(file))
            System.IO.File.Delete(file)
        End Using
    End Sub

    <Fact>
    Public Sub YearSummaryFromTheMainScreenIcon()
        Using f = Books()
            Harness.Tap(f.pctsummary)
            Assert.True(f.pnlYrGraph.Visible)
            Assert.False(f.TabControl3.Visible)
            ' The tab control stays hidden until the summary is built.
            f.btnGrpYr.PerformClick()
            Assert.True(f.TabControl3.Visible And f.wbYrGrp.Visible)
            ' The income, expense and saving arrays are indexed by month, with January at 0.
            Dim m As Integer = Month(Today) - 1
            Assert.Equal({1000, 340, 660}, {CType(Harness.Field(f, "income"), Integer())(m), CType(Harness.Field(f, "expense"), Integer())(m), CType(Harness.Field(f, "saving"), Integer())(m)})
            Assert.Contains("<font size='2'>1000</font></td><td align='right'><font size='2'>340</font></td><td align='right'><font size='2'>660</font>", CStr(Harness.Field(f, "yrgrp_st")))
            Assert.NotNull(f.pctYrGrp.Image)
        End Using
    End Sub

End Class
