Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Required for Windows Forms designer support
    ''' </summary>
    ''' <remarks></remarks>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being Private and declared without WithEvents, mnuMain cannot appear in a Handles clause.
    ''' Menu events are bound through the WithEvents MenuItem fields below instead.
    ''' </summary>
    Private mnuMain As System.Windows.Forms.MainMenu

    ''' <summary>
    ''' Fields declared WithEvents let event handlers elsewhere in the partial class attach with
    ''' Handles clauses. Assigning a new instance to such a field moves those handlers onto the new
    ''' object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents mnuVoucher As System.Windows.Forms.MenuItem
    Friend WithEvents mnuContra As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecipt As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPayment As System.Windows.Forms.MenuItem
    Friend WithEvents mnuManage As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAccount As System.Windows.Forms.MenuItem
    Friend WithEvents mnuModAc As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.MenuItem

    Friend WithEvents pnlAbout As System.Windows.Forms.Panel


    ''' <summary>
    ''' Each control field starts as Nothing until the designer's initialization code creates it.
    ''' Code that touches these fields must therefore run after that setup.
    ''' </summary>
    Friend WithEvents pnlAddAccount As System.Windows.Forms.Panel
    Friend WithEvents lblAddAc As System.Windows.Forms.Label
    Friend WithEvents cmbAddAc As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelGrp As System.Windows.Forms.Label
    Friend WithEvents btnAddAc As System.Windows.Forms.Button

    Friend WithEvents txtAddAc As System.Windows.Forms.TextBox
    Friend WithEvents lblEntAc As System.Windows.Forms.Label
    Friend WithEvents pnlModAc As System.Windows.Forms.Panel
    Friend WithEvents lblModAc As System.Windows.Forms.Label
    Friend WithEvents lblSelAc As System.Windows.Forms.Label
    Friend WithEvents cmbModAc As System.Windows.Forms.ComboBox
    Friend WithEvents pnlEditAc As System.Windows.Forms.Panel
    Friend WithEvents txtEditAc As System.Windows.Forms.TextBox
    Friend WithEvents lblReEnt As System.Windows.Forms.Label
    Friend WithEvents btnEditAc As System.Windows.Forms.Button
    Friend WithEvents lblSelG1 As System.Windows.Forms.Label
    Friend WithEvents pnlViewAll As System.Windows.Forms.Panel
    Friend WithEvents lblView As System.Windows.Forms.Label
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents pnlContra As System.Windows.Forms.Panel
    Friend WithEvents lblObal As System.Windows.Forms.Label
    Friend WithEvents txtObal As System.Windows.Forms.TextBox
    Friend WithEvents MnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents lblContra As System.Windows.Forms.Label
    Friend WithEvents lblCF As System.Windows.Forms.Label
    Friend WithEvents lblCAmt As System.Windows.Forms.Label
    Friend WithEvents lblCdate As System.Windows.Forms.Label
    Friend WithEvents txtCAmt As System.Windows.Forms.TextBox
    Friend WithEvents CDtPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCTA As System.Windows.Forms.Label
    Friend WithEvents lblCFA As System.Windows.Forms.Label
    Friend WithEvents cmbCFA As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCTA As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddContra As System.Windows.Forms.Button


    Friend WithEvents pnlRPVoucher As System.Windows.Forms.Panel
    Friend WithEvents lblVheading As System.Windows.Forms.Label
    Friend WithEvents lblRPV As System.Windows.Forms.Label
    Friend WithEvents lblAmt As System.Windows.Forms.Label
    Friend WithEvents lblVdate As System.Windows.Forms.Label
    Friend WithEvents lblFrAc As System.Windows.Forms.Label
    Friend WithEvents lblMemo As System.Windows.Forms.Label
    Friend WithEvents lblTAcc As System.Windows.Forms.Label
    Friend WithEvents txtRPAmt As System.Windows.Forms.TextBox
    Friend WithEvents RPDtpicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents CMBRPTA As System.Windows.Forms.ComboBox
    Friend WithEvents CMBRPFA As System.Windows.Forms.ComboBox
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents bntPRVoucher As System.Windows.Forms.Button
    Friend WithEvents mnuReportGrp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReportAcc As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReportMnth As System.Windows.Forms.MenuItem
    Friend WithEvents pnlAccount As System.Windows.Forms.Panel
    Friend WithEvents lblAc As System.Windows.Forms.Label
    Friend WithEvents lblAccTot As System.Windows.Forms.Label
    Friend WithEvents lstAcc As System.Windows.Forms.ListView
    Friend WithEvents btnAcc As System.Windows.Forms.Button
    Friend WithEvents dtAcc2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtAcc1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbAcc As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccRpt As System.Windows.Forms.Label

    ''' <summary>
    ''' The ContextMenu itself needs no event handling here, but its MenuItem entries are WithEvents
    ''' so their Click events can be handled directly.
    ''' </summary>
    Friend WithEvents mnuContextSubAcc As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuContextSubAccUpd As System.Windows.Forms.MenuItem
    Friend WithEvents mnuContextSubAccDel As System.Windows.Forms.MenuItem
    Friend WithEvents btnSubAcc As System.Windows.Forms.Button
    Friend WithEvents bntDelete As System.Windows.Forms.Button
    ''' <summary>
    ''' The digit, operator, equals and clear buttons are WithEvents fields, so each can be wired to
    ''' a handler by a Handles clause. That could be one handler shared by all of them or a separate
    ''' handler per button.
    ''' </summary>
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
    Friend WithEvents lblCalc As System.Windows.Forms.Label
    Friend WithEvents btn9 As System.Windows.Forms.Button
    Friend WithEvents btn8 As System.Windows.Forms.Button
    Friend WithEvents btn6 As System.Windows.Forms.Button
    Friend WithEvents btn5 As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn7 As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents pnlInput1 As System.Windows.Forms.Panel
    Friend WithEvents btnEqual As System.Windows.Forms.Button
    Friend WithEvents btnC As System.Windows.Forms.Button
    Friend WithEvents btnDivide As System.Windows.Forms.Button
    Friend WithEvents btnMultiply As System.Windows.Forms.Button
    Friend WithEvents btnMinus As System.Windows.Forms.Button
    Friend WithEvents btnPlus As System.Windows.Forms.Button
    Friend WithEvents btn0 As System.Windows.Forms.Button
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents pctBarGraph As System.Windows.Forms.PictureBox
    Friend WithEvents pctBudgetGraph As System.Windows.Forms.PictureBox
    Friend WithEvents pctPieGraph As System.Windows.Forms.PictureBox
    Friend WithEvents lnkFPass As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlYrGraph As System.Windows.Forms.Panel
    Friend WithEvents lblYrGraph As System.Windows.Forms.Label
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents cmbYrGrp As System.Windows.Forms.ComboBox
    Friend WithEvents btnGrpYr As System.Windows.Forms.Button
    Friend WithEvents wbYrGrp As System.Windows.Forms.WebBrowser
    Friend WithEvents prgsYrGrp As System.Windows.Forms.ProgressBar
    Friend WithEvents lblYrGrp As System.Windows.Forms.Label
    Friend WithEvents pctYrGrp As System.Windows.Forms.PictureBox
    Friend WithEvents mnuGraphYr As System.Windows.Forms.MenuItem
    Friend WithEvents pctbxMain As System.Windows.Forms.PictureBox
    Friend WithEvents pctreport As System.Windows.Forms.PictureBox
    Friend WithEvents pctexpense As System.Windows.Forms.PictureBox
    Friend WithEvents pctincome As System.Windows.Forms.PictureBox
    Friend WithEvents pctcalc As System.Windows.Forms.PictureBox
    Friend WithEvents pctbackup As System.Windows.Forms.PictureBox
    Friend WithEvents pctbudget As System.Windows.Forms.PictureBox
    Friend WithEvents pctcurrency As System.Windows.Forms.PictureBox
    Friend WithEvents pctsummary As System.Windows.Forms.PictureBox
    Friend WithEvents pcthelp As System.Windows.Forms.PictureBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents rdCurrency1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdCurrency2 As System.Windows.Forms.RadioButton
    Friend WithEvents lblOR As System.Windows.Forms.Label
    Friend WithEvents txtCurrency As System.Windows.Forms.TextBox
    Friend WithEvents bntCurrency As System.Windows.Forms.Button
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents pnlCurrency As System.Windows.Forms.Panel
    Friend WithEvents pnlVerify As System.Windows.Forms.Panel
    Friend WithEvents lblVerify As System.Windows.Forms.Label
    Friend WithEvents lblDevId As System.Windows.Forms.Label
    Friend WithEvents lblDID As System.Windows.Forms.Label
    Friend WithEvents lblVerCD As System.Windows.Forms.Label
    Friend WithEvents lblVerCode As System.Windows.Forms.Label
    Friend WithEvents txtLicenseKey As System.Windows.Forms.TextBox
    Friend WithEvents lblLicense As System.Windows.Forms.Label
    Friend WithEvents lblVerifyNotes As System.Windows.Forms.Label
    Friend WithEvents btnVerify As System.Windows.Forms.Button
    Friend WithEvents rdbckallac As System.Windows.Forms.RadioButton
    Friend WithEvents rdbkp As System.Windows.Forms.RadioButton
    Friend WithEvents rdbckall As System.Windows.Forms.RadioButton
    Friend WithEvents mnuContextSave As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' A SaveFileDialog reports the user's choice through the DialogResult returned by ShowDialog.
    ''' The chosen path is read from FileName only after an OK result.
    ''' </summary>
    Friend WithEvents SaveFileTransactions As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' The connection, command, readers and adapter are class fields rather than locals, so every
    ''' method of the form shares the same instances. Whatever one method leaves assigned, open or
    ''' unclosed stays visible to the next method that uses the field.
    ''' </summary>
    Private cn As SqlCeConnection
    Private cmd As SqlCeCommand
    ''' <summary>
    ''' Each SqlCeDataReader is forward-only and must be closed when its caller is done with it.
    ''' Several reader fields let more than one result set be referenced at the same time.
    ''' </summary>
    Private dr As SqlCeDataReader
    Private dr1 As SqlCeDataReader
    Private dr2 As SqlCeDataReader
    Private drf As SqlCeDataReader
    ''' <summary>
    ''' A SqlCeDataAdapter fills a DataTable through its Fill method. The dt field is the natural
    ''' target for that, and it stays Nothing until assigned.
    ''' </summary>
    Private da As SqlCeDataAdapter
    Private dt As DataTable
    Private mb As MessageBox
    Private strpanelname As String
    Private vtype As String
    Private grac As String
    Private imei_no As String
    Private disp_imei_no As String
    Private sid_abg As String
    Private ac_nam As String
    Private balsh_st As String
    Private mthrpt_st As String
    Private yrrpt_st As String
    Private yrgrp_st As String
    Private acc_trans As String
    ''' <summary>
    ''' Both List(Of String) fields are Nothing until a New list is assigned. Calling Add or Count
    ''' on either before that raises a NullReferenceException.
    ''' </summary>
    Private MyList As List(Of String)
    Private lstList As List(Of String)
    ''' <summary>
    ''' Integer fields start at 0. Code that checks these fields for 0 cannot tell an unassigned
    ''' value from a stored zero.
    ''' </summary>
    Private frac As Integer
    Private toac As Integer
    Private lid1 As Integer
    Private lid2 As Integer
    Private bgid As Integer
    ''' <summary>
    ''' The Decimal fields start at zero. Being fields, they keep any accumulated value across calls
    ''' and events until code reassigns them.
    ''' </summary>
    Private acctot As Decimal
    Private exptot As Decimal
    Private savtot As Decimal
    Private budget_inc As Decimal
    Private budget_exp As Decimal
    Private budget_sav As Decimal
    Private obal As Decimal
    ''' <summary>
    ''' These Integer arrays are Nothing until created and have a fixed length once created. Growing
    ''' one needs ReDim Preserve, and indexing past its bounds raises IndexOutOfRangeException.
    ''' </summary>
    Private income As Integer()
    Private expense As Integer()
    Private saving As Integer()
    ''' <summary>
    ''' The Boolean fields start as False and keep their value between events. A flag set in one
    ''' handler is therefore still visible when another handler runs later.
    ''' </summary>
    Private blnacc As Boolean
    Private loading As Boolean
    Private addbg As Boolean
    ''' <summary>
    ''' These fields are Public, unlike the rest of the form's state, so code outside Form1 can read
    ''' and change them directly. Any state they encode can be altered without going through the
    ''' form's own handlers.
    ''' </summary>
    Public dNumber As Double
    Public sOperation As String
    ''' <summary>
    ''' The three Boolean fields start as False, so a fresh form begins with no first number, no
    ''' second number and no operation recorded. Any sequence that depends on them starts from that
    ''' state.
    ''' </summary>
    Public bHasFirstNumber As Boolean
    Public bHasSecondNumber As Boolean
    Public bHasOperation As Boolean
    Private conStr As String
End Class
