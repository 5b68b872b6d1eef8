' Runs the main form's budget, tip, currency, licence, backup and restore, login and help screens
' as event handlers that swap panels through ShowPanel and read or write the SQL Server Compact
' database. Most database steps put a fresh SqlCeConnection, built from ApplicationLocation and
' conStr, into the shared field cn, with cmd and dr shared the same way, so a call to showBudget
' or getLoginItem leaves a different connection in cn afterwards. On the auto budget tab, the
' shared MyList of id|name|amount strings is kept in step with lstABg: showAutoBudget fills both
' and btnPnlABg_Click edits both. Form fields bgid, addbg, sid_abg and loading carry state from
' one handler to the next, and loading must be set while the auto budget combos are filled so
' their change events do not rebuild the list.
Imports System.Data.SqlServerCe

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Budget "

    ''' <summary>
    ''' Puts the budget panel into add mode. bgid is cleared to 0 here, where
    ''' mnuContextBgUpdate_Click sets it to the chosen row's id, and the button caption becomes
    ''' Submit instead of Update.
    ''' </summary>
    Private Sub mnuBudgetNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBudgetNew.Click
        'open the new budget panel as a plain new entry
        TabControl2.SelectedIndex = 0
        lblNewBudget.Text = "New Budget"
        btnBgNew.Text = "Submit"
        bgid = 0
        addbg = False
        txtBgAmt.Text = ""
        ' Parents 3, 4 and 5 are the same account groups that showAutoBudget lists.
        fillAccCombo(cmbBgAcc, "3,4,5")
        fillMonthCombo(cmbBgMth)
        fillYearCombo(cmbBgYr, 0)
        ShowPanel(pnlNewBudget)
    End Sub

    ''' <summary>
    ''' Only a switch to tab index 1 does any work, and the combos are refilled on each visit.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        'auto budget tab opens on this month & year
        If TabControl2.SelectedIndex = 1 Then
            ' Hides the edit panel so an amount left from an earlier visit is not shown over the
            ' rebuilt list.
            pnlABg.Visible = False
            ' loading keeps the combos from listing the accounts while they are filled.
            loading = True
            fillMonthCombo(cmbABgMn)
            fillYearCombo(cmbABgYr, 0)
            loading = False
            ' Called once after both combos are filled, so the list is built a single time rather
            ' than once for each combo change.
            showAutoBudget()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both the month and the year combo, so a change to either rebuilds the
    ''' list, but only when the change comes from the user and not from a fill.
    ''' </summary>
    Private Sub cmbABgMn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbABgMn.SelectedIndexChanged, cmbABgYr.SelectedIndexChanged
        If loading = False Then
            showAutoBudget()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds lstABg and MyList from scratch. ListView.Clear removes columns as well as items, so
    ''' the three columns are added again on each call. MyList is emptied before the read loop, so
    ''' entries from another month do not survive. Each amount comes from Common.getBudgetAmt for
    ''' the selected month and year.
    ''' </summary>
    Private Sub showAutoBudget()
        'list budget accounts with their budget for the chosen month & year
        Dim abgCmd As SqlCeCommand
        Dim amt As Decimal
        ' Replaces whatever connection the shared cn held; this one is closed and disposed at the
        ' end.
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        Dim itmx As New ListViewItem()
        Dim sql As String = "SELECT Account_ID, Account_Name FROM Account where Account_Parent_ID in (3, 4, 5) order by Account_Name"
        abgCmd = New SqlCeCommand(sql, cn)
        abgCmd.CommandType = CommandType.Text
        dr = abgCmd.ExecuteReader(CommandBehavior.Default)
        MyList.Clear()
        Me.lstABg.Clear()
        ' Checkboxes let btnPnlABg_Click tick the rows whose amount was edited.
        Me.lstABg.CheckBoxes = True
        Me.lstABg.FullRowSelect = True
        Me.lstABg.Columns.Add("Account", 130, HorizontalAlignment.Left)
        ' This zero-width column holds Account_ID. btnABg_Click reads it from SubItems(1).
        Me.lstABg.Columns.Add("", 0, HorizontalAlignment.Left)
        Me.lstABg.Columns.Add("Amount", 80, HorizontalAlignment.Left)
        Me.lstABg.View = View.Details
        Do While dr.Read()
            ' getBudgetAmt runs while the reader is still open, once per account row. For example,
            ' 12 budget accounts mean 12 lookups for one refresh.
            amt = Common.getBudgetAmt(dr(0), cmbABgMn.SelectedItem, cmbABgYr.SelectedItem)
            itmx = New ListViewItem(dr(1).ToString)
            itmx.SubItems.Add(dr(0).ToString)
            itmx.SubItems.Add(amt.ToString)
            Me.lstABg.Items.Add(itmx)
            ' One entry per account as getMyListAmt reads it: id|name|amount.
            MyList.Add(dr(0) & "|" & dr(1) & "|" & amt)
            itmx = Nothing
        Loop
        dr.Close()
        cn.Close()
        cn.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Opens the edit panel for the focused row: SubItems(1) is the hidden Account_ID and
    ''' SubItems(2) is the amount. With no focused row FocusedItem is Nothing, the property access
    ''' throws, and the catch shows the notice instead.
    ''' </summary>
    Private Sub mnuContextABgUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextABgUpd.Click
        Try
            sid_abg = lstABg.FocusedItem.SubItems(1).Text
            lblPnlBgAcc.Text = lstABg.FocusedItem.SubItems(0).Text
            txtABg.Text = lstABg.FocusedItem.SubItems(2).Text
            pnlABg.Visible = True
        Catch ex As Exception
            MessageBox.Show("No record selected.", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Edits happen only in memory. Nothing is written to the database here; both MyList and lstABg
    ''' change, keyed by the account id in sid_abg.
    ''' </summary>
    Private Sub btnPnlABg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPnlABg.Click
        'set the new amount of the account in MyList and the list
        If Trim(txtABg.Text) = "" Then
            MessageBox.Show("Enter Amount.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf Not IsNumeric(txtABg.Text) Then
            MessageBox.Show("Enter a valid amount.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' A non-numeric entry is cleared so the user starts over, while a zero entry is left
            ' in the box.
            txtABg.Text = ""
        ElseIf txtABg.Text = 0 Then
            MessageBox.Show("Enter a valid amount.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            ' Only the amount part of a matching entry is replaced, and the id and name are kept.
            ' For example, 12|Food|300 becomes 12|Food|450 when 450 is entered for account 12.
            For i As Integer = 0 To MyList.Count - 1
                Dim bgbudget() As String = Split(MyList(i), "|")
                If bgbudget(0) = sid_abg Then
                    MyList(i) = bgbudget(0) & "|" & bgbudget(1) & "|" & txtABg.Text
                End If
            Next
            For Each itmx As ListViewItem In lstABg.Items
                If itmx.SubItems(1).Text = sid_abg Then
                    itmx.SubItems(2).Text = txtABg.Text
                    itmx.Checked = True
                End If
            Next
            pnlABg.Visible = False
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Loads the focused lstBg row into the shared budget panel for editing, and asks for
    ''' confirmation when its month is the current one or earlier. SELECT * is read by position:
    ''' item 1 is the account, item 2 a period text of three-letter month, dash and year, item 3 the
    ''' amount.
    ''' </summary>
    Private Sub mnuContextBgUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContextBgUpdate.Click
        Try
            Dim sql As String
            Dim tempdate() As String
            Dim monthnumber, continueUpdate, id As Integer
            Dim dtselected As DateTime
            Dim dtcurrent As DateTime

            continueUpdate = 0
            ' id is an Integer, so a missing focused row or a non-numeric first column throws here
            ' and ends in the catch.
            id = lstBg.FocusedItem.SubItems(0).Text
            fillAccCombo(cmbBgAcc, "3,4,5")
            fillMonthCombo(cmbBgMth)

            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & conStr)
            cn.Open()
            sql = "SELECT * FROM Budget where Budget_ID =" & id
            cmd = New SqlCeCommand(sql, cn)
            cmd.CommandType = CommandType.Text
            dr = cmd.ExecuteReader(CommandBehavior.Default)
            While dr.Read
                cmbBgAcc.SelectedValue = dr.Item(1)
                ' Split on the dash gives tempdate(0) as the month text and tempdate(1) as the
                ' year. If no row was read, tempdate stays Nothing and the later index throws into
                ' the catch.
                tempdate = Split((dr.Item(2)), "-")
                cmbBgMth.SelectedItem = tempdate(0)
                ' The year combo is filled with the stored year passed in, not 0 as for a new
                ' budget.
                fillYearCombo(cmbBgYr, tempdate(1))
                txtBgAmt.Text = dr.Item(3)
            End While
            dr.Close()
            cn.Close()

            ' Turns the month text into 1 to 12. An unmatched text leaves monthnumber at 0, which
            ' makes the DateTime constructor below throw, so the catch's message is shown.
            Select Case tempdate(0)
                Case "JAN"
                    monthnumber = 1
                Case "FEB"
                    monthnumber = 2
                Case "MAR"
                    monthnumber = 3
                Case "APR"
                    monthnumber = 4
                Case "MAY"
                    monthnumber = 5
                Case "JUN"
                    monthnumber = 6
                Case "JUL"
                    monthnumber = 7
                Case "AUG"
                    monthnumber = 8
                Case "SEP"
                    monthnumber = 9
                Case "OCT"
                    monthnumber = 10
                Case "NOV"
                    monthnumber = 11
                Case "DEC"
                    monthnumber = 12
                Case Else
            End Select
            ' The budget is compared by its first day. On any day of the current month, the first
            ' of that month is not later than today, so current and earlier months prompt and only
            ' later months pass straight through.
            dtselected = New DateTime(tempdate(1), monthnumber, 1)
            dtcurrent = Today
            If dtselected <= dtcurrent Then
                ' Button2, No, is the default, so a plain confirm keeps the panel closed.
                Dim msg As DialogResult = MessageBox.Show("You are trying to modify current/previous budget. Are you sure?", "Confirm Budget", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                Select Case msg
                    Case Windows.Forms.DialogResult.Yes
                        continueUpdate = 1
                    Case Else
                End Select
            Else
                continueUpdate = 1
            End If

            If continueUpdate = 1 Then
                ' The combos and amount were filled before the prompt, so a declined prompt leaves
                ' them changed without showing the panel.
                lblNewBudget.Text = "Edit Budget"
                btnBgNew.Text = "Update"
                bgid = lstBg.FocusedItem.SubItems(0).Text
                ShowPanel(pnlNewBudget)
            End If

        Catch ex As Exception
            ' The exception text is appended, so any failure in the handler ends here under the
            ' same title.
            MessageBox.Show("No record selected." & ex.ToString, "Notification", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The connection opens before the prompt, and both answers reach the cn.Close after the
    ''' Select. On Yes the row is deleted by parameter and lstBg is refreshed through showBudget.
    ''' </summary>
    Private Sub mnuContextBgDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContextBgDelete.Click
        Try
            Dim query As String

            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & conStr)
            cn.Open()

            Dim msg As DialogResult = MessageBox.Show("Delete selected record. Are you sure?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            Select Case msg
                Case Windows.Forms.DialogResult.Yes
                    query = "delete from Budget where Budget_ID = @id"
                    cmd = New SqlCeCommand(query, cn)
                    cmd.CommandType = CommandType.Text
                    ' CInt throws when nothing is focused or the first column is not a number; the
                    ' catch then closes cn and reports no selection.
                    cmd.Parameters.AddWithValue("@id", CInt(lstBg.FocusedItem.SubItems(0).Text))
                    cmd.ExecuteNonQuery()
                    ' Closed here, as showBudget below puts its own connection in cn.
                    cn.Close()
                    MessageBox.Show("Record deleted.", "Success", MessageBoxButtons.OK, _
                                                MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    showBudget()
                Case Else

            End Select
            ' After Yes this closes the connection showBudget left in cn; after No it closes the
            ' one opened above.
            cn.Close()

        Catch ex As Exception
            cn.Close()
            MessageBox.Show("No record selected.", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region
#Region " Calculate Tip "

    ''' <summary>
    ''' Works out tip, total and each person's share from the bill text and the two numeric
    ''' controls. rdTip1 makes numTip a percentage, otherwise a flat amount. For example, a bill of
    ''' 80 at 15 percent for 4 people gives tip 12, total 92 and 23 each; a flat tip of 10 gives 10,
    ''' 90 and 22.5.
    ''' </summary>
    Private Sub btnTip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTip.Click
        If Trim(txtBillAmt.Text) = "" Then
            MessageBox.Show("Enter Amount.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        If txtBillAmt.Text <> "" And Not IsNumeric(txtBillAmt.Text) Then
            MessageBox.Show("Enter a valid amount.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtBillAmt.Text = ""
        ElseIf txtBillAmt.Text = 0 Then
            MessageBox.Show("Enter a valid amount.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            Dim amt As Double
            Dim TipAmt As Double
            ' Implicit conversion of the text to Double, already checked by IsNumeric above.
            amt = txtBillAmt.Text
            Dim PplAmt As Double

            If rdTip1.Checked = True Then
                TipAmt = ((amt * Convert.ToDouble(numTip.Value)) / 100)
            Else
                TipAmt = Convert.ToDouble(numTip.Value)
            End If

            PplAmt = (amt + TipAmt) / Convert.ToDouble(numPpl.Value)
            ' Results are rounded to two places only for display, and each is prefixed with
            ' getCurrency().
            lblTotTipAmt.Text = getCurrency() & " " & Math.Round((TipAmt), 2)
            lblTotAmtPay.Text = getCurrency() & " " & Math.Round((amt + TipAmt), 2)
            lblTotEachPay.Text = getCurrency() & " " & Math.Round((PplAmt), 2)

        End If
    End Sub

#End Region

#Region " Menu Event "

    ''' <summary>
    ''' Also bound to the pctcalc picture. Resets every input and result so an earlier calculation
    ''' is not shown, starting in percentage mode with one person and a tip of 1.
    ''' </summary>
    Private Sub mnuCalcTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcTip.Click, pctcalc.Click
        ShowPanel(pnlCalcTip)
        txtBillAmt.Text = ""
        rdTip1.Checked = True
        numPpl.Value = 1
        numTip.Value = 1
        lblTotTipAmt.Text = ""
        lblTotAmtPay.Text = ""
        lblTotEachPay.Text = ""
    End Sub

    Private Sub mnuMainScr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainScr.Click
        ShowPanel(pnlMainScr)
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        ShowPanel(pnlAbout)
    End Sub

#End Region

#Region " Registration "

    ''' <summary>
    ''' rdCurrency1 takes the currency from the combo list, rdCurrency2 from the trimmed free text;
    ''' with neither checked, the prompt asks for a choice. Either value goes to setCurrency.
    ''' </summary>
    Private Sub bntCurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntCurrency.Click
        If rdCurrency1.Checked = False And rdCurrency2.Checked = False Then
            MessageBox.Show("Please select an option to continue.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        ElseIf rdCurrency1.Checked = True Then
            ' No selection leads to the prompt.
            If cmbCurrency.SelectedItem <> "" Then
                setCurrency(cmbCurrency.SelectedItem)
            Else
                MessageBox.Show("Select Currency.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
        ElseIf rdCurrency2.Checked = True Then
            If Trim(txtCurrency.Text) = "" Then
                MessageBox.Show("Enter Currency.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Else
                setCurrency(Trim(txtCurrency.Text))
                txtCurrency.Text = "" 'for lbl currency refresh
            End If
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' When getRegistered is true the panel becomes read-only: the stored key from getLicenseKey is
    ''' shown in a disabled box and the register button is hidden. disp_imei_no is shown on both
    ''' paths.
    ''' </summary>
    Private Sub mnuRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegister.Click
        ShowPanel(pnlRegister)
        If getRegistered() = True Then
            lblRegisterStatus.Text = "moneyControl - Registered"
            lblRegisterMsg.Text = "This product is registered."
            lblLicenceKey.Text = "Licence Key"
            txtLicence.Text = getLicenseKey()
            txtLicence.Enabled = False
            btnRegister.Visible = False

        End If
        lblIMEINo.Text = disp_imei_no

    End Sub

    ''' <summary>
    ''' Accepts a dash-separated key only when both its code part and its period part pass, then
    ''' stores it in the setting table. The first part has the characters at positions 2, 4, 6, 8,
    ''' 10 and 12 dropped and must then equal getLicenseCode(disp_imei_no). Parts two and three go
    ''' to getKeyPeriod.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim strKey, strCode, strPeriod, strMonth, strToday, strCompare As String
        Dim arCode() As String
        Dim isValidPeriod, isValidCode As Boolean

        strCode = getLicenseCode(disp_imei_no)

        Try
            arCode = Split(txtLicence.Text, "-")
            'validate license code
            If Len(arCode(0)) > 12 Then
                For i = 1 To Len(arCode(0))
                    If i = 2 Or i = 4 Or i = 6 Or i = 8 Or i = 10 Or i = 12 Then
                    Else
                        strKey = strKey & Mid(arCode(0), i, 1)
                    End If
                Next
            End If
            'validate license period
            strMonth = Month(Date.Today)
            If Len(strMonth) < 2 Then strMonth = "0" & strMonth
            strToday = Year(Date.Today) & strMonth
            ' A key with fewer than three dash-separated parts throws on arCode(1) or arCode(2)
            ' and ends in the outer catch.
            strPeriod = getKeyPeriod(arCode(1), arCode(2))
            ' NA from getKeyPeriod counts as invalid. Otherwise the period must be strictly
            ' greater than strToday, so a period equal to the current month is refused.
            If strPeriod <> "NA" Then
                If CInt(strPeriod) > CInt(strToday) Then
                    isValidPeriod = True
                Else
                    isValidPeriod = False
                End If
            Else : isValidPeriod = False
            End If
            'validate licence code and period
            If strKey <> strCode Then
                isValidCode = False
            Else
                isValidCode = True
            End If

            'if licence code & licence period is invalid
            If isValidPeriod = False Or isValidCode = False Then
                MessageBox.Show("Invalid licence key.", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                txtLicence.Text = ""
            Else
                'licence code & licence period is valid 
                cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & conStr)
                cn.Open()
                ' The update has no WHERE, so LicenceKey is set on each row of setting.
                Dim query As String = "update setting set LicenceKey=@key"
                cmd = New SqlCeCommand(query, cn)
                cmd.CommandText = query
                cmd.Parameters.AddWithValue("@key", txtLicence.Text)
                ' The success message and the disabling of the box and button sit in Finally, so
                ' they run even after the update's own error box.
                Try
                    cmd.ExecuteNonQuery()
                Catch eq As Exception
                    MessageBox.Show(eq.Message)
                Finally
                    cmd.Dispose()
                    cn.Close()
                    cn.Dispose()
                    MessageBox.Show("Licence key accepted.", "Registered", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    txtLicence.Enabled = False
                    btnRegister.Enabled = False
                End Try
            End If

        Catch ex As Exception
            MessageBox.Show("Invalid licence key.", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Runs the same code and period checks as btnRegister_Click on txtLicenseKey, with one more
    ''' rule: the key's first part must differ from the first part of the key already stored, so
    ''' entering the current key again is refused. On success it stores the key, enables the
    ''' voucher, reports and manage menus and shows the main screen.
    ''' </summary>
    Private Sub btnVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerify.Click
        Dim strKey, strCode, strPeriod, strMonth, strToday, strCompare, strExisting As String
        Dim arCode() As String
        Dim arExisting() As String
        Dim isValidPeriod, isValidCode As Boolean

        strCode = getLicenseCode(disp_imei_no)
        strExisting = getLicenseKey()
        ' The stored key is split outside the Try, before the entered key is checked.
        arExisting = Split(strExisting, "-")

        Try
            arCode = Split(txtLicenseKey.Text, "-")
            'validate license code
            If Len(arCode(0)) > 12 Then
                For i = 1 To Len(arCode(0))
                    If i = 2 Or i = 4 Or i = 6 Or i = 8 Or i = 10 Or i = 12 Then
                    Else
                        strKey = strKey & Mid(arCode(0), i, 1)
                    End If
                Next
            End If
            'validate license period
            strMonth = Month(Date.Today)
            If Len(strMonth) < 2 Then strMonth = "0" & strMonth
            strToday = Year(Date.Today) & strMonth
            strPeriod = getKeyPeriod(arCode(1), arCode(2))
            If strPeriod <> "NA" Then
                If CInt(strPeriod) > CInt(strToday) Then
                    isValidPeriod = True
                Else
                    isValidPeriod = False
                End If
            Else : isValidPeriod = False
            End If
            'validate licence code and period
            If strKey <> strCode Then
                isValidCode = False
            ElseIf arExisting(0) = arCode(0) Then
                isValidCode = False
            Else
                isValidCode = True
            End If

            'if licence code & licence period is invalid
            If isValidPeriod = False Or isValidCode = False Then
                MessageBox.Show("Invalid licence key.", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                txtLicenseKey.Text = ""
            Else
                'licence code & licence period is valid 
                cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & conStr)
                cn.Open()
                Dim query As String = "update setting set LicenceKey=@key"
                cmd = New SqlCeCommand(query, cn)
                cmd.CommandText = query
                cmd.Parameters.AddWithValue("@key", txtLicenseKey.Text)
                Try
                    cmd.ExecuteNonQuery()
                Catch eq As Exception
                    MessageBox.Show(eq.Message)
                Finally
                    cmd.Dispose()
                    cn.Close()
                    cn.Dispose()
                    MessageBox.Show("Licence key validated.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    ' These are the same three menus that btnLogin_Click enables.
                    mnuVoucher.Enabled = True
                    mnuReports.Enabled = True
                    mnuManage.Enabled = True
                    ShowPanel(pnlMainScr)
                End Try
            End If

        Catch ex As Exception
            MessageBox.Show("Invalid licence key.", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            txtLicenseKey.Text = ""
        End Try
        GC.Collect()
    End Sub

#End Region

#Region " Backup "

    ''' <summary>
    ''' Also bound to pctbackup. Backup and restore both sit behind getRegistered, and rdbkp is
    ''' preselected each time the panel opens.
    ''' </summary>
    Private Sub mnuRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestore.Click, pctbackup.Click
        If getRegistered() = True Then
            rdbkp.Checked = True
            ShowPanel(pnlBackup)
        Else
            MessageBox.Show("Please register to use this feature.", "Unregistered", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    ''' <summary>
    ''' Copies the database file to the chosen path, then, depending on the option, empties tables
    ''' in the live database. With neither rdbckall nor rdbckallac checked, only the copy runs. The
    ''' copy always comes before any delete.
    ''' </summary>
    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            lblRstBkStat.Text = "Creating backup..."
            lblRstBkStat.Visible = True
            PgBar.Value = 0
            PgBar.Visible = True
            pnlBackup.Refresh()
            ' A connection left open keeps its latest writes in the -wal file beside the database;
            ' closing the form's last one and collecting the lost ones writes them into the database.
            If Not cn Is Nothing Then cn.Close()
            GC.Collect()
            GC.WaitForPendingFinalizers()
            ' The new connection is not opened for the copy; it is made so that DataSource gives
            ' the database file path. Passing True overwrites an existing file at the target.
            cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
            IO.File.Copy(cn.DataSource, SaveFileDialog1.FileName, True)
            PgBar.Value = 50
            ' The copy keeps everything; the other two options then clear the data, and the last
            ' one also the user's accounts (the eight groups have no parent).
            If rdbckall.Checked = True Or rdbckallac.Checked = True Then
                cn.Open()
                cmd = New SqlCeCommand("delete from Ledger", cn)
                cmd.ExecuteNonQuery()
                cmd = New SqlCeCommand("delete from Transactions", cn)
                cmd.ExecuteNonQuery()
                cmd = New SqlCeCommand("delete from Budget", cn)
                cmd.ExecuteNonQuery()
                If rdbckallac.Checked = True Then
                    cmd = New SqlCeCommand("delete from Account where Account_Parent_ID <> 0", cn)
                    cmd.ExecuteNonQuery()
                End If
                cn.Close()
            End If
            PgBar.Value = 100
            lblRstBkStat.Text = "Backup created."
            MessageBox.Show("Backup saved to " & SaveFileDialog1.FileName & ".", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            lblRstBkStat.Text = "Backup failed."
            MessageBox.Show("Backup failed. " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
        ' The bar is hidden after success and after failure, while the status label stays to show
        ' the outcome.
        PgBar.Visible = False
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Two gates come first: a Yes to the warning, where No is the default, and a chosen file.
    ''' Refusing either leaves the handler before anything is touched. The chosen file then
    ''' overwrites the database at cn.DataSource.
    ''' </summary>
    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Dim msg As DialogResult = MessageBox.Show("Restore replaces all your data with the backup. Are you sure?", "Confirm Restore", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If msg <> Windows.Forms.DialogResult.Yes Then Exit Sub
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            lblRstBkStat.Text = "Restoring..."
            lblRstBkStat.Visible = True
            PgBar.Value = 0
            PgBar.Visible = True
            pnlBackup.Refresh()
            ' Closed as for Backup, so no connection writes the old -wal into the restored file;
            ' a -wal or -shm file still there belongs to the old database.
            If Not cn Is Nothing Then cn.Close()
            GC.Collect()
            GC.WaitForPendingFinalizers()
            cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
            IO.File.Copy(OpenFileDialog1.FileName, cn.DataSource, True)
            ' File.Delete raises no error when the file does not exist, so these lines also run
            ' when no such file is there.
            IO.File.Delete(cn.DataSource & "-wal")
            IO.File.Delete(cn.DataSource & "-shm")
            PgBar.Value = 100
            lblRstBkStat.Text = "Data restored."
            MessageBox.Show("Data restored from " & OpenFileDialog1.FileName & ".", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            lblRstBkStat.Text = "Restore failed."
            MessageBox.Show("Restore failed. " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
        PgBar.Visible = False
        GC.Collect()
    End Sub

#End Region

#Region " Login "

    ''' <summary>
    ''' col is placed straight into the SELECT text, so it must be a column name, and each caller
    ''' here passes a fixed one. ExecuteScalar takes the first row's value, and Convert.ToString
    ''' turns no row or DBNull into an empty string. The result also replaces the shared cn.
    ''' </summary>
    Private Function getLoginItem(ByVal col As String) As String
        'one column of the one Login row
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        cmd = New SqlCeCommand("SELECT " & col & " FROM Login", cn)
        getLoginItem = Convert.ToString(cmd.ExecuteScalar)
        cn.Close()
    End Function

    Private Sub mnuLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogin.Click
        ShowPanel(pnlLoginSetup)
        ' Ticked only when Common.chkLogin and Common.getLogin both return true; And calls both.
        chkLogin.Checked = Common.chkLogin() And Common.getLogin()
        txtPass.Text = ""
        txtCPass.Text = ""
        ' The saved question is shown for editing, while the password and answer boxes are left
        ' blank.
        txtQues.Text = getLoginItem("Login_Question")
        txtAns.Text = ""
    End Sub

    ''' <summary>
    ''' Checks apply only when enabling. Turning login off skips them all and only sets Login_Enable
    ''' to N, which keeps the stored password, question and answer.
    ''' </summary>
    Private Sub btnLoginSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoginSetup.Click
        Dim sql As String
        If chkLogin.Checked = True Then
            If txtPass.Text = "" Then
                MessageBox.Show("Enter Password.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Sub
            ElseIf txtCPass.Text = "" Then
                MessageBox.Show("Confirm Password.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Sub
            ElseIf txtCPass.Text <> txtPass.Text Then
                MessageBox.Show("Password and confirm password do not match.", "Invalid Password", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txtCPass.Text = ""
                Exit Sub
            ElseIf Trim(txtQues.Text) = "" Then
                MessageBox.Show("Enter Security Question.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Sub
            ElseIf Trim(txtAns.Text) = "" Then
                MessageBox.Show("Enter Security Answer.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
        End If
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        If chkLogin.Checked = True Then
            'the one Login row is written afresh
            cmd = New SqlCeCommand("delete from Login", cn)
            cmd.ExecuteNonQuery()
            ' With the old rows deleted and Login_ID fixed at 1, getLoginItem's unfiltered query
            ' reads this row.
            sql = "INSERT INTO Login (Login_ID, Login_Enable, Login_Password, Login_Question, Login_Answer) values (1, 'Y', @pass, @ques, @ans)"
            cmd = New SqlCeCommand(sql, cn)
            cmd.Parameters.AddWithValue("@pass", txtPass.Text)
            cmd.Parameters.AddWithValue("@ques", Trim(txtQues.Text))
            cmd.Parameters.AddWithValue("@ans", Trim(txtAns.Text))
            cmd.ExecuteNonQuery()
            MessageBox.Show("Login enabled.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Else
            cmd = New SqlCeCommand("update Login set Login_Enable = 'N'", cn)
            cmd.ExecuteNonQuery()
            MessageBox.Show("Login disabled.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
        cn.Close()
        txtPass.Text = ""
        txtCPass.Text = ""
        GC.Collect()
    End Sub

    ''' <summary>
    ''' A match with the stored password unlocks the three menus and shows the main screen. The box
    ''' is cleared in both cases.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        If txtLogin.Text = getLoginItem("Login_Password") Then
            mnuVoucher.Enabled = True
            mnuReports.Enabled = True
            mnuManage.Enabled = True
            ShowPanel(pnlMainScr)
        Else
            MessageBox.Show("Wrong password.", "Login", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
        txtLogin.Text = ""
    End Sub

    ''' <summary>
    ''' Shows the stored question and resets the answer box and the Wrong label that
    ''' btnFPSubmit_Click sets.
    ''' </summary>
    Private Sub lnkFPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkFPass.Click
        lblFPQues.Text = getLoginItem("Login_Question")
        txtFPAns.Text = ""
        lblFPAns.Visible = False
        pnlFPass1.Visible = True
    End Sub

    ''' <summary>
    ''' The answer is trimmed, as btnLoginSetup_Click trimmed it when storing. A right answer turns
    ''' login off rather than showing the password, unlocks the menus and reopens the login setup
    ''' panel through mnuLogin_Click so a new password can be set.
    ''' </summary>
    Private Sub btnFPSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFPSubmit.Click
        If Trim(txtFPAns.Text) = getLoginItem("Login_Answer") Then
            cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
            cn.Open()
            cmd = New SqlCeCommand("update Login set Login_Enable = 'N'", cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            pnlFPass1.Visible = False
            mnuVoucher.Enabled = True
            mnuReports.Enabled = True
            mnuManage.Enabled = True
            MessageBox.Show("Login is off. Set a new password.", "Reset Password", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            mnuLogin_Click(sender, e)
        Else
            lblFPAns.Text = "Wrong"
            lblFPAns.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Closes the forgot-password panel without changing anything.
    ''' </summary>
    Private Sub btnFPReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFPReset.Click
        pnlFPass1.Visible = False
    End Sub

#End Region

#Region " Currency "

    ''' <summary>
    ''' Opens the panel whose submit button is handled by bntCurrency_Click.
    ''' </summary>
    Private Sub pctcurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctcurrency.Click
        ShowPanel(pnlCurrency)
    End Sub

#End Region

#Region " Help "

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click, pcthelp.Click
        ' The page opens in the device's Internet Explorer.
        Try
            ' The browser path and the help.htm path in the application folder are the first two
            ' arguments; no handles or flags are passed, and the new ProcessInfo is not read
            ' afterwards. Only an exception reaches the catch.
            Common.CreateProcess("\Windows\iexplore.exe", Common.ApplicationLocation() & "\help.htm", IntPtr.Zero, IntPtr.Zero, 0, 0, IntPtr.Zero, IntPtr.Zero, Nothing, New ProcessInfo())
        Catch ex As Exception
            MessageBox.Show("Help could not be opened.", "Help", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

End Class
