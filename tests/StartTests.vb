Imports moneyControl.moneyControlDataSetTableAdapters

Public Class StartTests

    <Fact>
    Public Sub StartShowsTheMainScreen()
        Using f = Harness.NewForm()
            ' A normal start shows the main screen with every menu enabled.
            Assert.True(f.pnlMainScr.Visible)
            Assert.False(f.pnlVerify.Visible)
            Assert.True(f.mnuVoucher.Enabled And f.mnuReports.Enabled And f.mnuManage.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ExpiredKeyShowsVerifyWithTheMenusOff()
        Harness.FreshDatabase()
        ' With this key stored, the start shows pnlVerify, keeps the menus off and shows 0 in
        ' lblDID.
        Harness.Sql("update Setting set LicenceKey = 'QWERTYUIOPASDFGH-XXX-XXXXXXXX'")
        Using f = Harness.NewForm(False)
            Assert.True(f.pnlVerify.Visible)
            Assert.False(f.pnlMainScr.Visible)
            Assert.False(f.mnuVoucher.Enabled Or f.mnuReports.Enabled Or f.mnuManage.Enabled)
            Assert.Equal("0", f.lblDID.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TipCalculator()
        Using f = Harness.NewForm()
            f.mnuCalcTip.PerformClick()
            Assert.True(f.pnlCalcTip.Visible)
            Dim boxes = Harness.Boxes(Sub() f.btnTip.PerformClick())
            Assert.Equal({"Mandatory Field", "Enter Amount."}, boxes.Single())
            ' 80 at 15% gives a tip of 12 and 92 in all, which is 23 each for 4 people.
            f.txtBillAmt.Text = "80"
            f.numTip.Value = 15
            f.numPpl.Value = 4
            f.btnTip.PerformClick()
            Assert.EndsWith(" 12", f.lblTotTipAmt.Text)
            Assert.EndsWith(" 92", f.lblTotAmtPay.Text)
            Assert.EndsWith(" 23", f.lblTotEachPay.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterRefusesAKeyForThisDevice()
        Using f = Harness.NewForm()
            f.mnuRegister.PerformClick()
            Assert.True(f.pnlRegister.Visible)
            Assert.Equal("0", f.lblIMEINo.Text)
            ' This key is refused, and LicenceKey stays NULL.
            f.txtLicence.Text = "0000000000000000-AAA-BBBBBBBB"
            Dim boxes = Harness.Boxes(Sub() f.btnRegister.PerformClick())
            Assert.Equal({"Notification", "Invalid licence key."}, boxes.Single())
            Assert.IsType(Of DBNull)(Harness.Sql("select LicenceKey from Setting"))
        End Using
    End Sub

    <Fact>
    Public Sub AboutAndExit()
        ' No Using block here, because Exit disposes the form itself.
        Dim f = Harness.NewForm()
        f.mnuAbout.PerformClick()
        Assert.True(f.pnlAbout.Visible)
        f.MnuExit.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub TableAdapterFillsAndUpdates()
        Harness.FreshDatabase()
        Dim ds As New moneyControl.moneyControlDataSet()
        Dim adapter As New AccountTableAdapter()
        ' A fresh database holds 8 accounts; renaming 6 and adding 9 makes Update report 2 changed
        ' rows, and deleting 9 brings the count back to 8.
        Assert.Equal(8, adapter.Fill(ds.Account))
        ds.Account.FindByAccount_ID(6).Account_Name = "Savings"
        ds.Account.AddAccountRow(9, 3, "Food")
        Assert.Equal(2, adapter.Update(ds.Account))
        Assert.Equal("Savings", Harness.Sql("select Account_Name from Account where Account_ID = 6"))
        Assert.Equal(1, adapter.Delete(9))
        Assert.Equal(8, adapter.GetData().Count)
    End Sub

End Class
