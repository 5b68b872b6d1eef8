Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub mnuReportMnth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportMnth.Click, pctreport.Click
        TabControl1.Visible = False
        btnMthRpt.Visible = False
        ' Clearing the old HTML keeps the previous report from showing when the panel reopens.
        wbReport.DocumentText = ""
        ShowPanel(pnlMonth)
        fillMonthCombo(cmbMon)
        fillYearCombo(CmbYr, 0)
    End Sub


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

    Private Function CalcPercent(ByVal frnum, ByVal tonum)
        ' A zero starting amount returns 0 instead of dividing by zero, so it reads the same as no
        ' change.
        If frnum = 0 Then
            Return 0
        End If
        ' The difference is rounded to a whole number before dividing, so any cents are dropped
        ' here.
        Dim dvc As Integer = tonum - frnum
        ' Assigning to Integer rounds the result: going from 3 to 4 gives 1 / 3 * 100 = 33.33,
        ' stored as 33.
        Dim mP As Integer = (dvc / frnum) * 100

        Return mP
    End Function

#Region " Monthly Report "

    Private Function GenMthRep(ByVal mn As String, ByVal yr As String) As String
        'rows of the month's income and expense accounts with their budgets, then the totals and the three graphs
        Dim cur As String = Common.getCurrency()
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
        cmd = New SqlCeCommand("SELECT Account_ID, Account_Parent_ID FROM Account where Account_Parent_ID in (@inc, @exp, @loan) order by Account_Name", cn)
        cmd.Parameters.AddWithValue("@inc", 4)
        cmd.Parameters.AddWithValue("@exp", 3)
        cmd.Parameters.AddWithValue("@loan", 5)
        da = New SqlCeDataAdapter(cmd)
        dt = New DataTable()
        da.Fill(dt)
        cn.Close()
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
                If CInt(amt) > 0 Then
                    legends.Add(acname)
                    shares.Add(amt)
                    pcls.Add(CStr(colours(pcls.Count Mod colours.Length).ToArgb()))
                End If
            End If
            ProgressBar1.Value += 1
            ProgressBar1.Refresh()
        Next

        CommonGraphs.DrawBarChart(pctBarGraph, New String() {"Income", "Expense", "Saving"}, New Integer() {inc, exp, inc - exp}, _
                                  New String() {CStr(Color.Green.ToArgb()), CStr(Color.Red.ToArgb()), CStr(Color.Blue.ToArgb())})
        CommonGraphs.DrawBudgetBarChart(pctBudgetGraph, New String() {"Budget", "Actual", "Budget", "Actual", "Budget", "Actual"}, New String() {"Income", "", "Expense", "", "Saving", ""}, _
                                        New Integer() {bginc, inc, bgexp, exp, bginc - bgexp, inc - exp}, _
                                        New String() {CStr(Color.Olive.ToArgb()), CStr(Color.DarkOliveGreen.ToArgb()), CStr(Color.Olive.ToArgb()), CStr(Color.DarkOliveGreen.ToArgb()), CStr(Color.Olive.ToArgb()), CStr(Color.DarkOliveGreen.ToArgb())})
        ' A month with no expense has no pie to share out.
        If shares.Count > 0 Then
            CommonGraphs.DrawPieChart(pctPieGraph, legends.ToArray(), shares.ToArray(), pcls.ToArray())
        Else
            pctPieGraph.Image = Nothing
        End If
        pnlProgress.Visible = False
        wbReport.Visible = True
        btnMthRpt.Visible = True
        GC.Collect()
        Return "<table border='0' cellpadding='1' cellspacing='0' width='100%' style='font-size: 8pt'>" & _
               "<tr bgcolor='#E6E0F2'><td><b>Account</b></td><td align='right'><b>Actual</b></td><td align='right'><b>Budget</b></td><td align='right'><b>%</b></td></tr>" & _
               "<tr><td colspan='4'><b>Income</b></td></tr>" & incrows & "<tr><td colspan='4'><b>Expenses</b></td></tr>" & exprows & _
               MthRepRow("<b>Total Income</b>", inc, bginc, cur) & MthRepRow("<b>Total Expense</b>", exp, bgexp, cur) & _
               MthRepRow("<b>Saving</b>", inc - exp, bginc - bgexp, cur) & "</table>"
    End Function

    Private Function MthRepRow(ByVal acname As String, ByVal amt As Decimal, ByVal bgamt As Decimal, ByVal cur As String) As String
        Return "<tr><td>" & acname & "</td><td align='right'>" & cur & " " & amt & "</td><td align='right'>" & cur & " " & bgamt & "</td><td align='right'>" & CalcPercent(bgamt, amt) & "%</td></tr>"
    End Function

    Private Sub btnMthRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMthRpt.Click
        SaveFileMthRpt.Filter = "HTML File (*.htm)|*.htm"
        If SaveFileMthRpt.ShowDialog() = DialogResult.OK Then
            System.IO.File.WriteAllText(SaveFileMthRpt.FileName, mthrpt_st)
            MessageBox.Show("Report saved.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
    End Sub

#End Region

End Class
