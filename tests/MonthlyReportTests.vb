Imports System.IO

Public Class MonthlyReportTests

    ''' <summary>
    ''' Current year, so the December entries, the DEC budgets and the report's year combo agree in
    ''' whatever year the tests run.
    ''' </summary>
    Private Shared ReadOnly Yr As Integer = Year(Today)

    ''' <summary>
    ''' Builds one report row exactly as the HTML is expected to hold it: actual and budget each
    ''' carry the "$ " prefix that each test sets as the currency, then the signed percentage.
    ''' </summary>
    Private Shared Function Row(ByVal name As String, ByVal actual As Integer, ByVal budget As Integer, ByVal pct As Integer) As String
        Return "<tr><td>" & name & "</td><td align='right'>$ " & actual & "</td><td align='right'>$ " & budget & "</td><td align='right'>" & pct & "%</td></tr>"
    End Function

    Private Shared Sub Ledger(ByVal id As Integer, ByVal acc As Integer, ByVal dt As Date, ByVal debit As Object, ByVal credit As Object, Optional ByVal memo As String = "")
        ' If turns a Nothing debit or credit into DBNull, so each ledger row carries only one
        ' side; the six values fill the Ledger columns in order.
        Harness.Sql("insert into Ledger values (@p0, @p1, @p2, @p3, @p4, @p5)", id, acc, dt, If(debit, DBNull.Value), If(credit, DBNull.Value), memo)
    End Sub

    ''' <summary>
    ''' Picks month and year, runs the report expecting no message box, checks the progress panel is
    ''' hidden and the browser and save button are shown, then returns the HTML kept in mthrpt_st.
    ''' </summary>
    Private Shared Function Report(ByVal f As moneyControl.Form1, ByVal mn As String) As String
        f.cmbMon.SelectedItem = mn
        f.CmbYr.SelectedItem = CStr(Yr)
        Assert.Empty(Harness.Boxes(Sub() f.btnMth.PerformClick()))
        Assert.False(f.pnlProgress.Visible)
        Assert.True(f.wbReport.Visible And f.btnMthRpt.Visible)
        Return CStr(Harness.Field(f, "mthrpt_st"))
    End Function

    <Fact>
    Public Sub MonthlyReportGivesRowsTotalsSavingAndGraphs()
        Using f = Harness.NewForm()
            Harness.Sql("update Setting set Currency = '$'")
            ' Groceries and Dining take 11 in the second column, so they sit under Food and their
            ' 300 and 200 must add up there; Wallet is a type 1 account the report leaves out.
            Harness.Sql("insert into Account values (9, 4, 'Salary'), (10, 3, 'Rent'), (11, 3, 'Food'), (12, 11, 'Groceries'), (13, 11, 'Dining'), (14, 5, 'Car Loan'), (15, 1, 'Wallet')")
            Ledger(1, 15, New Date(Yr, 12, 1), 5000, Nothing) : Ledger(2, 9, New Date(Yr, 12, 1), Nothing, 5000)
            Ledger(3, 10, New Date(Yr, 12, 3), 1500, Nothing) : Ledger(4, 15, New Date(Yr, 12, 3), Nothing, 1500)
            Ledger(5, 12, New Date(Yr, 12, 8), 300, Nothing) : Ledger(6, 15, New Date(Yr, 12, 8), Nothing, 300)
            ' Made in the evening of the month's last day.
            Ledger(7, 13, New Date(Yr, 12, 31, 19, 30, 0), 200, Nothing) : Ledger(8, 15, New Date(Yr, 12, 31, 19, 30, 0), Nothing, 200)
            ' The 10000 Opening Balance on the loan must not count, so Car Loan's actual stays at
            ' the later payment of 400.
            Ledger(9, 14, New Date(Yr, 12, 1), 10000, Nothing, "Opening Balance")
            Ledger(10, 14, New Date(Yr, 12, 10), 400, Nothing) : Ledger(11, 15, New Date(Yr, 12, 10), Nothing, 400)
            ' Outside the month.
            Ledger(12, 10, New Date(Yr, 11, 30), 999, Nothing) : Ledger(13, 9, New Date(Yr + 1, 1, 1), Nothing, 999)
            ' The NOV Rent budget of 50 must be ignored for December, leaving Rent's budget at
            ' 1200.
            Harness.Sql("insert into Budget values (1, 9, @p0, 4000), (2, 10, @p0, 1200), (3, 11, @p0, 600), (4, 14, @p0, 400), (5, 10, @p1, 50)", "DEC-" & Yr, "NOV-" & Yr)
            f.mnuReportMnth.PerformClick()
            Assert.True(f.pnlMonth.Visible)
            Assert.False(f.btnMthRpt.Visible)
            Dim html = Report(f, "DEC")
            Assert.StartsWith("<html>", html)
            Assert.Contains("Monthly report for DEC, " & Yr, html)
            ' Percentages are (actual - budget) / budget, rounded: Food 500 against 600 gives
            ' -16.7, shown as -17; expenses 1500 + 500 + 400 = 2400 against 2200 give 9; saving is
            ' income less expense, 2600 against 1800, giving 44. Food's 500 includes the 19:30
            ' entry on the 31st, while Rent and Salary leave out the 999 on either side of the
            ' month.
            For Each r In {Row("Salary", 5000, 4000, 25), Row("Rent", 1500, 1200, 25), Row("Food", 500, 600, -17), Row("Car Loan", 400, 400, 0),
                           Row("<b>Total Income</b>", 5000, 4000, 25), Row("<b>Total Expense</b>", 2400, 2200, 9), Row("<b>Saving</b>", 2600, 1800, 44)}
                Assert.Contains(r, html)
            Next
            Assert.DoesNotContain("Wallet", html)
            ' All three graphs are drawn when the month has both income and expense.
            Assert.NotNull(f.pctBarGraph.Image)
            Assert.NotNull(f.pctBudgetGraph.Image)
            Assert.NotNull(f.pctPieGraph.Image)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyMonthGivesZeroTotalsFromTheIconAndSaveReportWritesIt()
        Using f = Harness.NewForm()
            Harness.Sql("update Setting set Currency = '$'")
            Harness.Sql("insert into Account values (9, 4, 'Salary'), (10, 3, 'Rent')")
            Harness.Tap(f.pctreport)
            Assert.True(f.pnlMonth.Visible)
            Dim html = Report(f, "MAR")
            ' With no ledger or budget rows every figure is 0, and a zero budget still shows 0%.
            Assert.Contains(Row("Salary", 0, 0, 0), html)
            Assert.Contains(Row("<b>Saving</b>", 0, 0, 0), html)
            Assert.NotNull(f.pctBarGraph.Image)
            ' The bar graph is still drawn, but the pie graph stays empty with nothing spent.
            Assert.Null(f.pctPieGraph.Image)
            Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".htm")
            ' The queued path is where the save writes, as the read-back proves, and the file
            ' holds exactly the report's HTML.
            Harness.FileNames.Enqueue(file)
            Dim boxes = Harness.Boxes(Sub() f.btnMthRpt.PerformClick())
            Assert.Equal({"Success", "Report saved."}, boxes.Last())
            Assert.Equal(html, IO.File.ReadAllText(file))
            IO.File.Delete(file)
        End Using
    End Sub

    <Fact>
    Public Sub BarChartsDrawANegativeAmountBelowTheZeroLineWhereverItStands()
        ' Colours are passed to the chart methods as ARGB numbers in text.
        Dim magenta As String = CStr(Drawing.Color.Magenta.ToArgb())
        Dim pb As New PictureBox With {.Width = 320, .Height = 199}
        ' Three bars above zero and one of -150 in a 320 by 199 box; x 257 is the middle of the
        ' fourth bar's span and y 120 lies between 85 and 149.
        moneyControl.CommonGraphs.DrawBarChart(pb, {"a", "b", "c", "d"}, {100, 200, 300, -150}, {magenta, magenta, magenta, magenta})
        ' The fourth bar, x 240 to 275, reaches from the zero line at 85 down to 149.
        Assert.Equal(Drawing.Color.Magenta.ToArgb(), CType(pb.Image, Drawing.Bitmap).GetPixel(257, 120).ToArgb())
        ' Seven values and colours but only six labels and six empty strings; the seventh bar,
        ' which is negative, must still be drawn.
        moneyControl.CommonGraphs.DrawBudgetBarChart(pb, {"a", "b", "c", "d", "e", "f"}, {"", "", "", "", "", ""}, {100, 200, 300, 400, 500, 600, -150}, Enumerable.Repeat(magenta, 7).ToArray())
        ' The seventh, x 235 to 260.
        Assert.Equal(Drawing.Color.Magenta.ToArgb(), CType(pb.Image, Drawing.Bitmap).GetPixel(247, 120).ToArgb())
    End Sub

End Class
