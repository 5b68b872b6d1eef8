Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub mnuReportMnth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportMnth.Click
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

End Class
