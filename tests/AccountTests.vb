''' <summary>
''' Drives Form1's account screens through their menus, combos and buttons, then checks the message
''' boxes that Harness.Boxes captures as caption and text pairs, along with the rows left in
''' Account, Ledger and Transactions. Each test starts from a fresh database, so counts are measured
''' from its 8 seed Account rows. AddAccount fills and submits the Add Account panel, Id finds an
''' account by name, and Obal reads an opening-balance amount. Some rows are inserted with raw SQL
''' to reach states the screens would refuse, or to fix ids.
''' </summary>
Public Class AccountTests

    ''' <summary>
    ''' Sets the receiving account only for a positive recac, so other groups leave cmbRecAc alone;
    ''' the result holds every box raised by Add, so callers use Single() to require exactly one.
    ''' </summary>
    Private Shared Function AddAccount(ByVal f As moneyControl.Form1, ByVal gid As Integer, ByVal name As String, ByVal obal As String, Optional ByVal recac As Integer = 0) As List(Of String())
        f.mnuAccount.PerformClick()
        f.cmbAddAc.SelectedValue = gid
        If recac > 0 Then f.cmbRecAc.SelectedValue = recac
        f.txtAddAc.Text = name
        f.txtObal.Text = obal
        Return Harness.Boxes(Sub() f.btnAddAc.PerformClick())
    End Function

    ''' <summary>
    ''' The duplicate checks below keep names unique, so this is the one matching id; CInt turns
    ''' SQLite's Int64 into the Integer used for SelectedValue.
    ''' </summary>
    Private Shared Function Id(ByVal name As String) As Integer
        Return CInt(Harness.Sql("select Account_ID from Account where Account_Name = @p0", name))
    End Function

    ''' <summary>
    ''' side, Debit or Credit, picks both the returned column and the not-null filter, so the result
    ''' is the opening amount on that side, or Nothing when there is none.
    ''' </summary>
    Private Shared Function Obal(ByVal acid As Integer, ByVal side As String) As Object
        Return Harness.Sql("select Ledger_" & side & " from Ledger where Ledger_Account_ID = @p0 and Ledger_Memo = 'Opening Balance' and Ledger_" & side & " is not null", acid)
    End Function

    <Fact>
    Public Sub CreateAccountWithAndWithoutOpeningBalanceAndForALoan()
        Using f = Harness.NewForm()
            f.mnuAccount.PerformClick()
            Assert.True(f.pnlAddAccount.Visible)
            Assert.Equal(9, f.cmbAddAc.Items.Count)
            Assert.False(f.cmbRecAc.Visible Or f.lblRecAc.Visible Or f.lbltxt1.Visible)
            ' An untouched panel reports the group first, so validation runs group, name, amount;
            ' each following call fixes one field to reach the next message.
            Assert.Equal({"Mandatory Field", "Select Group."}, Harness.Boxes(Sub() f.btnAddAc.PerformClick()).Single())
            Assert.Equal({"Mandatory Field", "Enter Account Name."}, AddAccount(f, 1, " ", "").Single())
            Assert.Equal({"Invalid Amount", "Enter a valid amount."}, AddAccount(f, 1, "Wallet", "abc").Single())

            ' A valid add clears the name, stores group 1 as parent, writes a 500 debit ledger row
            ' with memo 'Opening Balance' and one type-4 Transactions row; the Long literals match
            ' SQLite's Int64 integers.
            Assert.Equal({"Success", "Account created."}, AddAccount(f, 1, "Wallet", "500").Single())
            Assert.Equal("", f.txtAddAc.Text)
            Assert.Equal(1L, Harness.Sql("select Account_Parent_ID from Account where Account_Name = 'Wallet'"))
            Assert.Equal(500D, CDec(Obal(Id("Wallet"), "Debit")))
            Assert.Equal(4L, Harness.Sql("select Trans_Type from Transactions"))

            ' An empty opening balance is accepted and writes no ledger row, so the count stays at
            ' Wallet's 1.
            Assert.Equal({"Success", "Account created."}, AddAccount(f, 2, "Savings", "").Single())
            Assert.Equal(1L, Harness.Sql("select count(*) from Ledger"))
            ' Duplicate names are checked across groups: Wallet exists under group 1 and is
            ' refused under group 2.
            Assert.Equal({"Error", "Account already exists."}, AddAccount(f, 2, "Wallet", "").Single())

            f.cmbAddAc.SelectedValue = 5
            Assert.True(f.cmbRecAc.Visible And f.lblRecAc.Visible And f.lbltxt1.Visible And f.lbltxt2.Visible)
            Assert.Equal({"Mandatory Field", "Select Received in Account."}, AddAccount(f, 5, "Car Loan", "1000").Single())
            ' The loan's 1000 goes on its credit side, and the count below finds two type-4 rows
            ' sharing that row's Trans_ID, one on each account's ledger.
            Assert.Equal({"Success", "Account created."}, AddAccount(f, 5, "Car Loan", "1000", Id("Wallet")).Single())
            Assert.Equal(1000D, CDec(Obal(Id("Car Loan"), "Credit")))
            Assert.Equal(2L, Harness.Sql("select count(*) from Transactions t inner join Ledger l on l.Ledger_ID = t.Trans_Ledger_ID where t.Trans_Type = 4 and t.Trans_ID = (select Trans_ID from Transactions where Trans_Ledger_ID = (select Ledger_ID from Ledger where Ledger_Credit = 1000)) and l.Ledger_Account_ID in (@p0, @p1)", Id("Car Loan"), Id("Wallet")))
            ' Wallet holds its 500 opening debit plus the 1000 received: 1500.
            Assert.Equal(1500D, CDec(moneyControl.Common.getAccountBalance(Id("Wallet"), "", "")))
        End Using
    End Sub

    <Fact>
    Public Sub UnregisteredUserMayNotAddAThirdAccountToAGroup()
        Using f = Harness.NewForm()
            ' Two accounts already in group 3 make Fuel the third; the count goes 8 seed + 2 = 10
            ' and stays 10 after the refusal.
            Harness.Sql("insert into Account values (9, 3, 'Food'), (10, 3, 'Rent')")
            Assert.Equal({"Unregistered", "Unregistered version allows only 2 accounts in a group. Please register to add more."}, AddAccount(f, 3, "Fuel", "").Single())
            Assert.Equal(10L, Harness.Sql("select count(*) from Account"))
        End Using
    End Sub

    <Fact>
    Public Sub ViewAccountsShowsGroupsAccountsAndSubAccountsWithBalances()
        Using f = Harness.NewForm()
            Harness.Sql("update Setting set Currency = 'Rs'")
            AddAccount(f, 1, "Wallet", "500")
            AddAccount(f, 3, "Food", "")
            ' Lunch is a child of Food with a 25 entry, so the tree has a third level and shows
            ' per-account balances: Food itself shows 0.
            Harness.Sql("insert into Account values (11, @p0, 'Lunch')", Id("Food"))
            Harness.Sql("insert into Ledger values (20, 11, '2024-01-05', 25, null, 'lunch')")
            f.mnuView.PerformClick()
            Assert.True(f.pnlViewAll.Visible)
            Dim groups = f.TreeView1.Nodes.Cast(Of TreeNode)()
            ' Wallet's group 1 appears as node 0 and Food's group 3 as node 2.
            Assert.Equal({"Cash", "Bank", "Expenses", "Income", "Loans", "Assets", "Liabilities", "Capital"}, groups.Select(Function(n) n.Text))
            Assert.Equal("Wallet (Rs 500)", groups(0).Nodes(0).Text)
            Assert.Equal("Food (Rs 0)", groups(2).Nodes(0).Text)
            Assert.Equal("Lunch (Rs 25)", groups(2).Nodes(0).Nodes(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub EditRenamesAndChangesTheOpeningBalance()
        Using f = Harness.NewForm()
            AddAccount(f, 1, "Wallet", "500")
            AddAccount(f, 5, "Loan", "1000", Id("Wallet"))
            ' The edit panel and delete button stay hidden until an account is chosen.
            f.mnuModAc.PerformClick()
            Assert.True(f.pnlModAc.Visible)
            Assert.False(f.pnlEditAc.Visible Or f.bntDelete.Visible)
            Assert.Equal(3, f.cmbModAc.Items.Count)
            f.cmbModAc.SelectedValue = Id("Wallet")
            Assert.True(f.pnlEditAc.Visible And f.bntDelete.Visible And f.txtEditAmt.Visible)
            Assert.Equal("Wallet", f.txtEditAc.Text)
            ' The amount box shows the opening balance: Wallet's 500 debit, and for the loan its
            ' 1000 credit.
            Assert.Equal("500", f.txtEditAmt.Text)

            f.cmbModAc.SelectedValue = Id("Loan")
            Assert.Equal("1000", f.txtEditAmt.Text)
            f.txtEditAc.Text = ""
            Assert.Equal({"Mandatory Field", "Enter Account Name."}, Harness.Boxes(Sub() f.btnEditAc.PerformClick()).Single())
            f.txtEditAc.Text = "Wallet"
            Assert.Equal({"Error", "Account already exists."}, Harness.Boxes(Sub() f.btnEditAc.PerformClick()).Single())
            ' Changing the loan to 1200 moves both sides: the loan reads -1200, since credits
            ' count negative, and Wallet goes from 500 + 1000 to 500 + 1200 = 1700.
            f.txtEditAc.Text = "Car Loan"
            f.txtEditAmt.Text = "1200"
            Assert.Equal({"Success", "Account updated."}, Harness.Boxes(Sub() f.btnEditAc.PerformClick()).Single())
            Assert.Equal(-1200D, CDec(moneyControl.Common.getAccountBalance(Id("Car Loan"), "", "")))
            Assert.Equal(1700D, CDec(moneyControl.Common.getAccountBalance(Id("Wallet"), "", "")))
            Assert.False(f.pnlEditAc.Visible)

            ' With no opening balance, editing hides the amount box and its label; renaming keeps
            ' group 2.
            AddAccount(f, 2, "Savings", "")
            f.mnuModAc.PerformClick()
            f.cmbModAc.SelectedValue = Id("Savings")
            Assert.False(f.txtEditAmt.Visible Or f.lblReEntAmt.Visible)
            f.txtEditAc.Text = "Deposit"
            Assert.Equal({"Success", "Account updated."}, Harness.Boxes(Sub() f.btnEditAc.PerformClick()).Single())
            Assert.Equal(2L, Harness.Sql("select Account_Parent_ID from Account where Account_Name = 'Deposit'"))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesAnEmptyAccountAndRefusesOneWithEntriesOrSubAccounts()
        Using f = Harness.NewForm()
            ' Wallet has an entry, Food gets sub account Lunch and Rent stays empty: 8 seed + 3 +
            ' Lunch = 12 rows.
            AddAccount(f, 1, "Wallet", "500")
            AddAccount(f, 3, "Food", "")
            AddAccount(f, 3, "Rent", "")
            Harness.Sql("insert into Account values (20, @p0, 'Lunch')", Id("Food"))
            f.mnuModAc.PerformClick()
            f.cmbModAc.SelectedValue = Id("Wallet")
            Assert.Equal({"Error", "This account has entries and cannot be deleted."}, Harness.Boxes(Sub() f.bntDelete.PerformClick()).Single())
            f.cmbModAc.SelectedValue = Id("Food")
            Assert.Equal({"Error", "This account has sub accounts and cannot be deleted."}, Harness.Boxes(Sub() f.bntDelete.PerformClick()).Single())
            f.cmbModAc.SelectedValue = Id("Rent")
            ' No leaves all 12 rows; Yes gives the confirm box, then success, hence boxes(1).
            Assert.Equal({"Confirm Delete", "Delete selected account. Are you sure?"}, Harness.Boxes(Sub() f.bntDelete.PerformClick(), DialogResult.No).Single())
            Assert.Equal(12L, Harness.Sql("select count(*) from Account"))
            Dim boxes = Harness.Boxes(Sub() f.bntDelete.PerformClick(), DialogResult.Yes)
            Assert.Equal({"Success", "Account deleted."}, boxes(1))
            Assert.Null(Harness.Sql("select Account_ID from Account where Account_Name = 'Rent'"))
            Assert.False(f.bntDelete.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SubAccountsAreAddedRenamedAndDeletedUnderAnExpenseAccount()
        Using f = Harness.NewForm()
            AddAccount(f, 3, "Food", "")
            AddAccount(f, 3, "Travel", "")
            ' Travel's entry blocks sub accounts under it; Food stays empty and can take them.
            Harness.Sql("insert into Ledger values (30, @p0, '2024-01-05', 40, null, 'taxi')", Id("Travel"))
            f.mnuSubAccount.PerformClick()
            Assert.True(f.pnlSubAccount.Visible)
            Assert.Equal(3, f.CmbSelSubAcc.Items.Count)

            f.CmbSelSubAcc.SelectedValue = Id("Travel")
            f.txtSubAcc.Text = "Taxi"
            Assert.Equal({"Error", "This expense account already has entries; sub accounts cannot be added to it."}, Harness.Boxes(Sub() f.btnSubAcc.PerformClick()).Single())

            f.CmbSelSubAcc.SelectedValue = Id("Food")
            f.txtSubAcc.Text = ""
            Assert.Equal({"Mandatory Field", "Enter Sub Account Name."}, Harness.Boxes(Sub() f.btnSubAcc.PerformClick()).Single())
            ' Sub account names are checked against all accounts, so Travel is refused.
            f.txtSubAcc.Text = "Travel"
            Assert.Equal({"Error", "Account already exists."}, Harness.Boxes(Sub() f.btnSubAcc.PerformClick()).Single())
            f.txtSubAcc.Text = "Lunch"
            Assert.Equal({"Success", "Sub account created."}, Harness.Boxes(Sub() f.btnSubAcc.PerformClick()).Single())
            f.txtSubAcc.Text = "Dinner"
            Harness.Boxes(Sub() f.btnSubAcc.PerformClick())
            Assert.Equal(2L, Harness.Sql("select count(*) from Account where Account_Parent_ID = @p0", Id("Food")))
            ' The list keeps names in column 1 sorted by name, so Dinner precedes Lunch although
            ' it was added later.
            Assert.Equal({"Dinner", "Lunch"}, f.lstSubAcc.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))

            ' The context menu acts on the focused item, here Lunch; Cancel closes the panel
            ' unchanged before it is reopened for the rename, which keeps Food as parent.
            f.lstSubAcc.Items(1).Focused = True
            f.mnuContextSubAccUpd.PerformClick()
            Assert.True(f.pnlSubAcc.Visible)
            Assert.Equal("Lunch", f.txtReSubAcc.Text)
            f.btnCnSubAcc.PerformClick()
            Assert.False(f.pnlSubAcc.Visible)
            f.mnuContextSubAccUpd.PerformClick()
            f.txtReSubAcc.Text = "Brunch"
            Assert.Equal({"Success", "Sub account updated."}, Harness.Boxes(Sub() f.btnReSubAcc.PerformClick()).Single())
            Assert.Equal(Id("Food"), CInt(Harness.Sql("select Account_Parent_ID from Account where Account_Name = 'Brunch'")))

            ' Name order now puts Brunch at 0 and Dinner at 1; Brunch's entry blocks its deletion,
            ' and deleting Dinner leaves Brunch alone.
            Harness.Sql("insert into Ledger values (31, @p0, '2024-01-05', 12, null, 'soup')", Id("Brunch"))
            f.lstSubAcc.Items(0).Focused = True
            Assert.Equal("Brunch", f.lstSubAcc.FocusedItem.SubItems(1).Text)
            Assert.Equal({"Error", "This sub account has entries and cannot be deleted."}, Harness.Boxes(Sub() f.mnuContextSubAccDel.PerformClick()).Single())
            f.lstSubAcc.Items(1).Focused = True
            Dim boxes = Harness.Boxes(Sub() f.mnuContextSubAccDel.PerformClick(), DialogResult.Yes)
            Assert.Equal({"Success", "Record deleted."}, boxes(1))
            Assert.Equal({"Brunch"}, f.lstSubAcc.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        End Using
    End Sub

End Class
