Imports System.IO
Imports Mono.Data.Sqlite

Public Class SettingsTests

    ''' <summary>Counts the rows of a table in another database file (a backup).</summary>
    Private Shared Function Count(ByVal file As String, ByVal table As String) As Long
        ' Opens its own connection to the backup file, apart from the database the form uses; the
        ' table name goes straight into the SQL.
        Using cn As New SqliteConnection("Data Source=" & file)
            cn.Open()
            Using cmd As New SqliteCommand("select count(*) from " & table, cn)
                Return CLng(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    Private Shared Sub SetUpLogin()
        ' One Login row, enabled, with password Secret1, question First pet? and answer Rex.
        Harness.Sql("insert into Login values (1, 'Y', 'Secret1', 'First pet?', 'Rex')")
    End Sub

    <Fact>
    Public Sub LoginSetupAsksForEachFieldAndSavesTheOneRow()
        Using f = Harness.NewForm()
            f.mnuLogin.PerformClick()
            Assert.True(f.pnlLoginSetup.Visible)
            Assert.False(f.chkLogin.Checked)
            f.chkLogin.Checked = True
            ' Each step runs after a click, so each click sees one more field filled than the
            ' last, and the messages follow the form's check order: password, confirmation, match,
            ' question, answer.
            Dim steps As New List(Of Action) From {
                Sub() f.txtPass.Text = "Secret1",
                Sub() f.txtCPass.Text = "Secret2",
                Sub() f.txtCPass.Text = "Secret1",
                Sub() f.txtQues.Text = "First pet?",
                Sub() f.txtAns.Text = " Rex "}
            Dim said As New List(Of String)
            For Each s As Action In steps
                ' Single() holds each click to exactly one box, and (1) takes its text.
                said.Add(Harness.Boxes(Sub() f.btnLoginSetup.PerformClick()).Single()(1))
                s()
            Next
            Assert.Equal({"Enter Password.", "Confirm Password.", "Password and confirm password do not match.", "Enter Security Question.", "Enter Security Answer."}, said)
            ' No Login row is written while any check fails.
            Assert.Equal(0L, Harness.Sql("select count(*) from Login"))
            Assert.Equal({"Success", "Login enabled."}, Harness.Boxes(Sub() f.btnLoginSetup.PerformClick()).Single())
            ' The answer typed as " Rex " is stored trimmed.
            Assert.Equal("Y|Secret1|First pet?|Rex", Harness.Sql("select Login_Enable || '|' || Login_Password || '|' || Login_Question || '|' || Login_Answer from Login"))

            ' Reopening the menu loads the saved row back into the panel.
            f.mnuLogin.PerformClick()
            Assert.True(f.chkLogin.Checked)
            Assert.Equal("First pet?", f.txtQues.Text)
            f.chkLogin.Checked = False
            ' Turning the login off updates the same row to N rather than adding another.
            Assert.Equal({"Success", "Login disabled."}, Harness.Boxes(Sub() f.btnLoginSetup.PerformClick()).Single())
            Assert.Equal("N", Harness.Sql("select Login_Enable from Login"))
            Assert.Equal(1L, Harness.Sql("select count(*) from Login"))
        End Using
    End Sub

    <Fact>
    Public Sub StartAsksForTheLoginAndOnlyTheRightPasswordOpens()
        ' A fresh database with an enabled login row; opened through NewForm(False), the start
        ' lands on the login panel with the menus off.
        Harness.FreshDatabase()
        SetUpLogin()
        Using f = Harness.NewForm(False)
            Assert.True(f.pnlLogin.Visible)
            Assert.False(f.mnuVoucher.Enabled Or f.mnuReports.Enabled Or f.mnuManage.Enabled)
            ' The check is case sensitive: secret1 fails against Secret1, the box is emptied and
            ' the login panel stays.
            f.txtLogin.Text = "secret1"
            Assert.Equal({"Login", "Wrong password."}, Harness.Boxes(Sub() f.btnLogin.PerformClick()).Single())
            Assert.Equal("", f.txtLogin.Text)
            Assert.True(f.pnlLogin.Visible)
            f.txtLogin.Text = "Secret1"
            f.btnLogin.PerformClick()
            Assert.True(f.pnlMainScr.Visible)
            Assert.True(f.mnuVoucher.Enabled And f.mnuReports.Enabled And f.mnuManage.Enabled)
        End Using
        ' A login that is set up but off lets the program start on the main screen.
        Harness.Sql("update Login set Login_Enable = 'N'")
        Using f = Harness.NewForm(False)
            Assert.True(f.pnlMainScr.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ForgottenPasswordTurnsTheLoginOffOnTheRightAnswer()
        Harness.FreshDatabase()
        SetUpLogin()
        Using f = Harness.NewForm(False)
            ' The link's handler is invoked directly to open the security question panel.
            Harness.Invoke(f, "lnkFPass_Click")
            Assert.True(f.pnlFPass1.Visible)
            Assert.Equal("First pet?", f.lblFPQues.Text)
            f.txtFPAns.Text = "Max"
            ' A wrong answer only shows lblFPAns; the login stays enabled.
            f.btnFPSubmit.PerformClick()
            Assert.True(f.lblFPAns.Visible)
            Assert.Equal("Y", Harness.Sql("select Login_Enable from Login"))
            ' Reset closes the panel, and reopening it hides the earlier wrong-answer label.
            f.btnFPReset.PerformClick()
            Assert.False(f.pnlFPass1.Visible)

            Harness.Invoke(f, "lnkFPass_Click")
            Assert.False(f.lblFPAns.Visible)
            f.txtFPAns.Text = "Rex"
            ' The right answer turns the login off, opens login setup unchecked and enables the
            ' menus so a new password can be set.
            Assert.Equal({"Reset Password", "Login is off. Set a new password."}, Harness.Boxes(Sub() f.btnFPSubmit.PerformClick()).Single())
            Assert.Equal("N", Harness.Sql("select Login_Enable from Login"))
            Assert.True(f.pnlLoginSetup.Visible)
            Assert.False(f.chkLogin.Checked)
            Assert.True(f.mnuVoucher.Enabled And f.mnuReports.Enabled And f.mnuManage.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MainScreenIconsAndHelp()
        Using f = Harness.NewForm()
            Harness.Tap(f.pctcalc)
            Assert.True(f.pnlCalcTip.Visible)
            ' Backup from the icon is refused with a box and its panel stays closed; the Backup
            ' helper below reaches the panel through ShowPanel instead.
            Assert.Equal({"Unregistered", "Please register to use this feature."}, Harness.Boxes(Sub() Harness.Tap(f.pctbackup)).Single())
            Assert.False(f.pnlBackup.Visible)
            Harness.Tap(f.pctcurrency)
            Assert.True(f.pnlCurrency.Visible)
            ' The icon and the menu both give the same failure box, even though help.htm exists
            ' beside the database.
            Assert.Equal({"Help", "Help could not be opened."}, Harness.Boxes(Sub() Harness.Tap(f.pcthelp)).Single())
            Assert.Equal({"Help", "Help could not be opened."}, Harness.Boxes(Sub() f.mnuHelp.PerformClick()).Single())
            Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(Harness.DbPath), "help.htm")))
        End Using
    End Sub

    <Fact>
    Public Sub CurrencyFromTheListOrTyped()
        Using f = Harness.NewForm()
            Harness.Tap(f.pctcurrency)
            ' Currency needs an option first; option 1 then needs a list item, and option 2 needs
            ' non-blank text.
            Assert.Equal("Please select an option to continue.", Harness.Boxes(Sub() f.bntCurrency.PerformClick()).Single()(1))
            f.rdCurrency1.Checked = True
            Assert.Equal("Select Currency.", Harness.Boxes(Sub() f.bntCurrency.PerformClick()).Single()(1))
            f.cmbCurrency.SelectedItem = "€"
            Assert.Equal({"Done", "€ set as default currency."}, Harness.Boxes(Sub() f.bntCurrency.PerformClick()).Single())
            Assert.Equal("€", Harness.Sql("select Currency from Setting"))
            f.rdCurrency2.Checked = True
            f.txtCurrency.Text = " "
            Assert.Equal("Enter Currency.", Harness.Boxes(Sub() f.bntCurrency.PerformClick()).Single()(1))
            f.txtCurrency.Text = "kr"
            Harness.Boxes(Sub() f.bntCurrency.PerformClick())
            ' The typed kr becomes the prefix of the tip calculator's amounts.
            f.mnuCalcTip.PerformClick()
            f.txtBillAmt.Text = "10"
            f.btnTip.PerformClick()
            Assert.StartsWith("kr ", f.lblTotAmtPay.Text)
        End Using
    End Sub

    Private Shared Function Backup(ByVal f As moneyControl.Form1, ByVal opt As RadioButton) As String
        ' A new GUID for each call keeps the backup files of separate runs apart.
        Dim file As String = Path.Combine(Path.GetTempPath(), "mc-backup-" & Guid.NewGuid().ToString("N") & ".sdf")
        ' ShowPanel opens the backup panel directly, since the icon refuses.
        Harness.Invoke(f, "ShowPanel", f.pnlBackup)
        opt.Checked = True
        Harness.FileNames.Enqueue(file)
        Dim boxes = Harness.Boxes(Sub() f.btnBackup.PerformClick())
        ' The last box reports the exact path that was chosen.
        Assert.Equal({"Success", "Backup saved to " & file & "."}, boxes.Last())
        Return file
    End Function

    Private Shared Sub AddData()
        ' Two accounts on top of the 8 already present make 10; Lunch takes 9, so it sits under
        ' Food.
        Harness.Sql("insert into Account values (9, 3, 'Food'), (10, 9, 'Lunch')")
        ' One payment of 20 from account 1 to Food, paired under Trans_ID 1 with type 3.
        Harness.Sql("insert into Ledger values (1, 9, @p0, 20, null, 'x'), (2, 1, @p0, null, 20, 'x')", Today)
        Harness.Sql("insert into Transactions values (1, 1, 3), (1, 2, 3)")
        Harness.Sql("insert into Budget values (1, 9, 'JAN-2024', 100)")
        Harness.Sql("update Setting set Currency = '$'")
    End Sub

    <Fact>
    Public Sub EachBackupOptionKeepsTheCopyAndClearsWhatItSays()
        Dim tables = {"Account", "Ledger", "Transactions", "Budget", "Setting"}
        ' Rows left in each table after Normal Backup, Backup and remove data, and Backup and
        ' remove all data and accounts; the backup itself always holds them all.
        Dim expected = {New Long() {10, 2, 2, 1, 1}, New Long() {10, 0, 0, 0, 1}, New Long() {8, 0, 0, 0, 1}}
        For i As Integer = 0 To 2
            Using f = Harness.NewForm()
                AddData()
                ' The option picked by i matches row i of expected, in the same table order.
                Dim file As String = Backup(f, {f.rdbkp, f.rdbckall, f.rdbckallac}(i))
                Assert.Equal(expected(0), tables.Select(Function(t) Count(file, t)))
                ' Remove data clears Ledger, Transactions and Budget, and remove all also drops
                ' the two added accounts back to 8; Setting keeps its single row and currency
                ' throughout.
                Assert.Equal(expected(i), tables.Select(Function(t) CLng(Harness.Sql("select count(*) from " & t))))
                Assert.Equal("$", Harness.Sql("select Currency from Setting"))
                IO.File.Delete(file)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub BackupHoldsTheBudgetsJustAdded()
        Using f = Harness.NewForm()
            Harness.Sql("insert into Account values (9, 3, 'Food'), (10, 3, 'Rent')")
            ' Two budgets added through New Budget; the backup holds both.
            For Each acc As Integer In {9, 10}
                ' Each round fills the account, month and year combos before choosing the account
                ' and amount and clicking New.
                Harness.Invoke(f, "fillAccCombo", f.cmbBgAcc, "3,4,5")
                Harness.Invoke(f, "fillMonthCombo", f.cmbBgMth)
                Harness.Invoke(f, "fillYearCombo", f.cmbBgYr, 0)
                f.cmbBgAcc.SelectedValue = acc
                f.txtBgAmt.Text = "250"
                Harness.Boxes(Sub() Harness.Invoke(f, "btnBgNew_Click"))
            Next
            Dim file As String = Backup(f, f.rdbkp)
            ' Both budgets, for accounts 9 and 10, are in the backup.
            Assert.Equal(2L, Count(file, "Budget"))
            IO.File.Delete(file)
        End Using
    End Sub

    <Fact>
    Public Sub RestoreBringsABackupBack()
        Using f = Harness.NewForm()
            AddData()
            ' The backup that removes all data and accounts drops the live database to 8 accounts.
            Dim file As String = Backup(f, f.rdbckallac)
            Assert.Equal(8L, Harness.Sql("select count(*) from Account"))
            Harness.FileNames.Enqueue(file)
            ' Answering No ends the restore before any file is asked for, so the queued path is
            ' still waiting; it is cleared and queued again.
            Harness.Boxes(Sub() f.btnRestore.PerformClick(), DialogResult.No)
            Assert.Equal(1, Harness.FileNames.Count)
            Harness.FileNames.Clear()
            Harness.FileNames.Enqueue(file)
            Dim boxes = Harness.Boxes(Sub() f.btnRestore.PerformClick(), DialogResult.Yes)
            Assert.Equal({"Success", "Data restored from " & file & "."}, boxes.Last())
            ' Yes restores the backup's 10 accounts and 2 ledger rows, and Food's balance of 20
            ' returns with them.
            Assert.Equal(10L, Harness.Sql("select count(*) from Account"))
            Assert.Equal(2L, Harness.Sql("select count(*) from Ledger"))
            Assert.Equal(20D, moneyControl.Common.getAccountBalance(9, "", ""))
            IO.File.Delete(file)
        End Using
    End Sub

End Class
