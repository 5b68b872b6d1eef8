Public Class BudgetTests

    Private Shared ReadOnly MonthKey As String = Format(Today, "MMM").ToUpper() & "-" & Year(Today)

    <Fact>
    Public Sub NewBudgetIsAddedOnceForAnAccountAndMonth()
        Using f = Harness.NewForm()
            Harness.Sql("insert into Account values (9, 3, 'Food')")
            Harness.Invoke(f, "fillSubAccCombo", f.cmbBgAcc, "3,4,5")
            Harness.Invoke(f, "fillMonthCombo", f.cmbBgMth)
            Harness.Invoke(f, "fillYearCombo", f.cmbBgYr, 0)
            f.cmbBgAcc.SelectedValue = 9
            f.txtBgAmt.Text = "250"
            Dim boxes = Harness.Boxes(Sub() Harness.Invoke(f, "btnBgNew_Click"))
            Assert.Equal({"Success", "Budget added for this account."}, boxes.Single())
            Assert.Equal(250L, Harness.Sql("select Budget_Amount from Budget where Budget_Account_ID = 9 and Budget_MnthYr = @p0", MonthKey))
            f.cmbBgAcc.SelectedValue = 9
            f.txtBgAmt.Text = "300"
            boxes = Harness.Boxes(Sub() Harness.Invoke(f, "btnBgNew_Click"))
            Assert.Equal({"Error", "Budget of this A/c for selected month & year already exists."}, boxes.Single())
            Assert.Equal(1L, Harness.Sql("select count(*) from Budget"))
        End Using
    End Sub

    <Fact>
    Public Sub ViewBudgetIsForRegisteredUsersAndShowBudgetTotalsTheMonth()
        Using f = Harness.NewForm()
            Dim boxes = Harness.Boxes(Sub() f.mnuBudgetView.PerformClick())
            Assert.Equal({"Unregistered", "Please register to use this feature."}, boxes.Single())
            Assert.False(f.pnlViewBudget.Visible)
            Harness.Sql("insert into Account values (9, 4, 'Salary'), (10, 3, 'Rent'), (11, 5, 'Car Loan')")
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

End Class
