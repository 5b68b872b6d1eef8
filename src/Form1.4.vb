Imports System.Data.SqlServerCe

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Start "

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
            If TypeOf ctl Is Panel Then
                ctl.Visible = False
            End If
        Next
        pnl.Visible = True
    End Sub

    Private Sub fillMonthCombo(ByVal cmb As ComboBox)
        cmb.Items.Clear()
        cmb.Items.AddRange(New String() {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"})
        cmb.SelectedIndex = Month(Today) - 1
    End Sub

    Private Sub fillYearCombo(ByVal cmb As ComboBox, ByVal yr As Integer)
        ' 0 chooses this year.
        If yr = 0 Then
            yr = Year(Today)
        End If
        cmb.Items.Clear()
        For y As Integer = Year(Today) - 5 To Year(Today) + 5
            cmb.Items.Add(CStr(y))
        Next
        cmb.SelectedItem = CStr(yr)
    End Sub

    Private Sub fillSubAccCombo(ByVal cmb As ComboBox, ByVal parents As String)
        'binds the accounts under the given parents, behind a first entry of value 0
        Dim ids() As String = Split(parents, ",")
        Dim sql As String = "SELECT Account_ID, Account_Name FROM Account where Account_Parent_ID in ("
        cn = New SqlCeConnection("Data Source= " & Common.ApplicationLocation() & conStr)
        cn.Open()
        cmd = New SqlCeCommand("", cn)
        For i As Integer = 0 To ids.Length - 1
            If i > 0 Then sql = sql & ", "
            sql = sql & "@p" & i
            cmd.Parameters.AddWithValue("@p" & i, Trim(ids(i)))
        Next
        cmd.CommandText = sql & ") order by Account_Name"
        da = New SqlCeDataAdapter(cmd)
        dt = New DataTable()
        da.Fill(dt)
        cn.Close()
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

End Class
