''' <summary>
''' Exercises Form1's budget screens: adding one budget, building a month's budgets from checked
''' accounts, viewing month totals, and editing or deleting from that view. Budgets are keyed per
''' account by a month string built like MonthKey, so rows are seeded and queried with the current
''' month's key or NextMonth's. Where the menu is blocked for an unregistered user, or inner state
''' must be seen, the tests use Harness.Invoke and Harness.Field.
''' </summary>
Public Class BudgetTests

    ''' <summary>
    ''' Capitalised culture month abbreviation, a hyphen and the four-digit year; it has to match
    ''' the key the form writes, or the queries find nothing.
    ''' </summary>
    Private Shared ReadOnly MonthKey As String = Format(Today, "MMM").ToUpper() & "-" & Year(Today)

    Private Shared ReadOnly NextMonth As Date = Today.AddMonths(1)

    <Fact>
    Public Sub NewBudgetIsAddedOnceForAnAccountAndMonth()
        Using f = Harness.NewForm()
            Harness.Sql("insert into Account values (9, 3, 'Food')")
            f.mnuBudgetNew.PerformClick()
            Assert.True(f.pnlNewBudget.Visible)
            Assert.Equal("New Budget", f.lblNewBudget.Text)
            ' Month and year are left at the form's defaults, which store the budget under the
            ' current month.
            f.cmbBgAcc.SelectedValue = 9
            f.txtBgAmt.Text = "250"
            Dim boxes = Harness.Boxes(Sub() f.btnBgNew.PerformClick())
            Assert.Equal({"Success", "Budget added for this account."}, boxes.Single())
            Assert.Equal(250L, Harness.Sql("select Budget_Amount from Budget where Budget_Account_ID = 9 and Budget_MnthYr = @p0", MonthKey))
            ' After success the panel stays open with the amount cleared; a second entry for the
            ' same account and month is refused.
            Assert.True(f.pnlNewBudget.Visible)
            Assert.Equal("", f.txtBgAmt.Text)
            f.cmbBgAcc.SelectedValue = 9
            f.txtBgAmt.Text = "300"
            boxes = Harness.Boxes(Sub() f.btnBgNew.PerformClick())
            Assert.Equal({"Error", "Budget of this A/c for selected month & year already exists."}, boxes.Single())
            ' Text and 0 are both refused, even for an unused month; the month combo is
            ' zero-based, so Month - 1 selects it.
            For Each amt As String In {"abc", "0"}
                f.cmbBgAcc.SelectedValue = 9
                f.cmbBgMth.SelectedIndex = NextMonth.Month - 1
                f.cmbBgYr.SelectedItem = CStr(NextMonth.Year)
                f.txtBgAmt.Text = amt
                boxes = Harness.Boxes(Sub() f.btnBgNew.PerformClick())
                Assert.Equal({"Invalid Amount", "Enter a valid amount."}, boxes.Single())
            Next
            Assert.Equal(1L, Harness.Sql("select count(*) from Budget"))
        End Using
    End Sub

    <Fact>
    Public Sub AutoBudgetCreatesTheMonthFromTheCheckedAccounts()
        Dim key As String = Format(NextMonth, "MMM").ToUpper() & "-" & NextMonth.Year
        Using f = Harness.NewForm()
            Harness.Sql("insert into Account values (9, 3, 'Food'), (10, 4, 'Salary'), (11, 5, 'Car Loan'), (12, 1, 'Wallet')")
            Harness.Sql("insert into Budget values (1, 9, @p0, 100)", key)
            f.mnuBudgetNew.PerformClick()
            f.TabControl2.SelectedIndex = 1
            Assert.True(f.lstABg.CheckBoxes)
            ' Only accounts in groups 3 to 5 are listed, sorted by name as name, id, amount;
            ' choosing next month loads Food's existing 100, and MyList mirrors the rows as
            ' id|name|amount.
            Assert.Equal({"Car Loan|11|0", "Food|9|0", "Salary|10|0"}, f.lstABg.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & "|" & i.SubItems(1).Text & "|" & i.SubItems(2).Text))
            f.cmbABgYr.SelectedItem = CStr(NextMonth.Year)
            f.cmbABgMn.SelectedIndex = NextMonth.Month - 1
            Assert.Equal("100", f.lstABg.Items(1).SubItems(2).Text)
            Assert.Equal({"11|Car Loan|0", "9|Food|100", "10|Salary|0"}, CType(Harness.Field(f, "MyList"), List(Of String)))
            f.lstABg.Items(2).Focused = True
            f.mnuContextABgUpd.PerformClick()
            Assert.True(f.pnlABg.Visible)
            Assert.Equal("Salary", f.lblPnlBgAcc.Text)
            ' Empty gives "Enter Amount.", while text or 0 gives "Enter a valid amount.".
            For Each amt As String In {"", "abc", "0"}
                f.txtABg.Text = amt
                Dim bad = Harness.Boxes(Sub() f.btnPnlABg.PerformClick())
                Assert.Equal(If(amt = "", "Enter Amount.", "Enter a valid amount."), bad.Single()(1))
            Next
            f.txtABg.Text = "5000"
            f.btnPnlABg.PerformClick()
            Assert.False(f.pnlABg.Visible)
            Assert.True(f.lstABg.Items(2).Checked)
            Assert.Equal("5000", f.lstABg.Items(2).SubItems(2).Text)
            ' Only checked rows make the month: the single remaining row is Salary's 5000, so
            ' Food's earlier 100 is not kept.
            Dim boxes = Harness.Boxes(Sub() f.btnABg.PerformClick())
            Assert.Equal({"Success", "Budget created."}, boxes.Single())
            Assert.Equal(1L, Harness.Sql("select count(*) from Budget"))
            Assert.Equal(5000L, Harness.Sql("select Budget_Amount from Budget where Budget_Account_ID = 10 and Budget_MnthYr = @p0", key))
            ' Reopening leaves nothing checked, so creating again warns.
            f.mnuBudgetNew.PerformClick()
            f.TabControl2.SelectedIndex = 1
            boxes = Harness.Boxes(Sub() f.btnABg.PerformClick())
            Assert.Equal({"Warning", "Please select an account to create budget."}, boxes.Single())
        End Using
    End Sub

    <Fact>
    Public Sub ViewBudgetIsForRegisteredUsersAndShowBudgetTotalsTheMonth()
        Using f = Harness.NewForm()
            ' The menu and the picture box both refuse an unregistered user, so the test calls the
            ' private fill and show methods directly.
            Dim boxes = Harness.Boxes(Sub()
                                          f.mnuBudgetView.PerformClick()
                                          Harness.Tap(f.pctbudget)
                                      End Sub)
            Assert.Equal({"Please register to use this feature.", "Please register to use this feature."}, boxes.Select(Function(b) b(1)))
            Assert.Equal("Unregistered", boxes(0)(0))
            Assert.False(f.pnlViewBudget.Visible)
            Harness.Sql("insert into Account values (9, 4, 'Salary'), (10, 3, 'Rent'), (11, 5, 'Car Loan')")
            ' Income is 5000; expenses are 3000 + 200 = 3200, with the loan counted there; savings
            ' are 5000 - 3200 = 1800. The Rent row under another month is ignored.
            Harness.Sql("insert into Budget values (1, 9, @p0, 5000), (2, 10, @p0, 3000), (3, 11, @p0, 200), (4, 10, 'JAN-1999', 7)", MonthKey)
            Harness.Invoke(f, "fillMonthCombo", f.cmbViewBgMn)
            Harness.Invoke(f, "fillYearCombo", f.cmbViewBgYr, 0)
            Harness.Invoke(f, "showBudget")
            Assert.Equal({"Car Loan", "Rent", "Salary"}, f.lstBg.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
            Assert.EndsWith(" 5000", f.lblBInc.Text)
            Assert.EndsWith(" 3200", f.lblBExp.Text)
            Assert.EndsWith(" 1800", f.lblBSav.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ViewBudgetUpdatesAFutureRowAndDeletesAfterYes()
        Using f = Harness.NewForm()
            Harness.Sql("insert into Account values (9, 3, 'Food'), (10, 3, 'Rent')")
            Harness.Sql("insert into Budget values (1, 9, @p0, 100), (2, 10, @p0, 900)", Format(NextMonth, "MMM").ToUpper() & "-" & NextMonth.Year)
            Harness.Invoke(f, "fillMonthCombo", f.cmbViewBgMn)
            Harness.Invoke(f, "fillYearCombo", f.cmbViewBgYr, NextMonth.Year)
            f.cmbViewBgMn.SelectedIndex = NextMonth.Month - 1
            Harness.Invoke(f, "showBudget")
            f.lstBg.Items(0).Focused = True
            ' Update reuses the new-budget panel as Edit Budget with the row's amount, and saving
            ' returns to the view.
            f.mnuContextBgUpdate.PerformClick()
            Assert.True(f.pnlNewBudget.Visible)
            Assert.Equal("Edit Budget", f.lblNewBudget.Text)
            Assert.Equal("100", f.txtBgAmt.Text)
            f.txtBgAmt.Text = "150"
            Dim boxes = Harness.Boxes(Sub() f.btnBgNew.PerformClick())
            Assert.Equal({"Success", "Budget updated."}, boxes.Single())
            Assert.Equal(150L, Harness.Sql("select Budget_Amount from Budget where Budget_ID = 1"))
            Assert.True(f.pnlViewBudget.Visible)
            ' Items(1) is Rent: No keeps both rows, while Yes confirms, reports success and
            ' removes only Rent.
            f.lstBg.Items(1).Focused = True
            boxes = Harness.Boxes(Sub() f.mnuContextBgDelete.PerformClick(), DialogResult.No)
            Assert.Equal("Confirm Delete", boxes.Single()(0))
            Assert.Equal(2L, Harness.Sql("select count(*) from Budget"))
            boxes = Harness.Boxes(Sub() f.mnuContextBgDelete.PerformClick(), DialogResult.Yes)
            Assert.Equal({"Confirm Delete", "Success"}, boxes.Select(Function(b) b(0)))
            Assert.Equal(1L, Harness.Sql("select count(*) from Budget where Budget_ID = 1"))
            Assert.Equal(1L, Harness.Sql("select count(*) from Budget"))
            ' Opening New after an update restores New mode and resets bgid to 0.
            f.lstBg.Items(0).Focused = True
            f.mnuContextBgUpdate.PerformClick()
            f.mnuBudgetNew.PerformClick()
            Assert.Equal("New Budget", f.lblNewBudget.Text)
            Assert.Equal(0, Harness.Field(f, "bgid"))
        End Using
    End Sub

End Class
