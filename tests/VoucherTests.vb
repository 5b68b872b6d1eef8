''' <summary>
''' Drives the contra, receipt and payment voucher forms through their buttons, then checks the
''' Ledger and Transactions rows written and the balances Common reports afterwards. Each test
''' starts from Harness.NewForm, adds its accounts with SQL, opens a panel through a menu item or
''' icon, fills the controls and clicks submit, catching the message boxes raised. Names reads the
''' account names a combo offers, so the tests can compare them with the accounts each voucher type
''' allows. Each accepted voucher writes a debit row and a credit row, plus two Transactions rows
''' sharing one Trans_ID and the voucher's type, then resets the form.
''' </summary>
Public Class VoucherTests

    Private Shared Function Names(ByVal cmb As ComboBox) As String()
        ' Each item is a DataRowView, so the shown text is read from its Account_Name column, the
        ' --Select-- row at the top included.
        Return cmb.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("Account_Name"))).ToArray()
    End Function

    <Fact>
    Public Sub ContraMovesTheAmountBetweenTheBalances()
        Using f = Harness.NewForm()
            Harness.Sql("insert into Account values (9, 1, 'Wallet'), (10, 2, 'City Bank'), (11, 4, 'Salary')")
            Harness.Sql("insert into Ledger values (1, 9, @p0, 500, null, 'Opening Balance')", Today)
            f.mnuContra.PerformClick()
            Assert.True(f.pnlContra.Visible)
            ' Contra lists only the type 1 and 2 accounts, sorted by name after --Select--, so
            ' Salary is left out.
            Assert.Equal({"--Select--", "City Bank", "Wallet"}, Names(f.cmbCFA))
            Assert.Equal({"--Select--", "City Bank", "Wallet"}, Names(f.cmbCTA))
            ' Picking the From account shows its balance, here the 500 opening balance.
            f.cmbCFA.SelectedValue = 9
            Assert.True(f.lblCBal1.Visible)
            Assert.EndsWith(" 500", f.lblCBal1.Text)
            f.cmbCTA.SelectedValue = 10
            f.txtCAmt.Text = "200"
            ' 200 moves from Wallet to City Bank: 500 - 200 = 300 and 0 + 200 = 200; both ledger
            ' rows share Trans_ID 1 with type 1.
            Dim boxes = Harness.Boxes(Sub() f.btnAddContra.PerformClick())
            Assert.Equal({"Success", "Contra voucher added."}, boxes.Single())
            Assert.Equal(300D, moneyControl.Common.getAccountBalance(9, "", ""))
            Assert.Equal(200D, moneyControl.Common.getAccountBalance(10, "", ""))
            Assert.Equal(2L, Harness.Sql("select count(*) from Transactions where Trans_ID = 1 and Trans_Type = 1"))
            Assert.Equal("", f.txtCAmt.Text)
            Assert.Equal(0, f.cmbCFA.SelectedIndex)
            Assert.False(f.lblCBal1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SubmitRefusesMissingOrSameAccountsAndBadAmounts()
        Using f = Harness.NewForm()
            Harness.Sql("insert into Account values (9, 1, 'Wallet'), (10, 2, 'City Bank')")
            f.mnuContra.PerformClick()
            ' The checks run in this order: From account, same accounts, blank amount, non-numeric
            ' amount, zero.
            Dim boxes = Harness.Boxes(Sub() f.btnAddContra.PerformClick())
            Assert.Equal({"Mandatory Field", "Select From Account."}, boxes.Single())
            f.cmbCFA.SelectedValue = 9
            f.cmbCTA.SelectedValue = 9
            f.txtCAmt.Text = "50"
            boxes = Harness.Boxes(Sub() f.btnAddContra.PerformClick())
            Assert.Equal({"Invalid Account", "From and To Account cannot be the same."}, boxes.Single())
            f.cmbCTA.SelectedValue = 10
            f.txtCAmt.Text = " "
            boxes = Harness.Boxes(Sub() f.btnAddContra.PerformClick())
            Assert.Equal({"Mandatory Field", "Enter Amount."}, boxes.Single())
            ' Text that is not a number is refused and cleared from the box.
            f.txtCAmt.Text = "abc"
            boxes = Harness.Boxes(Sub() f.btnAddContra.PerformClick())
            Assert.Equal({"Invalid Amount", "Enter a valid amount."}, boxes.Single())
            Assert.Equal("", f.txtCAmt.Text)
            f.txtCAmt.Text = "0"
            boxes = Harness.Boxes(Sub() f.btnAddContra.PerformClick())
            Assert.Equal({"Invalid Amount", "Enter a valid amount."}, boxes.Single())
            ' None of the refused submits wrote a ledger row.
            Assert.Equal(0L, Harness.Sql("select count(*) from Ledger"))
        End Using
    End Sub

    <Fact>
    Public Sub ReceiptAndPaymentWriteTheirVouchersAndTheBalancesShowThem()
        Using f = Harness.NewForm()
            Harness.Sql("insert into Account values (9, 1, 'Wallet'), (10, 4, 'Salary'), (11, 3, 'Food'), (12, 11, 'Lunch'), (13, 3, 'Rent'), (14, 5, 'Car Loan')")
            ' For a receipt, From offers the income and loan accounts and To only Wallet; picking
            ' an income account shows no balance.
            Harness.Tap(f.pctincome)
            Assert.True(f.pnlRPVoucher.Visible)
            Assert.Equal("Receipt Voucher Form", f.lblVheading.Text)
            Assert.Equal({"--Select--", "Car Loan", "Salary"}, Names(f.CMBRPFA))
            Assert.Equal({"--Select--", "Wallet"}, Names(f.CMBRPTA))
            f.CMBRPFA.SelectedValue = 10
            Assert.False(f.lblPRBal1.Visible)
            f.CMBRPTA.SelectedValue = 9
            f.txtRPAmt.Text = "1000"
            f.txtMemo.Text = "March pay"
            ' 10:30 on the 15th still falls inside a range ending 15-Mar-2024, so the end date
            ' covers the whole day; the income group's balance is a credit, hence -1000.
            f.RPDtpicker.Value = New Date(2024, 3, 15, 10, 30, 0)
            Dim boxes = Harness.Boxes(Sub() f.bntPRVoucher.PerformClick())
            Assert.Equal({"Success", "Receipt voucher added."}, boxes.Single())
            Assert.Equal(1000L, Harness.Sql("select Ledger_Debit from Ledger where Ledger_Account_ID = 9 and Ledger_Memo = 'March pay'"))
            Assert.Equal(1000L, Harness.Sql("select Ledger_Credit from Ledger where Ledger_Account_ID = 10 and Ledger_Memo = 'March pay'"))
            Assert.Equal(2L, Harness.Sql("select count(*) from Transactions t inner join Ledger l on l.Ledger_ID = t.Trans_Ledger_ID where t.Trans_ID = 1 and t.Trans_Type = 2"))
            Assert.Equal(1000D, moneyControl.Common.getAccountBalance(9, "1-Mar-2024", "15-Mar-2024"))
            Assert.Equal(-1000D, moneyControl.Common.getGroupBalance(4, "1-Mar-2024", "15-Mar-2024"))
            Assert.Equal("", f.txtRPAmt.Text)

            Harness.Tap(f.pctexpense)
            Assert.Equal("Payment Voucher Form", f.lblVheading.Text)
            Assert.Equal({"--Select--", "Wallet"}, Names(f.CMBRPFA))
            ' Food, which has a sub-account, appears only as Food-Lunch, and Salary and Wallet are
            ' not payment targets.
            Assert.Equal({"--Select--", "Car Loan", "Food-Lunch", "Rent"}, Names(f.CMBRPTA))
            f.CMBRPFA.SelectedValue = 9
            Assert.True(f.lblPRBal1.Visible)
            Assert.EndsWith(" 1000", f.lblPRBal1.Text)
            ' Paying 250 to Lunch leaves Wallet at 1000 - 250 = 750 and puts 250 under expense
            ' group 3 through the sub-account.
            f.CMBRPTA.SelectedValue = 12
            f.txtRPAmt.Text = "250"
            f.RPDtpicker.Value = New Date(2024, 3, 20)
            boxes = Harness.Boxes(Sub() f.bntPRVoucher.PerformClick())
            Assert.Equal({"Success", "Payment voucher added."}, boxes.Single())
            Assert.Equal(2L, Harness.Sql("select count(*) from Transactions where Trans_ID = 2 and Trans_Type = 3"))
            Assert.Equal(750D, moneyControl.Common.getAccountBalance(9, "", ""))
            Assert.Equal(250D, moneyControl.Common.getGroupBalance(3, "1-Mar-2024", "31-Mar-2024"))
            Assert.False(f.lblPRBal1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub CalculatorPutsItsResultInTheAmountAndRefusesDivisionByZero()
        Using f = Harness.NewForm()
            f.mnuRecipt.PerformClick()
            ' Tapping the amount opens the calculator panel, and 12 + 30 gives 42 on OK.
            Harness.Tap(f.txtRPAmt)
            Assert.True(f.pnlInput.Visible)
            f.btn1.PerformClick()
            f.btn2.PerformClick()
            f.btnPlus.PerformClick()
            f.btn3.PerformClick()
            f.btn0.PerformClick()
            f.btnOK.PerformClick()
            Assert.Equal("42", f.txtRPAmt.Text)
            Assert.False(f.pnlInput.Visible)
            Harness.Tap(f.txtRPAmt)
            f.btnDivide.PerformClick()
            f.btn0.PerformClick()
            ' Dividing by zero raises a box and leaves the amount empty.
            Dim boxes = Harness.Boxes(Sub() f.btnEqual.PerformClick())
            Assert.Equal({"Calculator", "Cannot divide by zero."}, boxes.Single())
            Assert.Equal("", f.txtRPAmt.Text)
        End Using
    End Sub

End Class
