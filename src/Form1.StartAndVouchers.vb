Imports System.Data.SqlServerCe

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Start "

    ''' <summary>
    ''' Picks the first screen from the licence and login state; only the path that opens the main
    ''' screen leaves the voucher, report and manage menus as they are.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' conStr is appended after the application folder in every connection string this file
        ' builds, as "Data Source= " & Common.ApplicationLocation() & conStr.
        conStr = Common.connStr
        MyList = New List(Of String)
        lstList = New List(Of String)
        imei_no = GetIMEINo()
        disp_imei_no = ObfuscateString(Microsoft.VisualBasic.Left(imei_no, 10))
        ' An expired licence key leaves only the verification screen and the settings.
        If getLicenseExpired() = True Then
            mnuVoucher.Enabled = False
            mnuReports.Enabled = False
            mnuManage.Enabled = False
            lblDID.Text = disp_imei_no
            lblVerCD.Text = getVerificationcode()
            ShowPanel(pnlVerify)
        ElseIf Common.chkLogin() = True And Common.getLogin() = True Then
            ' The login screen is reached only when chkLogin and getLogin both return True, and
            ' VB's And calls both of them even when the first is False.
            mnuVoucher.Enabled = False
            mnuReports.Enabled = False
            mnuManage.Enabled = False
            ShowPanel(pnlLogin)
        Else
            ShowPanel(pnlMainScr)
        End If
    End Sub

    Private Sub MnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuExit.Click
        Me.Close()
    End Sub

#End Region

#Region " Helpers "

    Private Sub ShowPanel(ByVal pnl As Panel)
        ' Every screen is a panel on the form; only the one asked for stays visible.
        For Each ctl As Control In Me.Controls
            ' Only the form's direct children are looked at, so a panel inside another control is
            ' not hidden here, and pnl shows only if the controls holding it are visible.
            If TypeOf ctl Is Panel Then
                ctl.Visible = False
            End If
        Next
        ' Set after the loop, which has just hidden pnl along with the rest.
        pnl.Visible = True
    End Sub

    Private Sub fillMonthCombo(ByVal cmb As ComboBox)
        cmb.Items.Clear()
        cmb.Items.AddRange(New String() {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"})
        ' Month gives 1 to 12 and the list is 0-based, so in March index 2 selects "MAR".
        cmb.SelectedIndex = Month(Today) - 1
    End Sub

    Private Sub fillYearCombo(ByVal cmb As ComboBox, ByVal yr As Integer)
        ' 0 chooses this year.
        If yr = 0 Then
            yr = Year(Today)
        End If
        cmb.Items.Clear()
        ' Eleven years around the current one: if this year is Y the items run from Y-5 to Y+5, so
        ' a yr outside that span matches no item.
        For y As Integer = Year(Today) - 5 To Year(Today) + 5
            cmb.Items.Add(CStr(y))
        Next
        cmb.SelectedItem = CStr(yr)
    End Sub

    Private Sub fillAccCombo(ByVal cmb As ComboBox, ByVal parents As String)
        'binds the accounts under the given parents, behind a first entry of value 0
        Dim ids() As String = Split(parents, ",")
        Dim sql As String = "SELECT Account_ID, Account_Name FROM Account where Account_Parent_ID in ("
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        cmd = New SqlCeCommand("", cn)
        ' One named parameter per id, trimmed and bound as a string: "1, 2" gives "in (@p0, @p1)"
        ' with @p0 = "1" and @p1 = "2".
        For i As Integer = 0 To ids.Length - 1
            If i > 0 Then sql = sql & ", "
            sql = sql & "@p" & i
            cmd.Parameters.AddWithValue("@p" & i, Trim(ids(i)))
        Next
        cmd.CommandText = sql & ") order by Account_Name"
        da = New SqlCeDataAdapter(cmd)
        ' dt is a form field, not a local, so after this call it still holds the table bound to
        ' cmb; mnuPayment_Click edits the bound rows through it.
        dt = New DataTable()
        da.Fill(dt)
        ' Fill has already copied the rows, so the connection can close while the table stays
        ' bound to the combo box.
        cn.Close()
        ' The placeholder goes to index 0, ahead of the sorted rows; checkVoucher rejects its
        ' value 0, and the balance handlers treat index 0 as nothing chosen.
        Dim row As DataRow = dt.NewRow()
        row("Account_ID") = 0
        row("Account_Name") = "--Select--"
        dt.Rows.InsertAt(row, 0)
        cmb.DataSource = dt
        cmb.DisplayMember = "Account_Name"
        cmb.ValueMember = "Account_ID"
        GC.Collect()
    End Sub

#End Region

#Region " Voucher "

    Private Sub mnuContra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContra.Click
        ' Money moves between cash and bank accounts only.
        fillAccCombo(cmbCFA, "1,2")
        fillAccCombo(cmbCTA, "1,2")
        txtCAmt.Text = ""
        CDtPicker.Value = Today
        ' lid1 = 0 puts the screen in add mode; btnAddContra_Click updates instead only when lid1
        ' is not 0.
        lid1 = 0
        lid2 = 0
        ShowPanel(pnlContra)
    End Sub

    Private Sub cmbCFA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCFA.SelectedIndexChanged
        'available balance of the account the money leaves
        If cmbCFA.SelectedIndex > 0 Then
            lblCBal1.Text = Common.getCurrency() & " " & Common.getAccountBalance(cmbCFA.SelectedValue, "", "")
        End If
        lblCBal.Visible = cmbCFA.SelectedIndex > 0
        lblCBal1.Visible = cmbCFA.SelectedIndex > 0
    End Sub

    Private Sub btnAddContra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddContra.Click
        If checkVoucher(cmbCFA, cmbCTA, txtCAmt) = True Then
            frac = cmbCFA.SelectedValue
            toac = cmbCTA.SelectedValue
            ' An entry opened from a report (Update...) is changed, not added.
            If lid1 <> 0 Then
                updateVoucher(txtCAmt.Text, CDtPicker.Value.Date, "Fund Transfer")
                Exit Sub
            End If
            ' Both rows share the transaction id tid, with type 1: the money goes into toac as a
            ' debit and out of frac as a credit. Moving 500 gives a debit of 500 on the to-account
            ' and a credit of 500 on the from-account.
            Dim tid As Integer = Common.getMaxTrans()
            ' amt is a Decimal, so txtCAmt.Text is converted on the call; checkVoucher has already
            ' made sure it is numeric and above 0.
            addLedger(tid, toac, "Ledger_Debit", txtCAmt.Text, CDtPicker.Value.Date, "Fund Transfer", 1)
            addLedger(tid, frac, "Ledger_Credit", txtCAmt.Text, CDtPicker.Value.Date, "Fund Transfer", 1)
            txtCAmt.Text = ""
            cmbCFA.SelectedIndex = 0
            cmbCTA.SelectedIndex = 0
            MessageBox.Show("Contra voucher added.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
        GC.Collect()
    End Sub

    Private Sub mnuRecipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecipt.Click, pctincome.Click
        ' Income, loans taken, assets, liabilities and capital are received into cash or bank.
        vtype = "R"
        lblVheading.Text = "Receipt Voucher Form"
        lblRPV.Text = "Specify Income Received"
        fillAccCombo(CMBRPFA, "4,5,6,7,8")
        fillAccCombo(CMBRPTA, "1,2")
        clearRPVoucher()
    End Sub

    Private Sub mnuPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPayment.Click, pctexpense.Click
        vtype = "P"
        lblVheading.Text = "Payment Voucher Form"
        lblRPV.Text = "Specify Expenses Paid"
        fillAccCombo(CMBRPFA, "1,2")
        ' Paid to an expense account, one of its sub-accounts, or a loan (a repayment).
        fillAccCombo(CMBRPTA, "3,5" & Common.getExpAccId())
        ' dt is the table just bound to CMBRPTA: an expense account with sub-accounts gives way to them.
        For i As Integer = dt.Rows.Count - 1 To 1 Step -1
            ' The loop walks from the end so RemoveAt does not shift rows still to be visited, and
            ' stops at 1 so the placeholder row 0 is kept.
            If Common.hasSubAcc(dt.Rows(i)("Account_ID")) = True Then
                dt.Rows.RemoveAt(i)
            Else
                dt.Rows(i)("Account_Name") = Common.getAccountName(dt.Rows(i)("Account_ID"))
            End If
        Next
        clearRPVoucher()
    End Sub

    Private Sub clearRPVoucher()
        txtMemo.Text = ""
        ' Reuses the calculator's clear, which empties txtRPAmt and resets the pending operation
        ' and its flags.
        btnC_Click(Nothing, EventArgs.Empty)
        pnlInput.Visible = False
        RPDtpicker.Value = Today
        ' Zero ids mean add mode for bntPRVoucher_Click, as in mnuContra_Click.
        lid1 = 0
        lid2 = 0
        ShowPanel(pnlRPVoucher)
    End Sub

    Private Sub CMBRPFA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMBRPFA.SelectedIndexChanged
        'a payment shows the available balance of the cash or bank account it comes from
        If vtype = "P" And CMBRPFA.SelectedIndex > 0 Then
            lblPRBal1.Text = Common.getCurrency() & " " & Common.getAccountBalance(CMBRPFA.SelectedValue, "", "")
        End If
        ' The first = assigns and the others compare, so the label is visible only for a payment
        ' with a real account chosen.
        lblPRBal.Visible = vtype = "P" And CMBRPFA.SelectedIndex > 0
        lblPRBal1.Visible = vtype = "P" And CMBRPFA.SelectedIndex > 0
    End Sub

    Private Sub bntPRVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntPRVoucher.Click
        If checkVoucher(CMBRPFA, CMBRPTA, txtRPAmt) = True Then
            ' Transaction types written in this file: 1 for contra vouchers, 2 here for receipts,
            ' 3 for payments.
            Dim ttype As Integer = 2
            If vtype = "P" Then ttype = 3
            frac = CMBRPFA.SelectedValue
            toac = CMBRPTA.SelectedValue
            If lid1 <> 0 Then
                updateVoucher(txtRPAmt.Text, RPDtpicker.Value.Date, txtMemo.Text)
                Exit Sub
            End If
            Dim tid As Integer = Common.getMaxTrans()
            addLedger(tid, toac, "Ledger_Debit", txtRPAmt.Text, RPDtpicker.Value.Date, txtMemo.Text, ttype)
            addLedger(tid, frac, "Ledger_Credit", txtRPAmt.Text, RPDtpicker.Value.Date, txtMemo.Text, ttype)
            CMBRPFA.SelectedIndex = 0
            CMBRPTA.SelectedIndex = 0
            ' clearRPVoucher empties the amount through btnC_Click and shows the voucher panel
            ' again for the next entry.
            clearRPVoucher()
            If vtype = "P" Then
                MessageBox.Show("Payment voucher added.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Else
                MessageBox.Show("Receipt voucher added.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Checks run in this order and stop at the first failure, which gets its own message; only the
    ''' last branch returns True. Convert.ToInt32 turns a Nothing SelectedValue into 0, so an empty
    ''' combo box fails like the placeholder.
    ''' </summary>
    Private Function checkVoucher(ByVal cmbFrom As ComboBox, ByVal cmbTo As ComboBox, ByVal txtAmt As TextBox) As Boolean
        If Convert.ToInt32(cmbFrom.SelectedValue) < 1 Then
            MessageBox.Show("Select From Account.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf Convert.ToInt32(cmbTo.SelectedValue) < 1 Then
            MessageBox.Show("Select To Account.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf Convert.ToInt32(cmbFrom.SelectedValue) = Convert.ToInt32(cmbTo.SelectedValue) Then
            MessageBox.Show("From and To Account cannot be the same.", "Invalid Account", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf Trim(txtAmt.Text) = "" Then
            MessageBox.Show("Enter Amount.", "Mandatory Field", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf Not IsNumeric(txtAmt.Text) Then
            MessageBox.Show("Enter a valid amount.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Only a non-numeric amount is cleared; the other failures leave the text in place to
            ' be corrected.
            txtAmt.Text = ""
        ElseIf txtAmt.Text <= 0 Then
            ' Reached only after IsNumeric passed; the test above compares the text with 0 as a
            ' number by late-bound conversion, so "0" and "-5" end here.
            MessageBox.Show("Enter a valid amount.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            Return True
        End If
        Return False
    End Function

    Private Sub addLedger(ByVal tid As Integer, ByVal acc As Integer, ByVal side As String, ByVal amt As Decimal, ByVal vdate As Date, ByVal memo As String, ByVal ttype As Integer)
        'one side of a voucher: its ledger row and the transaction row that ties it to the voucher
        Dim lid As Integer = Common.getMaxLedgerID()
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        ' side is joined into the SQL because a column name cannot be a parameter; the callers in
        ' this file pass only Ledger_Debit or Ledger_Credit, so each row fills one of the two
        ' amount columns.
        Dim sql As String = "INSERT INTO Ledger (Ledger_ID, Ledger_Account_ID, Ledger_Date, " & side & ", Ledger_Memo) values (@id, @accid, @dt, @amt, @memo)"
        cmd = New SqlCeCommand(sql, cn)
        cmd.Parameters.AddWithValue("@id", lid)
        cmd.Parameters.AddWithValue("@accid", acc)
        cmd.Parameters.AddWithValue("@dt", vdate)
        cmd.Parameters.AddWithValue("@amt", amt)
        cmd.Parameters.AddWithValue("@memo", memo)
        cmd.ExecuteNonQuery()
        ' Two calls with the same tid give two Transactions rows under one Trans_ID, which is what
        ' groups a voucher's debit and credit.
        sql = "INSERT INTO Transactions (Trans_ID, Trans_Ledger_ID, Trans_Type) values (@tid, @lid, @type)"
        cmd = New SqlCeCommand(sql, cn)
        cmd.Parameters.AddWithValue("@tid", tid)
        cmd.Parameters.AddWithValue("@lid", lid)
        cmd.Parameters.AddWithValue("@type", ttype)
        cmd.ExecuteNonQuery()
        cn.Close()
    End Sub

#End Region

#Region " Calculator "

    Private Sub txtRPAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRPAmt.Click
        ' Clicking the amount box shows the keypad panel that the buttons below type into.
        pnlInput.Visible = True
    End Sub

    ''' <summary>
    ''' Worked run: 2 gives "2"; + stores 2 in dNumber; 3 clears the box and gives "3"; = writes
    ''' "5"; a following 7 then replaces "5" with "7" because bHasFirstNumber is still True.
    ''' </summary>
    Private Sub btnDigit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click, btn1.Click, btn2.Click, btn3.Click, btn4.Click, btn5.Click, btn6.Click, btn7.Click, btn8.Click, btn9.Click
        ' The first digit after an operation starts the second number.
        If bHasOperation = True And bHasSecondNumber = False Then
            txtRPAmt.Text = ""
            bHasSecondNumber = True
        ElseIf bHasOperation = False And bHasFirstNumber = True Then
            ' a digit after a result starts a new number
            txtRPAmt.Text = ""
            bHasFirstNumber = False
        End If
        ' The digit is the clicked button's caption.
        txtRPAmt.Text = txtRPAmt.Text & CType(sender, Button).Text
    End Sub

    Private Sub btnOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus.Click, btnMinus.Click, btnMultiply.Click, btnDivide.Click
        ' A pending operation is worked out first, so 2 + 3 x 4 is (2 + 3) x 4.
        If bHasSecondNumber = True Then
            btnEqual_Click(sender, e)
        End If
        ' Val reads the leading number of the text, so an empty box gives 0.
        dNumber = Val(txtRPAmt.Text)
        ' The caption must be "+", "-", "x" or "/" for btnEqual_Click to apply it; any other
        ' caption leaves dNumber as it was.
        sOperation = CType(sender, Button).Text
        bHasFirstNumber = True
        bHasOperation = True
        bHasSecondNumber = False
    End Sub

    Private Sub btnEqual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEqual.Click
        ' With no operation or no second number nothing is worked out, so "5 + =" leaves 5 in the
        ' box and drops the +.
        If bHasOperation = True And bHasSecondNumber = True Then
            Dim num As Double = Val(txtRPAmt.Text)
            Select Case sOperation
                Case "+" : dNumber = dNumber + num
                Case "-" : dNumber = dNumber - num
                Case "x" : dNumber = dNumber * num
                Case "/"
                    If num = 0 Then
                        MessageBox.Show("Cannot divide by zero.", "Calculator", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        ' The clear resets every flag and empties the box, so the whole sum is
                        ' lost, not just the divisor.
                        btnC_Click(sender, e)
                        Exit Sub
                    End If
                    dNumber = dNumber / num
            End Select
            ' bHasFirstNumber stays True, so the next digit starts a new number rather than
            ' extending the result.
            txtRPAmt.Text = CStr(dNumber)
        End If
        bHasOperation = False
        bHasSecondNumber = False
    End Sub

    Private Sub btnC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC.Click
        txtRPAmt.Text = ""
        dNumber = 0
        bHasFirstNumber = False
        bHasSecondNumber = False
        bHasOperation = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Any pending operation is finished first, so the box holds the result that
        ' bntPRVoucher_Click saves.
        btnEqual_Click(sender, e)
        pnlInput.Visible = False
    End Sub

#End Region

End Class
