Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim AccountnameLabel As System.Windows.Forms.Label
        Dim AccountnumberLabel As System.Windows.Forms.Label
        Dim AccounttypeLabel As System.Windows.Forms.Label
        Dim AddressLabel As System.Windows.Forms.Label
        Dim BanknameLabel As System.Windows.Forms.Label
        Dim ContactnameLabel As System.Windows.Forms.Label
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim InterestonoffLabel As System.Windows.Forms.Label
        Dim NotesLabel As System.Windows.Forms.Label
        Dim PhoneLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TransactionsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Money_dataDataSet = New PFM.money_dataDataSet()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Budget_transDataGridView = New RowValidatingDataGridView()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BudgetTransDescription = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.BudgetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BudgetTransValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteAllocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Budget_transBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TransactionsDataGridView = New RowValidatingDataGridView()
        Me.Seq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MyDate = New Form1.CalendarColumn()
        Me.Credit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Checked = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Balance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddTransactionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMoveTransactionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndeleteTransactionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TotalSlectedTransactionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransactionsBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.InterestpercentTextBox = New System.Windows.Forms.TextBox()
        Me.AccountBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AccountnumberTextBox = New System.Windows.Forms.TextBox()
        Me.SortcodeTextBox = New System.Windows.Forms.TextBox()
        Me.AccountnameTextBox = New System.Windows.Forms.TextBox()
        Me.AddressTextBox = New System.Windows.Forms.TextBox()
        Me.PhoneTextBox = New System.Windows.Forms.TextBox()
        Me.ContactnameTextBox = New System.Windows.Forms.TextBox()
        Me.NotesTextBox = New System.Windows.Forms.TextBox()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.TypeComboBox = New System.Windows.Forms.ComboBox()
        Me.AccounttypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TransactionsTableAdapter = New PFM.money_dataDataSetTableAdapters.transactionsTableAdapter()
        Me.AccountTableAdapter = New PFM.money_dataDataSetTableAdapters.accountTableAdapter()
        Me.AccounttypeTableAdapter = New PFM.money_dataDataSetTableAdapters.accounttypeTableAdapter()
        Me.Budget_transTableAdapter = New PFM.money_dataDataSetTableAdapters.budget_transTableAdapter()
        Me.BudgetTableAdapter = New PFM.money_dataDataSetTableAdapters.budgetTableAdapter()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.SorderDataGridView = New RowValidatingDataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentCredit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentDebit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentBudgetDescription = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.PaymentFrequency = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.PaymentsStartDate = New Form1.CalendarColumn()
        Me.PaymentsEndDate = New Form1.CalendarColumn()
        Me.PaymentsNextDate = New Form1.CalendarColumn()
        Me.PaymentsCurrent = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.bondacc = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.AccountBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SorderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigator2 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem2 = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem1 = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.BudgetBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem3 = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem2 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem2 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem2 = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem2 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem2 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.BudgetDataGridView = New RowValidatingDataGridView()
        Me.budgetseq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.budgetdescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.SorderTableAdapter = New PFM.money_dataDataSetTableAdapters.sorderTableAdapter()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DefaultCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.interestcheckbox = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanelLowest = New System.Windows.Forms.TableLayoutPanel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMoveTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndeleteTransactionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForDuePayemtsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActionFuturePaymentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupPFMDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PeriodEndToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportPreviousDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReCalcAllBalancesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompactDbToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipOfTheDayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PasswordBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PasswordTableAdapter = New PFM.money_dataDataSetTableAdapters.passwordTableAdapter()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        AccounttypeLabel = New System.Windows.Forms.Label()
        AccountnumberLabel = New System.Windows.Forms.Label()
        Dim SortcodeLabel As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        AccountnameLabel = New System.Windows.Forms.Label()
        AddressLabel = New System.Windows.Forms.Label()
        PhoneLabel = New System.Windows.Forms.Label()
        ContactnameLabel = New System.Windows.Forms.Label()
        NotesLabel = New System.Windows.Forms.Label()
        BanknameLabel = New System.Windows.Forms.Label()
        InterestonoffLabel = New System.Windows.Forms.Label()
        CType(Me.TransactionsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Money_dataDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Budget_transDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BudgetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.Budget_transBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransactionsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.TransactionsBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TransactionsBindingNavigator.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.AccountBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.AccounttypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.SorderDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SorderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.BudgetBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BudgetBindingNavigator.SuspendLayout()
        CType(Me.BudgetDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanelLowest.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PasswordBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AccounttypeLabel
        '
        AccounttypeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        AccounttypeLabel.AutoSize = True
        AccounttypeLabel.ForeColor = System.Drawing.Color.Black
        AccounttypeLabel.Location = New System.Drawing.Point(3, 128)
        AccounttypeLabel.Name = "AccounttypeLabel"
        AccounttypeLabel.Size = New System.Drawing.Size(31, 13)
        AccounttypeLabel.TabIndex = 3
        AccounttypeLabel.Text = "Type"
        Me.ToolTip1.SetToolTip(AccounttypeLabel, "Account type")
        '
        'AccountnumberLabel
        '
        AccountnumberLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        AccountnumberLabel.AutoSize = True
        AccountnumberLabel.ForeColor = System.Drawing.Color.Black
        AccountnumberLabel.Location = New System.Drawing.Point(3, 167)
        AccountnumberLabel.Name = "AccountnumberLabel"
        AccountnumberLabel.Size = New System.Drawing.Size(44, 13)
        AccountnumberLabel.TabIndex = 5
        AccountnumberLabel.Text = "Number"
        Me.ToolTip1.SetToolTip(AccountnumberLabel, "Bank account number")
        '
        'SortcodeLabel
        '
        SortcodeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        SortcodeLabel.AutoSize = True
        SortcodeLabel.ForeColor = System.Drawing.Color.Black
        SortcodeLabel.Location = New System.Drawing.Point(3, 206)
        SortcodeLabel.Name = "SortcodeLabel"
        SortcodeLabel.Size = New System.Drawing.Size(54, 13)
        SortcodeLabel.TabIndex = 7
        SortcodeLabel.Text = "Sort Code"
        Me.ToolTip1.SetToolTip(SortcodeLabel, "Banks sort code")
        '
        'AccountnameLabel
        '
        AccountnameLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        AccountnameLabel.AutoSize = True
        AccountnameLabel.ForeColor = System.Drawing.Color.Black
        AccountnameLabel.Location = New System.Drawing.Point(3, 245)
        AccountnameLabel.Name = "AccountnameLabel"
        AccountnameLabel.Size = New System.Drawing.Size(35, 13)
        AccountnameLabel.TabIndex = 9
        AccountnameLabel.Text = "Name"
        Me.ToolTip1.SetToolTip(AccountnameLabel, "Account holders name")
        '
        'AddressLabel
        '
        AddressLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        AddressLabel.AutoSize = True
        AddressLabel.ForeColor = System.Drawing.Color.Black
        AddressLabel.Location = New System.Drawing.Point(3, 284)
        AddressLabel.Name = "AddressLabel"
        AddressLabel.Size = New System.Drawing.Size(45, 13)
        AddressLabel.TabIndex = 11
        AddressLabel.Text = "Address"
        Me.ToolTip1.SetToolTip(AddressLabel, "Banks address")
        '
        'PhoneLabel
        '
        PhoneLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        PhoneLabel.AutoSize = True
        PhoneLabel.ForeColor = System.Drawing.Color.Black
        PhoneLabel.Location = New System.Drawing.Point(3, 339)
        PhoneLabel.Name = "PhoneLabel"
        PhoneLabel.Size = New System.Drawing.Size(38, 13)
        PhoneLabel.TabIndex = 13
        PhoneLabel.Text = "Phone"
        Me.ToolTip1.SetToolTip(PhoneLabel, "Banks telephone number")
        '
        'ContactnameLabel
        '
        ContactnameLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ContactnameLabel.AutoSize = True
        ContactnameLabel.ForeColor = System.Drawing.Color.Black
        ContactnameLabel.Location = New System.Drawing.Point(3, 378)
        ContactnameLabel.Name = "ContactnameLabel"
        ContactnameLabel.Size = New System.Drawing.Size(44, 13)
        ContactnameLabel.TabIndex = 15
        ContactnameLabel.Text = "Contact"
        Me.ToolTip1.SetToolTip(ContactnameLabel, "Banks contact name")
        '
        'NotesLabel
        '
        NotesLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        NotesLabel.AutoSize = True
        NotesLabel.ForeColor = System.Drawing.Color.Black
        NotesLabel.Location = New System.Drawing.Point(3, 417)
        NotesLabel.Name = "NotesLabel"
        NotesLabel.Size = New System.Drawing.Size(35, 13)
        NotesLabel.TabIndex = 17
        NotesLabel.Text = "Notes"
        '
        'BanknameLabel
        '
        BanknameLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        BanknameLabel.AutoSize = True
        BanknameLabel.ForeColor = System.Drawing.Color.Black
        BanknameLabel.Location = New System.Drawing.Point(3, 89)
        BanknameLabel.Name = "BanknameLabel"
        BanknameLabel.Size = New System.Drawing.Size(47, 13)
        BanknameLabel.TabIndex = 19
        BanknameLabel.Text = "Account"
        Me.ToolTip1.SetToolTip(BanknameLabel, "Banks name")
        '
        'InterestonoffLabel
        '
        InterestonoffLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        InterestonoffLabel.AutoSize = True
        InterestonoffLabel.ForeColor = System.Drawing.Color.Black
        InterestonoffLabel.Location = New System.Drawing.Point(3, 474)
        InterestonoffLabel.Name = "InterestonoffLabel"
        InterestonoffLabel.Size = New System.Drawing.Size(65, 13)
        InterestonoffLabel.TabIndex = 24
        InterestonoffLabel.Text = "Calc interest"
        Me.ToolTip1.SetToolTip(InterestonoffLabel, "Enable interest calculation")
        '
        'TransactionsBindingSource
        '
        Me.TransactionsBindingSource.DataMember = "transactions"
        Me.TransactionsBindingSource.DataSource = Me.Money_dataDataSet
        Me.TransactionsBindingSource.Sort = ""
        '
        'Money_dataDataSet
        '
        Me.Money_dataDataSet.DataSetName = "money_dataDataSet"
        Me.Money_dataDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoScroll = True
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.AliceBlue
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Budget_transDataGridView, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TransactionsDataGridView, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TransactionsBindingNavigator, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 2, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.MonthCalendar1, 2, 14)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 26
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(767, 491)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Budget_transDataGridView
        '
        Me.Budget_transDataGridView.AutoGenerateColumns = False
        Me.Budget_transDataGridView.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.Budget_transDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Budget_transDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Budget_transDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.BudgetTransDescription, Me.BudgetTransValue})
        Me.TableLayoutPanel1.SetColumnSpan(Me.Budget_transDataGridView, 2)
        Me.Budget_transDataGridView.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Budget_transDataGridView.DataSource = Me.Budget_transBindingSource
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Budget_transDataGridView.DefaultCellStyle = DataGridViewCellStyle2
        Me.Budget_transDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Budget_transDataGridView.EnableHeadersVisualStyles = False
        Me.HelpProvider1.SetHelpKeyword(Me.Budget_transDataGridView, "PFM_Help.chm::/Transactions Budget Allocations.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.Budget_transDataGridView, System.Windows.Forms.HelpNavigator.Topic)
        Me.Budget_transDataGridView.Location = New System.Drawing.Point(550, 98)
        Me.Budget_transDataGridView.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Budget_transDataGridView.Name = "Budget_transDataGridView"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Budget_transDataGridView.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Budget_transDataGridView.RowHeadersWidth = 25
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        Me.Budget_transDataGridView.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.TableLayoutPanel1.SetRowSpan(Me.Budget_transDataGridView, 10)
        Me.HelpProvider1.SetShowHelp(Me.Budget_transDataGridView, True)
        Me.Budget_transDataGridView.Size = New System.Drawing.Size(217, 214)
        Me.Budget_transDataGridView.TabIndex = 29
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "seq"
        Me.DataGridViewTextBoxColumn8.HeaderText = "seq"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "link_trans_seq"
        Me.DataGridViewTextBoxColumn9.HeaderText = "link_trans_seq"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'BudgetTransDescription
        '
        Me.BudgetTransDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.BudgetTransDescription.DataPropertyName = "budget_desc"
        Me.BudgetTransDescription.DataSource = Me.BudgetBindingSource
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        Me.BudgetTransDescription.DefaultCellStyle = DataGridViewCellStyle5
        Me.BudgetTransDescription.DisplayMember = "description"
        Me.BudgetTransDescription.DropDownWidth = 150
        Me.BudgetTransDescription.HeaderText = "Budget Description"
        Me.BudgetTransDescription.MaxDropDownItems = 20
        Me.BudgetTransDescription.MinimumWidth = 60
        Me.BudgetTransDescription.Name = "BudgetTransDescription"
        Me.BudgetTransDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BudgetTransDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'BudgetBindingSource
        '
        Me.BudgetBindingSource.DataMember = "budget"
        Me.BudgetBindingSource.DataSource = Me.Money_dataDataSet
        '
        'BudgetTransValue
        '
        Me.BudgetTransValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.BudgetTransValue.DataPropertyName = "value"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = "0.00"
        Me.BudgetTransValue.DefaultCellStyle = DataGridViewCellStyle6
        Me.BudgetTransValue.HeaderText = "Value"
        Me.BudgetTransValue.MinimumWidth = 40
        Me.BudgetTransValue.Name = "BudgetTransValue"
        Me.BudgetTransValue.Width = 59
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteAllocationToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(163, 26)
        '
        'DeleteAllocationToolStripMenuItem
        '
        Me.DeleteAllocationToolStripMenuItem.Name = "DeleteAllocationToolStripMenuItem"
        Me.DeleteAllocationToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.DeleteAllocationToolStripMenuItem.Text = "Delete allocation"
        '
        'Budget_transBindingSource
        '
        Me.Budget_transBindingSource.DataMember = "budget_trans"
        Me.Budget_transBindingSource.DataSource = Me.Money_dataDataSet
        '
        'TransactionsDataGridView
        '
        Me.TransactionsDataGridView.AllowUserToAddRows = False
        Me.TransactionsDataGridView.AllowUserToDeleteRows = False
        Me.TransactionsDataGridView.AutoGenerateColumns = False
        Me.TransactionsDataGridView.BackgroundColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TransactionsDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.TransactionsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Seq, Me.MyDate, Me.Credit, Me.Debit, Me.Description, Me.DataGridViewTextBoxColumn6, Me.Checked, Me.Balance})
        Me.TableLayoutPanel1.SetColumnSpan(Me.TransactionsDataGridView, 2)
        Me.TransactionsDataGridView.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TransactionsDataGridView.DataSource = Me.TransactionsBindingSource
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TransactionsDataGridView.DefaultCellStyle = DataGridViewCellStyle8
        Me.TransactionsDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TransactionsDataGridView.EnableHeadersVisualStyles = False
        Me.HelpProvider1.SetHelpKeyword(Me.TransactionsDataGridView, "PFM_Help.chm::/transactions.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.TransactionsDataGridView, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpString(Me.TransactionsDataGridView, "")
        Me.TransactionsDataGridView.Location = New System.Drawing.Point(0, 31)
        Me.TransactionsDataGridView.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.TransactionsDataGridView.Name = "TransactionsDataGridView"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TransactionsDataGridView.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.TransactionsDataGridView.RowHeadersWidth = 18
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.White
        Me.TransactionsDataGridView.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.TableLayoutPanel1.SetRowSpan(Me.TransactionsDataGridView, 25)
        Me.HelpProvider1.SetShowHelp(Me.TransactionsDataGridView, True)
        Me.TransactionsDataGridView.Size = New System.Drawing.Size(548, 457)
        Me.TransactionsDataGridView.TabIndex = 0
        '
        'Seq
        '
        Me.Seq.DataPropertyName = "seq"
        Me.Seq.HeaderText = "seq"
        Me.Seq.Name = "Seq"
        Me.Seq.Visible = False
        '
        'MyDate
        '
        Me.MyDate.DataPropertyName = "date"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.MyDate.DefaultCellStyle = DataGridViewCellStyle11
        Me.MyDate.HeaderText = "Date"
        Me.MyDate.MinimumWidth = 80
        Me.MyDate.Name = "MyDate"
        Me.MyDate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MyDate.Width = 80
        '
        'Credit
        '
        Me.Credit.DataPropertyName = "credit"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "C2"
        DataGridViewCellStyle12.NullValue = "0.00"
        Me.Credit.DefaultCellStyle = DataGridViewCellStyle12
        Me.Credit.HeaderText = "Credit"
        Me.Credit.MinimumWidth = 70
        Me.Credit.Name = "Credit"
        Me.Credit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Credit.Width = 70
        '
        'Debit
        '
        Me.Debit.DataPropertyName = "debit"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle13.Format = "C2"
        DataGridViewCellStyle13.NullValue = "0.00"
        Me.Debit.DefaultCellStyle = DataGridViewCellStyle13
        Me.Debit.HeaderText = "Debit"
        Me.Debit.MinimumWidth = 70
        Me.Debit.Name = "Debit"
        Me.Debit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Debit.Width = 70
        '
        'Description
        '
        Me.Description.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Description.DataPropertyName = "description"
        Me.Description.HeaderText = "Description"
        Me.Description.MinimumWidth = 120
        Me.Description.Name = "Description"
        Me.Description.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "account"
        Me.DataGridViewTextBoxColumn6.HeaderText = "account"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'Checked
        '
        Me.Checked.DataPropertyName = "checked"
        Me.Checked.HeaderText = "Checked"
        Me.Checked.MinimumWidth = 56
        Me.Checked.Name = "Checked"
        Me.Checked.Width = 56
        '
        'Balance
        '
        Me.Balance.DataPropertyName = "balance"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle14.Format = "C2"
        DataGridViewCellStyle14.NullValue = "0.00"
        Me.Balance.DefaultCellStyle = DataGridViewCellStyle14
        Me.Balance.HeaderText = "Balance"
        Me.Balance.MinimumWidth = 80
        Me.Balance.Name = "Balance"
        Me.Balance.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Balance.Width = 80
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddTransactionToolStripMenuItem1, Me.DeleteTransactionToolStripMenuItem, Me.CopyMoveTransactionToolStripMenuItem1, Me.UndeleteTransactionsToolStripMenuItem1, Me.TotalSlectedTransactionsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(219, 114)
        '
        'AddTransactionToolStripMenuItem1
        '
        Me.AddTransactionToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.AddTransactionToolStripMenuItem1.Name = "AddTransactionToolStripMenuItem1"
        Me.AddTransactionToolStripMenuItem1.Size = New System.Drawing.Size(218, 22)
        Me.AddTransactionToolStripMenuItem1.Text = "Add transaction"
        '
        'DeleteTransactionToolStripMenuItem
        '
        Me.DeleteTransactionToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.DeleteTransactionToolStripMenuItem.Name = "DeleteTransactionToolStripMenuItem"
        Me.DeleteTransactionToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.DeleteTransactionToolStripMenuItem.Text = "Delete transaction"
        '
        'CopyMoveTransactionToolStripMenuItem1
        '
        Me.CopyMoveTransactionToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.CopyMoveTransactionToolStripMenuItem1.Name = "CopyMoveTransactionToolStripMenuItem1"
        Me.CopyMoveTransactionToolStripMenuItem1.Size = New System.Drawing.Size(218, 22)
        Me.CopyMoveTransactionToolStripMenuItem1.Text = "Copy / Move Transaction"
        '
        'UndeleteTransactionsToolStripMenuItem1
        '
        Me.UndeleteTransactionsToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.UndeleteTransactionsToolStripMenuItem1.Name = "UndeleteTransactionsToolStripMenuItem1"
        Me.UndeleteTransactionsToolStripMenuItem1.Size = New System.Drawing.Size(218, 22)
        Me.UndeleteTransactionsToolStripMenuItem1.Text = "Un-delete Transactions"
        '
        'TotalSlectedTransactionsToolStripMenuItem
        '
        Me.TotalSlectedTransactionsToolStripMenuItem.Name = "TotalSlectedTransactionsToolStripMenuItem"
        Me.TotalSlectedTransactionsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TotalSlectedTransactionsToolStripMenuItem.Text = "Total Selected Transactions"
        '
        'TransactionsBindingNavigator
        '
        Me.TransactionsBindingNavigator.AddNewItem = Nothing
        Me.TransactionsBindingNavigator.BackColor = System.Drawing.Color.LightBlue
        Me.TransactionsBindingNavigator.BindingSource = Me.TransactionsBindingSource
        Me.TransactionsBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.TransactionsBindingNavigator.CountItemFormat = "of {0} trans"
        Me.TransactionsBindingNavigator.DeleteItem = Nothing
        Me.TransactionsBindingNavigator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TransactionsBindingNavigator.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TransactionsBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton15, Me.ToolStripButton3, Me.ToolStripButton1, Me.ToolStripButton9})
        Me.TransactionsBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.TransactionsBindingNavigator.Margin = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.TransactionsBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.TransactionsBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.TransactionsBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.TransactionsBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.TransactionsBindingNavigator.Name = "TransactionsBindingNavigator"
        Me.TransactionsBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.TransactionsBindingNavigator.Size = New System.Drawing.Size(387, 28)
        Me.TransactionsBindingNavigator.TabIndex = 1
        Me.TransactionsBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(64, 25)
        Me.BindingNavigatorCountItem.Text = "of {0} trans"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of transactions"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 25)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        Me.BindingNavigatorMoveFirstItem.ToolTipText = "Last Transaction"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 25)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        Me.BindingNavigatorMovePreviousItem.ToolTipText = "Next Transaction"
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.BackColor = System.Drawing.Color.White
        Me.BindingNavigatorPositionItem.ForeColor = System.Drawing.Color.Black
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(40, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current Transaction"
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 25)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        Me.BindingNavigatorMoveNextItem.ToolTipText = "Previous Transaction"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 25)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        Me.BindingNavigatorMoveLastItem.ToolTipText = "First Transaction"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 25)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        Me.ToolStripButton7.ToolTipText = "Action Future Payments"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 25)
        Me.ToolStripButton8.Text = "ToolStripButton8"
        Me.ToolStripButton8.ToolTipText = "Undelete Transactions"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 25)
        Me.ToolStripButton15.Text = "ToolStripButton15"
        Me.ToolStripButton15.ToolTipText = "Help"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Margin = New System.Windows.Forms.Padding(0, 1, 2, 2)
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 25)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.ToolStripButton3.ToolTipText = "Delete Transaction"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 25)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Add Transaction"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 25)
        Me.ToolStripButton9.Text = "Move / Copy Transaction"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.LightBlue
        Me.TableLayoutPanel4.ColumnCount = 4
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.DateTimePicker1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.PictureBox1, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Button1, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox4, 2, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(389, 1)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(1, 1, 2, 1)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(157, 26)
        Me.TableLayoutPanel4.TabIndex = 40
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(3, 3)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(19, 20)
        Me.DateTimePicker1.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.DateTimePicker1, "Goto Transaction Date")
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(28, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(14, 17)
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Goto last Checked Transaction")
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(118, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(36, 21)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "&Find"
        Me.ToolTip1.SetToolTip(Me.Button1, "Find Transactions")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(48, 3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(64, 20)
        Me.TextBox4.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TextBox4, "Enter an Amount or Description and click Find")
        Me.TextBox4.WordWrap = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel3, 2)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox2, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox1, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox3, 1, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(551, 31)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanel3, 3)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(213, 64)
        Me.TableLayoutPanel3.TabIndex = 41
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.Location = New System.Drawing.Point(7, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Un-Allocated:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(109, 26)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(78, 13)
        Me.TextBox2.TabIndex = 41
        Me.TextBox2.TabStop = False
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.Location = New System.Drawing.Point(7, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Transaction Value:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(109, 5)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(78, 13)
        Me.TextBox1.TabIndex = 40
        Me.TextBox1.TabStop = False
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.Location = New System.Drawing.Point(7, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Allocated :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(109, 48)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(78, 13)
        Me.TextBox3.TabIndex = 42
        Me.TextBox3.TabStop = False
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightBlue
        Me.TableLayoutPanel1.SetColumnSpan(Me.ToolStrip1, 2)
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripButton14})
        Me.ToolStrip1.Location = New System.Drawing.Point(548, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(219, 28)
        Me.ToolStrip1.TabIndex = 30
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel1.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripLabel1.Size = New System.Drawing.Size(134, 25)
        Me.ToolStripLabel1.Text = "Trans Budget Allocation"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(23, 25)
        Me.ToolStripButton14.Text = "ToolStripButton14"
        Me.ToolStripButton14.ToolTipText = "Help"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label7, 2)
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(551, 328)
        Me.Label7.Name = "Label7"
        Me.TableLayoutPanel1.SetRowSpan(Me.Label7, 2)
        Me.Label7.Size = New System.Drawing.Size(213, 41)
        Me.Label7.TabIndex = 44
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.Visible = False
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MonthCalendar1.Location = New System.Drawing.Point(548, 312)
        Me.MonthCalendar1.Margin = New System.Windows.Forms.Padding(0)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 43
        Me.MonthCalendar1.Visible = False
        '
        'InterestpercentTextBox
        '
        Me.InterestpercentTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InterestpercentTextBox.BackColor = System.Drawing.Color.White
        Me.InterestpercentTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.AccountBindingSource, "interestpercent", True))
        Me.InterestpercentTextBox.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.InterestpercentTextBox, "PFM_Help.chm::/transactions.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.InterestpercentTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.InterestpercentTextBox.Location = New System.Drawing.Point(136, 490)
        Me.InterestpercentTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.InterestpercentTextBox.Name = "InterestpercentTextBox"
        Me.InterestpercentTextBox.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.InterestpercentTextBox, True)
        Me.InterestpercentTextBox.Size = New System.Drawing.Size(34, 20)
        Me.InterestpercentTextBox.TabIndex = 12
        Me.InterestpercentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.InterestpercentTextBox, "Interest rate")
        '
        'AccountBindingSource
        '
        Me.AccountBindingSource.DataMember = "account"
        Me.AccountBindingSource.DataSource = Me.Money_dataDataSet
        Me.AccountBindingSource.Sort = ""
        '
        'AccountnumberTextBox
        '
        Me.AccountnumberTextBox.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelLowest.SetColumnSpan(Me.AccountnumberTextBox, 2)
        Me.AccountnumberTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.AccountBindingSource, "accountnumber", True))
        Me.AccountnumberTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AccountnumberTextBox.ForeColor = System.Drawing.Color.Black
        Me.AccountnumberTextBox.Location = New System.Drawing.Point(3, 183)
        Me.AccountnumberTextBox.Name = "AccountnumberTextBox"
        Me.AccountnumberTextBox.Size = New System.Drawing.Size(164, 20)
        Me.AccountnumberTextBox.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.AccountnumberTextBox, "Bank account number")
        '
        'SortcodeTextBox
        '
        Me.SortcodeTextBox.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelLowest.SetColumnSpan(Me.SortcodeTextBox, 2)
        Me.SortcodeTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.AccountBindingSource, "sortcode", True))
        Me.SortcodeTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SortcodeTextBox.ForeColor = System.Drawing.Color.Black
        Me.SortcodeTextBox.Location = New System.Drawing.Point(3, 222)
        Me.SortcodeTextBox.Name = "SortcodeTextBox"
        Me.SortcodeTextBox.Size = New System.Drawing.Size(164, 20)
        Me.SortcodeTextBox.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.SortcodeTextBox, "Banks sort code")
        '
        'AccountnameTextBox
        '
        Me.AccountnameTextBox.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelLowest.SetColumnSpan(Me.AccountnameTextBox, 2)
        Me.AccountnameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.AccountBindingSource, "accountname", True))
        Me.AccountnameTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AccountnameTextBox.ForeColor = System.Drawing.Color.Black
        Me.AccountnameTextBox.Location = New System.Drawing.Point(3, 261)
        Me.AccountnameTextBox.Name = "AccountnameTextBox"
        Me.AccountnameTextBox.Size = New System.Drawing.Size(164, 20)
        Me.AccountnameTextBox.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.AccountnameTextBox, "Account holders name")
        '
        'AddressTextBox
        '
        Me.AddressTextBox.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelLowest.SetColumnSpan(Me.AddressTextBox, 2)
        Me.AddressTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.AccountBindingSource, "address", True))
        Me.AddressTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AddressTextBox.ForeColor = System.Drawing.Color.Black
        Me.AddressTextBox.Location = New System.Drawing.Point(3, 300)
        Me.AddressTextBox.Multiline = True
        Me.AddressTextBox.Name = "AddressTextBox"
        Me.AddressTextBox.Size = New System.Drawing.Size(164, 35)
        Me.AddressTextBox.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.AddressTextBox, "Banks address")
        '
        'PhoneTextBox
        '
        Me.PhoneTextBox.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelLowest.SetColumnSpan(Me.PhoneTextBox, 2)
        Me.PhoneTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.AccountBindingSource, "phone", True))
        Me.PhoneTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PhoneTextBox.ForeColor = System.Drawing.Color.Black
        Me.PhoneTextBox.Location = New System.Drawing.Point(3, 355)
        Me.PhoneTextBox.Name = "PhoneTextBox"
        Me.PhoneTextBox.Size = New System.Drawing.Size(164, 20)
        Me.PhoneTextBox.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.PhoneTextBox, "Banks telephone number")
        '
        'ContactnameTextBox
        '
        Me.ContactnameTextBox.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelLowest.SetColumnSpan(Me.ContactnameTextBox, 2)
        Me.ContactnameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.AccountBindingSource, "contactname", True))
        Me.ContactnameTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContactnameTextBox.ForeColor = System.Drawing.Color.Black
        Me.ContactnameTextBox.Location = New System.Drawing.Point(3, 394)
        Me.ContactnameTextBox.Name = "ContactnameTextBox"
        Me.ContactnameTextBox.Size = New System.Drawing.Size(164, 20)
        Me.ContactnameTextBox.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.ContactnameTextBox, "Banks contact name")
        '
        'NotesTextBox
        '
        Me.NotesTextBox.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelLowest.SetColumnSpan(Me.NotesTextBox, 2)
        Me.NotesTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.AccountBindingSource, "notes", True))
        Me.NotesTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NotesTextBox.ForeColor = System.Drawing.Color.Black
        Me.NotesTextBox.Location = New System.Drawing.Point(3, 433)
        Me.NotesTextBox.Multiline = True
        Me.NotesTextBox.Name = "NotesTextBox"
        Me.NotesTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NotesTextBox.Size = New System.Drawing.Size(164, 35)
        Me.NotesTextBox.TabIndex = 10
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BackColor = System.Drawing.Color.LightBlue
        Me.BindingNavigator1.BindingSource = Me.AccountBindingSource
        Me.TableLayoutPanelLowest.SetColumnSpan(Me.BindingNavigator1, 2)
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem1
        Me.BindingNavigator1.CountItemFormat = "{0} Accounts"
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem1, Me.ToolStripButton16, Me.ToolStripButton5, Me.ToolStripButton4, Me.ToolStripButton6})
        Me.BindingNavigator1.Location = New System.Drawing.Point(2, 52)
        Me.BindingNavigator1.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.Size = New System.Drawing.Size(168, 30)
        Me.BindingNavigator1.TabIndex = 21
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem1
        '
        Me.BindingNavigatorCountItem1.ForeColor = System.Drawing.Color.Black
        Me.BindingNavigatorCountItem1.Name = "BindingNavigatorCountItem1"
        Me.BindingNavigatorCountItem1.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.BindingNavigatorCountItem1.Size = New System.Drawing.Size(74, 27)
        Me.BindingNavigatorCountItem1.Text = "{0} Accounts"
        Me.BindingNavigatorCountItem1.ToolTipText = "Total number of accounts"
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton16.Text = "ToolStripButton16"
        Me.ToolStripButton16.ToolTipText = "Help"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        Me.ToolStripButton5.ToolTipText = "Delete Account"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        Me.ToolStripButton4.ToolTipText = "Add Account"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton6.Text = "ToolStripButton6"
        Me.ToolStripButton6.ToolTipText = "Goto Default Account"
        '
        'TypeComboBox
        '
        Me.TypeComboBox.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelLowest.SetColumnSpan(Me.TypeComboBox, 2)
        Me.TypeComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.AccountBindingSource, "accounttype", True))
        Me.TypeComboBox.DataSource = Me.AccounttypeBindingSource
        Me.TypeComboBox.DisplayMember = "type"
        Me.TypeComboBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TypeComboBox.ForeColor = System.Drawing.Color.Black
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.Location = New System.Drawing.Point(3, 144)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(164, 21)
        Me.TypeComboBox.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TypeComboBox, "Account type")
        '
        'AccounttypeBindingSource
        '
        Me.AccounttypeBindingSource.DataMember = "accounttype"
        Me.AccounttypeBindingSource.DataSource = Me.Money_dataDataSet
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelLowest.SetColumnSpan(Me.ComboBox1, 2)
        Me.ComboBox1.DataSource = Me.AccountBindingSource
        Me.ComboBox1.DisplayMember = "bankname"
        Me.ComboBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBox1.DropDownWidth = 250
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.Color.Black
        Me.ComboBox1.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.ComboBox1, "PFM_Help.chm::/accounts.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.ComboBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.ComboBox1.Location = New System.Drawing.Point(3, 105)
        Me.ComboBox1.MaxDropDownItems = 30
        Me.ComboBox1.Name = "ComboBox1"
        Me.HelpProvider1.SetShowHelp(Me.ComboBox1, True)
        Me.ComboBox1.Size = New System.Drawing.Size(164, 21)
        Me.ComboBox1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ComboBox1, "Banks name")
        Me.ComboBox1.ValueMember = "bankname"
        '
        'TransactionsTableAdapter
        '
        Me.TransactionsTableAdapter.ClearBeforeFill = True
        '
        'AccountTableAdapter
        '
        Me.AccountTableAdapter.ClearBeforeFill = True
        '
        'AccounttypeTableAdapter
        '
        Me.AccounttypeTableAdapter.ClearBeforeFill = True
        '
        'Budget_transTableAdapter
        '
        Me.Budget_transTableAdapter.ClearBeforeFill = True
        '
        'BudgetTableAdapter
        '
        Me.BudgetTableAdapter.ClearBeforeFill = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(172, 28)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelLowest.SetRowSpan(Me.TabControl1, 24)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(781, 523)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.ForeColor = System.Drawing.Color.Black
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(773, 497)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = " Transactions  "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage2.ForeColor = System.Drawing.Color.Black
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(773, 497)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = " Payments  "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.SorderDataGridView, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.BindingNavigator2, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(767, 491)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'SorderDataGridView
        '
        Me.SorderDataGridView.AllowUserToAddRows = False
        Me.SorderDataGridView.AllowUserToDeleteRows = False
        Me.SorderDataGridView.AutoGenerateColumns = False
        Me.SorderDataGridView.BackgroundColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SorderDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.SorderDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.PaymentDescription, Me.PaymentCredit, Me.PaymentDebit, Me.PaymentBudgetDescription, Me.PaymentFrequency, Me.PaymentsStartDate, Me.PaymentsEndDate, Me.PaymentsNextDate, Me.PaymentsCurrent, Me.bondacc, Me.DataGridViewTextBoxColumn15})
        Me.TableLayoutPanel2.SetColumnSpan(Me.SorderDataGridView, 2)
        Me.SorderDataGridView.DataSource = Me.SorderBindingSource
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SorderDataGridView.DefaultCellStyle = DataGridViewCellStyle16
        Me.SorderDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SorderDataGridView.EnableHeadersVisualStyles = False
        Me.HelpProvider1.SetHelpKeyword(Me.SorderDataGridView, "PFM_Help.chm::/payments.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.SorderDataGridView, System.Windows.Forms.HelpNavigator.Topic)
        Me.SorderDataGridView.Location = New System.Drawing.Point(3, 33)
        Me.SorderDataGridView.MultiSelect = False
        Me.SorderDataGridView.Name = "SorderDataGridView"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SorderDataGridView.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.SorderDataGridView.RowHeadersWidth = 18
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.White
        Me.SorderDataGridView.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.TableLayoutPanel2.SetRowSpan(Me.SorderDataGridView, 2)
        Me.HelpProvider1.SetShowHelp(Me.SorderDataGridView, True)
        Me.SorderDataGridView.Size = New System.Drawing.Size(761, 455)
        Me.SorderDataGridView.TabIndex = 0
        Me.SorderDataGridView.Tag = ""
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "soindex"
        Me.DataGridViewTextBoxColumn1.HeaderText = "soindex"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'PaymentDescription
        '
        Me.PaymentDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.PaymentDescription.DataPropertyName = "sodescription"
        Me.PaymentDescription.HeaderText = "Description"
        Me.PaymentDescription.MinimumWidth = 120
        Me.PaymentDescription.Name = "PaymentDescription"
        '
        'PaymentCredit
        '
        Me.PaymentCredit.DataPropertyName = "soamountcredit"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "C2"
        DataGridViewCellStyle19.NullValue = "0.00"
        Me.PaymentCredit.DefaultCellStyle = DataGridViewCellStyle19
        Me.PaymentCredit.HeaderText = "Credit"
        Me.PaymentCredit.MinimumWidth = 65
        Me.PaymentCredit.Name = "PaymentCredit"
        Me.PaymentCredit.Width = 65
        '
        'PaymentDebit
        '
        Me.PaymentDebit.DataPropertyName = "soamountdebit"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle20.Format = "C2"
        DataGridViewCellStyle20.NullValue = "0.00"
        Me.PaymentDebit.DefaultCellStyle = DataGridViewCellStyle20
        Me.PaymentDebit.HeaderText = "Debit"
        Me.PaymentDebit.MinimumWidth = 65
        Me.PaymentDebit.Name = "PaymentDebit"
        Me.PaymentDebit.Width = 65
        '
        'PaymentBudgetDescription
        '
        Me.PaymentBudgetDescription.DataPropertyName = "budgetdescription"
        Me.PaymentBudgetDescription.DataSource = Me.BudgetBindingSource
        Me.PaymentBudgetDescription.DisplayMember = "description"
        Me.PaymentBudgetDescription.DropDownWidth = 200
        Me.PaymentBudgetDescription.HeaderText = "Budget"
        Me.PaymentBudgetDescription.MaxDropDownItems = 20
        Me.PaymentBudgetDescription.MinimumWidth = 120
        Me.PaymentBudgetDescription.Name = "PaymentBudgetDescription"
        Me.PaymentBudgetDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PaymentBudgetDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PaymentBudgetDescription.ToolTipText = "To clear budget description, right click"
        Me.PaymentBudgetDescription.Width = 120
        '
        'PaymentFrequency
        '
        Me.PaymentFrequency.DataPropertyName = "sofrequency"
        Me.PaymentFrequency.DropDownWidth = 200
        Me.PaymentFrequency.HeaderText = "Frequency"
        Me.PaymentFrequency.Items.AddRange(New Object() {"2 Monthly", "2 Weekly", "2 Yearly", "4 Weekly", "Half Yearly", "Monthly", "Monthly Next Working Day", "Monthly Previous Working Day", "Once", "Quarterly", "Weekly", "Yearly"})
        Me.PaymentFrequency.MaxDropDownItems = 15
        Me.PaymentFrequency.MinimumWidth = 120
        Me.PaymentFrequency.Name = "PaymentFrequency"
        Me.PaymentFrequency.Sorted = True
        Me.PaymentFrequency.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PaymentFrequency.Width = 120
        '
        'PaymentsStartDate
        '
        Me.PaymentsStartDate.DataPropertyName = "sostartdate"
        Me.PaymentsStartDate.HeaderText = "Start Date"
        Me.PaymentsStartDate.MinimumWidth = 70
        Me.PaymentsStartDate.Name = "PaymentsStartDate"
        Me.PaymentsStartDate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PaymentsStartDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PaymentsStartDate.Width = 70
        '
        'PaymentsEndDate
        '
        Me.PaymentsEndDate.DataPropertyName = "soenddate"
        Me.PaymentsEndDate.HeaderText = "End Date"
        Me.PaymentsEndDate.MinimumWidth = 70
        Me.PaymentsEndDate.Name = "PaymentsEndDate"
        Me.PaymentsEndDate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PaymentsEndDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PaymentsEndDate.Width = 70
        '
        'PaymentsNextDate
        '
        Me.PaymentsNextDate.DataPropertyName = "sonextdate"
        Me.PaymentsNextDate.HeaderText = "Next Date"
        Me.PaymentsNextDate.MinimumWidth = 70
        Me.PaymentsNextDate.Name = "PaymentsNextDate"
        Me.PaymentsNextDate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PaymentsNextDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PaymentsNextDate.Width = 70
        '
        'PaymentsCurrent
        '
        Me.PaymentsCurrent.DataPropertyName = "socurrent"
        Me.PaymentsCurrent.HeaderText = "Current"
        Me.PaymentsCurrent.MinimumWidth = 44
        Me.PaymentsCurrent.Name = "PaymentsCurrent"
        Me.PaymentsCurrent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PaymentsCurrent.Width = 44
        '
        'bondacc
        '
        Me.bondacc.DataPropertyName = "bondaccount"
        Me.bondacc.DataSource = Me.AccountBindingSource1
        Me.bondacc.DisplayMember = "bankname"
        Me.bondacc.DropDownWidth = 250
        Me.bondacc.HeaderText = "Linked Interest Acct"
        Me.bondacc.MaxDropDownItems = 30
        Me.bondacc.MinimumWidth = 120
        Me.bondacc.Name = "bondacc"
        Me.bondacc.ToolTipText = "To clear linked account, right click"
        Me.bondacc.Width = 120
        '
        'AccountBindingSource1
        '
        Me.AccountBindingSource1.DataMember = "account"
        Me.AccountBindingSource1.DataSource = Me.Money_dataDataSet
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "soaccount"
        Me.DataGridViewTextBoxColumn15.HeaderText = "soaccount"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'SorderBindingSource
        '
        Me.SorderBindingSource.DataMember = "sorder"
        Me.SorderBindingSource.DataSource = Me.Money_dataDataSet
        Me.SorderBindingSource.Sort = ""
        '
        'BindingNavigator2
        '
        Me.BindingNavigator2.AddNewItem = Nothing
        Me.BindingNavigator2.BackColor = System.Drawing.Color.LightBlue
        Me.BindingNavigator2.BindingSource = Me.SorderBindingSource
        Me.TableLayoutPanel2.SetColumnSpan(Me.BindingNavigator2, 2)
        Me.BindingNavigator2.CountItem = Me.BindingNavigatorCountItem2
        Me.BindingNavigator2.CountItemFormat = "of {0} Payments"
        Me.BindingNavigator2.DeleteItem = Nothing
        Me.BindingNavigator2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem1, Me.BindingNavigatorMovePreviousItem1, Me.BindingNavigatorSeparator3, Me.BindingNavigatorPositionItem1, Me.BindingNavigatorCountItem2, Me.BindingNavigatorSeparator4, Me.BindingNavigatorMoveNextItem1, Me.BindingNavigatorMoveLastItem1, Me.BindingNavigatorSeparator5, Me.ToolStripButton2, Me.ToolStripButton13, Me.ToolStripButton20})
        Me.BindingNavigator2.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator2.MoveFirstItem = Me.BindingNavigatorMoveFirstItem1
        Me.BindingNavigator2.MoveLastItem = Me.BindingNavigatorMoveLastItem1
        Me.BindingNavigator2.MoveNextItem = Me.BindingNavigatorMoveNextItem1
        Me.BindingNavigator2.MovePreviousItem = Me.BindingNavigatorMovePreviousItem1
        Me.BindingNavigator2.Name = "BindingNavigator2"
        Me.BindingNavigator2.PositionItem = Me.BindingNavigatorPositionItem1
        Me.BindingNavigator2.Size = New System.Drawing.Size(767, 25)
        Me.BindingNavigator2.TabIndex = 1
        Me.BindingNavigator2.Text = "BindingNavigator2"
        '
        'BindingNavigatorCountItem2
        '
        Me.BindingNavigatorCountItem2.Name = "BindingNavigatorCountItem2"
        Me.BindingNavigatorCountItem2.Size = New System.Drawing.Size(90, 22)
        Me.BindingNavigatorCountItem2.Text = "of {0} Payments"
        Me.BindingNavigatorCountItem2.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem1
        '
        Me.BindingNavigatorMoveFirstItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem1.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem1.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem1.Name = "BindingNavigatorMoveFirstItem1"
        Me.BindingNavigatorMoveFirstItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem1.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem1.Text = "Move first"
        Me.BindingNavigatorMoveFirstItem1.ToolTipText = "First Payment"
        '
        'BindingNavigatorMovePreviousItem1
        '
        Me.BindingNavigatorMovePreviousItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem1.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem1.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem1.Name = "BindingNavigatorMovePreviousItem1"
        Me.BindingNavigatorMovePreviousItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem1.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem1.Text = "Move previous"
        Me.BindingNavigatorMovePreviousItem1.ToolTipText = "Previous Payment"
        '
        'BindingNavigatorSeparator3
        '
        Me.BindingNavigatorSeparator3.Name = "BindingNavigatorSeparator3"
        Me.BindingNavigatorSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem1
        '
        Me.BindingNavigatorPositionItem1.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem1.AutoSize = False
        Me.BindingNavigatorPositionItem1.ForeColor = System.Drawing.Color.Black
        Me.BindingNavigatorPositionItem1.Name = "BindingNavigatorPositionItem1"
        Me.BindingNavigatorPositionItem1.Size = New System.Drawing.Size(40, 21)
        Me.BindingNavigatorPositionItem1.Text = "0"
        Me.BindingNavigatorPositionItem1.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator4
        '
        Me.BindingNavigatorSeparator4.Name = "BindingNavigatorSeparator4"
        Me.BindingNavigatorSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem1
        '
        Me.BindingNavigatorMoveNextItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem1.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem1.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem1.Name = "BindingNavigatorMoveNextItem1"
        Me.BindingNavigatorMoveNextItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem1.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem1.Text = "Move next"
        Me.BindingNavigatorMoveNextItem1.ToolTipText = "Next Payment"
        '
        'BindingNavigatorMoveLastItem1
        '
        Me.BindingNavigatorMoveLastItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem1.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem1.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem1.Name = "BindingNavigatorMoveLastItem1"
        Me.BindingNavigatorMoveLastItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem1.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem1.Text = "Move last"
        Me.BindingNavigatorMoveLastItem1.ToolTipText = "Last Payment"
        '
        'BindingNavigatorSeparator5
        '
        Me.BindingNavigatorSeparator5.Name = "BindingNavigatorSeparator5"
        Me.BindingNavigatorSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Add Payment"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "ToolStripButton13"
        Me.ToolStripButton13.ToolTipText = "Help"
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton20.Image = CType(resources.GetObject("ToolStripButton20.Image"), System.Drawing.Image)
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton20.Text = "ToolStripButton20"
        Me.ToolStripButton20.ToolTipText = "Delete Payment"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel5)
        Me.TabPage3.ForeColor = System.Drawing.Color.Black
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(773, 497)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "  Budgets  "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.AliceBlue
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.BudgetBindingNavigator, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.BudgetDataGridView, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(767, 491)
        Me.TableLayoutPanel5.TabIndex = 2
        '
        'BudgetBindingNavigator
        '
        Me.BudgetBindingNavigator.AddNewItem = Nothing
        Me.BudgetBindingNavigator.BackColor = System.Drawing.Color.LightBlue
        Me.BudgetBindingNavigator.BindingSource = Me.BudgetBindingSource
        Me.BudgetBindingNavigator.CountItem = Me.BindingNavigatorCountItem3
        Me.BudgetBindingNavigator.DeleteItem = Nothing
        Me.BudgetBindingNavigator.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BudgetBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem2, Me.BindingNavigatorMovePreviousItem2, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem2, Me.BindingNavigatorCountItem3, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem2, Me.BindingNavigatorMoveLastItem2, Me.BindingNavigatorSeparator6, Me.ToolStripButton12, Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripButton17, Me.ToolStripButton19, Me.ToolStripButton18})
        Me.BudgetBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.BudgetBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem2
        Me.BudgetBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem2
        Me.BudgetBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem2
        Me.BudgetBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem2
        Me.BudgetBindingNavigator.Name = "BudgetBindingNavigator"
        Me.BudgetBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem2
        Me.BudgetBindingNavigator.Size = New System.Drawing.Size(767, 25)
        Me.BudgetBindingNavigator.TabIndex = 1
        Me.BudgetBindingNavigator.Text = "BudgetBindingNavigator"
        '
        'BindingNavigatorCountItem3
        '
        Me.BindingNavigatorCountItem3.Name = "BindingNavigatorCountItem3"
        Me.BindingNavigatorCountItem3.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem3.Text = "of {0}"
        Me.BindingNavigatorCountItem3.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem2
        '
        Me.BindingNavigatorMoveFirstItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem2.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem2.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem2.Name = "BindingNavigatorMoveFirstItem2"
        Me.BindingNavigatorMoveFirstItem2.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem2.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem2.Text = "Goto Last Budget"
        '
        'BindingNavigatorMovePreviousItem2
        '
        Me.BindingNavigatorMovePreviousItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem2.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem2.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem2.Name = "BindingNavigatorMovePreviousItem2"
        Me.BindingNavigatorMovePreviousItem2.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem2.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem2.Text = "Previous Budget"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem2
        '
        Me.BindingNavigatorPositionItem2.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem2.AutoSize = False
        Me.BindingNavigatorPositionItem2.ForeColor = System.Drawing.Color.Black
        Me.BindingNavigatorPositionItem2.Name = "BindingNavigatorPositionItem2"
        Me.BindingNavigatorPositionItem2.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem2.Text = "0"
        Me.BindingNavigatorPositionItem2.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem2
        '
        Me.BindingNavigatorMoveNextItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem2.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem2.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem2.Name = "BindingNavigatorMoveNextItem2"
        Me.BindingNavigatorMoveNextItem2.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem2.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem2.Text = "Next Budget"
        '
        'BindingNavigatorMoveLastItem2
        '
        Me.BindingNavigatorMoveLastItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem2.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem2.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem2.Name = "BindingNavigatorMoveLastItem2"
        Me.BindingNavigatorMoveLastItem2.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem2.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem2.Text = "Goto Last Budget"
        '
        'BindingNavigatorSeparator6
        '
        Me.BindingNavigatorSeparator6.Name = "BindingNavigatorSeparator6"
        Me.BindingNavigatorSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "ToolStripButton12"
        Me.ToolStripButton12.ToolTipText = "Budget Forecaster"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Margin = New System.Windows.Forms.Padding(0, 1, 20, 2)
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "ToolStripButton10"
        Me.ToolStripButton10.ToolTipText = "Un-set ALL 'Enable Reporting' checkboxes "
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "ToolStripButton11"
        Me.ToolStripButton11.ToolTipText = "Set ALL 'Enable Reporting' checkboxes "
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Margin = New System.Windows.Forms.Padding(0, 1, 20, 2)
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton17.Text = "ToolStripButton17"
        Me.ToolStripButton17.ToolTipText = "Help"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton19.Text = "ToolStripButton19"
        Me.ToolStripButton19.ToolTipText = "Add Budget"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton18.Text = "ToolStripButton18"
        Me.ToolStripButton18.ToolTipText = "Delete Budget"
        '
        'BudgetDataGridView
        '
        Me.BudgetDataGridView.AllowUserToAddRows = False
        Me.BudgetDataGridView.AllowUserToDeleteRows = False
        Me.BudgetDataGridView.AutoGenerateColumns = False
        Me.BudgetDataGridView.BackgroundColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BudgetDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.BudgetDataGridView.ColumnHeadersHeight = 46
        Me.BudgetDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.budgetseq, Me.budgetdescription, Me.amount, Me.DataGridViewCheckBoxColumn1})
        Me.BudgetDataGridView.DataSource = Me.BudgetBindingSource
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BudgetDataGridView.DefaultCellStyle = DataGridViewCellStyle22
        Me.BudgetDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BudgetDataGridView.EnableHeadersVisualStyles = False
        Me.HelpProvider1.SetHelpKeyword(Me.BudgetDataGridView, "PFM_Help.chm::/budgets.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.BudgetDataGridView, System.Windows.Forms.HelpNavigator.Topic)
        Me.BudgetDataGridView.Location = New System.Drawing.Point(3, 33)
        Me.BudgetDataGridView.MultiSelect = False
        Me.BudgetDataGridView.Name = "BudgetDataGridView"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BudgetDataGridView.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.BudgetDataGridView.RowHeadersVisible = False
        Me.BudgetDataGridView.RowHeadersWidth = 25
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.White
        Me.BudgetDataGridView.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.BudgetDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HelpProvider1.SetShowHelp(Me.BudgetDataGridView, True)
        Me.BudgetDataGridView.Size = New System.Drawing.Size(761, 455)
        Me.BudgetDataGridView.TabIndex = 0
        '
        'budgetseq
        '
        Me.budgetseq.DataPropertyName = "seq"
        Me.budgetseq.HeaderText = "seq"
        Me.budgetseq.Name = "budgetseq"
        Me.budgetseq.Visible = False
        '
        'budgetdescription
        '
        Me.budgetdescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.budgetdescription.DataPropertyName = "description"
        Me.budgetdescription.HeaderText = "Budget Description"
        Me.budgetdescription.Name = "budgetdescription"
        Me.budgetdescription.ReadOnly = True
        '
        'amount
        '
        Me.amount.DataPropertyName = "amount"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle25.Format = "C2"
        DataGridViewCellStyle25.NullValue = "£0.00"
        Me.amount.DefaultCellStyle = DataGridViewCellStyle25
        Me.amount.HeaderText = "Annual Budget Value"
        Me.amount.MinimumWidth = 75
        Me.amount.Name = "amount"
        Me.amount.Width = 75
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "yesno"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Enable Reporting"
        Me.DataGridViewCheckBoxColumn1.MinimumWidth = 60
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.Width = 60
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ComboBox2)
        Me.TabPage4.Controls.Add(Me.CrystalReportViewer1)
        Me.TabPage4.ForeColor = System.Drawing.Color.Black
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(773, 497)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "  Reports  "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Account Summary", "Balance Plot", "Budget Comparison", "Budget Pie", "Budget Spend By Account", "Income vs Expenditure", "Payments", "Payments Due", "Transactions", "Transactions by Budget"})
        Me.ComboBox2.Location = New System.Drawing.Point(554, 7)
        Me.ComboBox2.Margin = New System.Windows.Forms.Padding(3, 3, 20, 3)
        Me.ComboBox2.MaxDropDownItems = 20
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(213, 21)
        Me.ComboBox2.Sorted = True
        Me.ComboBox2.TabIndex = 3
        Me.ComboBox2.Text = "Select Report"
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpProvider1.SetHelpKeyword(Me.CrystalReportViewer1, "PFM_Help.chm::/reports.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.CrystalReportViewer1, System.Windows.Forms.HelpNavigator.Topic)
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(3, 3)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.HelpProvider1.SetShowHelp(Me.CrystalReportViewer1, True)
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(767, 491)
        Me.CrystalReportViewer1.TabIndex = 4
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'SorderTableAdapter
        '
        Me.SorderTableAdapter.ClearBeforeFill = True
        '
        'DefaultCheckBox
        '
        Me.DefaultCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DefaultCheckBox.BackColor = System.Drawing.Color.White
        Me.DefaultCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DefaultCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", Me.AccountBindingSource, "default", True))
        Me.DefaultCheckBox.Location = New System.Drawing.Point(154, 88)
        Me.DefaultCheckBox.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DefaultCheckBox.Name = "DefaultCheckBox"
        Me.DefaultCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DefaultCheckBox.Size = New System.Drawing.Size(14, 14)
        Me.DefaultCheckBox.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.DefaultCheckBox, "Tick to make this account the default account.")
        Me.DefaultCheckBox.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.TableLayoutPanelLowest.SetColumnSpan(Me.Label4, 2)
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label4.Location = New System.Drawing.Point(3, 533)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 21)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Date"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label4, "Calendar")
        '
        'interestcheckbox
        '
        Me.interestcheckbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.interestcheckbox.BackColor = System.Drawing.Color.White
        Me.interestcheckbox.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.interestcheckbox.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", Me.AccountBindingSource, "interestonoff", True))
        Me.interestcheckbox.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.interestcheckbox, "PFM_Help.chm::/transactions.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.interestcheckbox, System.Windows.Forms.HelpNavigator.Topic)
        Me.interestcheckbox.Location = New System.Drawing.Point(156, 473)
        Me.interestcheckbox.Margin = New System.Windows.Forms.Padding(0)
        Me.interestcheckbox.Name = "interestcheckbox"
        Me.interestcheckbox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HelpProvider1.SetShowHelp(Me.interestcheckbox, True)
        Me.interestcheckbox.Size = New System.Drawing.Size(14, 14)
        Me.interestcheckbox.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.interestcheckbox, "Enable interest calculation")
        Me.interestcheckbox.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(3, 520)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Monthly Interest"
        Me.ToolTip1.SetToolTip(Me.Label5, "Monthly interest, double click for breakdown")
        Me.Label5.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.TextBox6, "PFM_Help.chm::/transactions.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.TextBox6, System.Windows.Forms.HelpNavigator.Topic)
        Me.TextBox6.Location = New System.Drawing.Point(111, 513)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.TextBox6, True)
        Me.TextBox6.Size = New System.Drawing.Size(59, 20)
        Me.TextBox6.TabIndex = 13
        Me.TextBox6.TabStop = False
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox6, "Monthly interest, double click for breakdown")
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(3, 497)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Interest %"
        Me.ToolTip1.SetToolTip(Me.Label6, "Interest rate")
        Me.Label6.Visible = False
        '
        'TableLayoutPanelLowest
        '
        Me.TableLayoutPanelLowest.ColumnCount = 3
        Me.TableLayoutPanelLowest.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanelLowest.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanelLowest.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelLowest.Controls.Add(Me.BindingNavigator1, 0, 2)
        Me.TableLayoutPanelLowest.Controls.Add(Me.TabControl1, 2, 1)
        Me.TableLayoutPanelLowest.Controls.Add(Me.ComboBox1, 0, 4)
        Me.TableLayoutPanelLowest.Controls.Add(BanknameLabel, 0, 3)
        Me.TableLayoutPanelLowest.Controls.Add(Me.Label4, 0, 24)
        Me.TableLayoutPanelLowest.Controls.Add(AccounttypeLabel, 0, 5)
        Me.TableLayoutPanelLowest.Controls.Add(Me.TypeComboBox, 0, 6)
        Me.TableLayoutPanelLowest.Controls.Add(Me.AccountnameTextBox, 0, 12)
        Me.TableLayoutPanelLowest.Controls.Add(AccountnameLabel, 0, 11)
        Me.TableLayoutPanelLowest.Controls.Add(Me.NotesTextBox, 0, 20)
        Me.TableLayoutPanelLowest.Controls.Add(NotesLabel, 0, 19)
        Me.TableLayoutPanelLowest.Controls.Add(Me.ContactnameTextBox, 0, 18)
        Me.TableLayoutPanelLowest.Controls.Add(ContactnameLabel, 0, 17)
        Me.TableLayoutPanelLowest.Controls.Add(PhoneLabel, 0, 15)
        Me.TableLayoutPanelLowest.Controls.Add(Me.SortcodeTextBox, 0, 10)
        Me.TableLayoutPanelLowest.Controls.Add(SortcodeLabel, 0, 9)
        Me.TableLayoutPanelLowest.Controls.Add(Me.AccountnumberTextBox, 0, 8)
        Me.TableLayoutPanelLowest.Controls.Add(AccountnumberLabel, 0, 7)
        Me.TableLayoutPanelLowest.Controls.Add(AddressLabel, 0, 13)
        Me.TableLayoutPanelLowest.Controls.Add(Me.AddressTextBox, 0, 14)
        Me.TableLayoutPanelLowest.Controls.Add(Me.PhoneTextBox, 0, 16)
        Me.TableLayoutPanelLowest.Controls.Add(Me.MenuStrip1, 0, 0)
        Me.TableLayoutPanelLowest.Controls.Add(Me.DefaultCheckBox, 1, 3)
        Me.TableLayoutPanelLowest.Controls.Add(InterestonoffLabel, 0, 21)
        Me.TableLayoutPanelLowest.Controls.Add(Me.interestcheckbox, 1, 21)
        Me.TableLayoutPanelLowest.Controls.Add(Me.InterestpercentTextBox, 1, 22)
        Me.TableLayoutPanelLowest.Controls.Add(Me.Label5, 0, 23)
        Me.TableLayoutPanelLowest.Controls.Add(Me.TextBox6, 1, 23)
        Me.TableLayoutPanelLowest.Controls.Add(Me.Label6, 0, 22)
        Me.TableLayoutPanelLowest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelLowest.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelLowest.Name = "TableLayoutPanelLowest"
        Me.TableLayoutPanelLowest.RowCount = 25
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanelLowest.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelLowest.Size = New System.Drawing.Size(956, 554)
        Me.TableLayoutPanelLowest.TabIndex = 2
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.LightBlue
        Me.TableLayoutPanelLowest.SetColumnSpan(Me.MenuStrip1, 3)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolsToolStripMenuItem, Me.DonateToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(956, 25)
        Me.MenuStrip1.TabIndex = 43
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.BackColor = System.Drawing.Color.LightBlue
        Me.EditToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddTransactionToolStripMenuItem, Me.CopyMoveTransactionToolStripMenuItem, Me.UndeleteTransactionsToolStripMenuItem})
        Me.EditToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 21)
        Me.EditToolStripMenuItem.Text = "&Edit"
        Me.EditToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'AddTransactionToolStripMenuItem
        '
        Me.AddTransactionToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.AddTransactionToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.AddTransactionToolStripMenuItem.Name = "AddTransactionToolStripMenuItem"
        Me.AddTransactionToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AddTransactionToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.AddTransactionToolStripMenuItem.Text = "Add Transaction"
        '
        'CopyMoveTransactionToolStripMenuItem
        '
        Me.CopyMoveTransactionToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.CopyMoveTransactionToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.CopyMoveTransactionToolStripMenuItem.Name = "CopyMoveTransactionToolStripMenuItem"
        Me.CopyMoveTransactionToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.CopyMoveTransactionToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.CopyMoveTransactionToolStripMenuItem.Text = "Copy / Move Transaction"
        '
        'UndeleteTransactionsToolStripMenuItem
        '
        Me.UndeleteTransactionsToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.UndeleteTransactionsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.UndeleteTransactionsToolStripMenuItem.Name = "UndeleteTransactionsToolStripMenuItem"
        Me.UndeleteTransactionsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.UndeleteTransactionsToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.UndeleteTransactionsToolStripMenuItem.Text = "Un-delete Transactions"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.BackColor = System.Drawing.Color.LightBlue
        Me.ToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckForDuePayemtsToolStripMenuItem, Me.ActionFuturePaymentsToolStripMenuItem, Me.BackupPFMDataToolStripMenuItem, Me.PeriodEndToolStripMenuItem, Me.ImportPreviousDatabaseToolStripMenuItem, Me.PreferencesToolStripMenuItem, Me.ToolStripSeparator1, Me.ReCalcAllBalancesToolStripMenuItem, Me.SaveAllToolStripMenuItem, Me.CompactDbToolStripMenuItem})
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(88, 21)
        Me.ToolStripMenuItem1.Text = "&Maintenance"
        Me.ToolStripMenuItem1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'CheckForDuePayemtsToolStripMenuItem
        '
        Me.CheckForDuePayemtsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.CheckForDuePayemtsToolStripMenuItem.Name = "CheckForDuePayemtsToolStripMenuItem"
        Me.CheckForDuePayemtsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.CheckForDuePayemtsToolStripMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.CheckForDuePayemtsToolStripMenuItem.Text = "Action due payments (All accounts)"
        '
        'ActionFuturePaymentsToolStripMenuItem
        '
        Me.ActionFuturePaymentsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ActionFuturePaymentsToolStripMenuItem.Name = "ActionFuturePaymentsToolStripMenuItem"
        Me.ActionFuturePaymentsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ActionFuturePaymentsToolStripMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.ActionFuturePaymentsToolStripMenuItem.Text = "Action future payments (Selectable accounts)"
        '
        'BackupPFMDataToolStripMenuItem
        '
        Me.BackupPFMDataToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.BackupPFMDataToolStripMenuItem.Name = "BackupPFMDataToolStripMenuItem"
        Me.BackupPFMDataToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.BackupPFMDataToolStripMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.BackupPFMDataToolStripMenuItem.Text = "Backup / Restore / Delete PFM database"
        '
        'PeriodEndToolStripMenuItem
        '
        Me.PeriodEndToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.PeriodEndToolStripMenuItem.Name = "PeriodEndToolStripMenuItem"
        Me.PeriodEndToolStripMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.PeriodEndToolStripMenuItem.Text = "Period End"
        '
        'ImportPreviousDatabaseToolStripMenuItem
        '
        Me.ImportPreviousDatabaseToolStripMenuItem.Name = "ImportPreviousDatabaseToolStripMenuItem"
        Me.ImportPreviousDatabaseToolStripMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.ImportPreviousDatabaseToolStripMenuItem.Text = "Import Previous PFM Database"
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        Me.PreferencesToolStripMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.PreferencesToolStripMenuItem.Text = "Preferences"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(348, 6)
        '
        'ReCalcAllBalancesToolStripMenuItem
        '
        Me.ReCalcAllBalancesToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ReCalcAllBalancesToolStripMenuItem.Name = "ReCalcAllBalancesToolStripMenuItem"
        Me.ReCalcAllBalancesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ReCalcAllBalancesToolStripMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.ReCalcAllBalancesToolStripMenuItem.Text = "Re-Calc All Balances"
        '
        'SaveAllToolStripMenuItem
        '
        Me.SaveAllToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SaveAllToolStripMenuItem.Name = "SaveAllToolStripMenuItem"
        Me.SaveAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.SaveAllToolStripMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.SaveAllToolStripMenuItem.Text = "Save All"
        '
        'CompactDbToolStripMenuItem
        '
        Me.CompactDbToolStripMenuItem.Name = "CompactDbToolStripMenuItem"
        Me.CompactDbToolStripMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.CompactDbToolStripMenuItem.Text = "Compact Db"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalculatorToolStripMenuItem, Me.CalendarToolStripMenuItem, Me.TipOfTheDayToolStripMenuItem})
        Me.ToolsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 21)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        Me.ToolsToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'CalculatorToolStripMenuItem
        '
        Me.CalculatorToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.CalculatorToolStripMenuItem.Name = "CalculatorToolStripMenuItem"
        Me.CalculatorToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.CalculatorToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CalculatorToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CalculatorToolStripMenuItem.Text = "Calculator"
        '
        'CalendarToolStripMenuItem
        '
        Me.CalendarToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.CalendarToolStripMenuItem.Name = "CalendarToolStripMenuItem"
        Me.CalendarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.CalendarToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CalendarToolStripMenuItem.Text = "Calendar"
        '
        'TipOfTheDayToolStripMenuItem
        '
        Me.TipOfTheDayToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.TipOfTheDayToolStripMenuItem.Name = "TipOfTheDayToolStripMenuItem"
        Me.TipOfTheDayToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.TipOfTheDayToolStripMenuItem.Text = "Tip of the Day"
        '
        'DonateToolStripMenuItem
        '
        Me.DonateToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.DonateToolStripMenuItem.AutoSize = False
        Me.DonateToolStripMenuItem.BackColor = System.Drawing.Color.LightBlue
        Me.DonateToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DonateToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.DonateToolStripMenuItem.Image = My.Resources.Resources.btn_donate_SM
        Me.DonateToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DonateToolStripMenuItem.Name = "DonateToolStripMenuItem"
        Me.DonateToolStripMenuItem.Size = New System.Drawing.Size(86, 25)
        Me.DonateToolStripMenuItem.Text = "Donate"
        Me.DonateToolStripMenuItem.ToolTipText = "Please help PFM development by making a small donation."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.HelpToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HelpToolStripMenuItem.Image = CType(resources.GetObject("HelpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Padding = New System.Windows.Forms.Padding(4, 0, 20, 0)
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(60, 21)
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.HelpToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm"
        '
        'PasswordBindingSource
        '
        Me.PasswordBindingSource.DataMember = "password"
        Me.PasswordBindingSource.DataSource = Me.Money_dataDataSet
        '
        'PasswordTableAdapter
        '
        Me.PasswordTableAdapter.ClearBeforeFill = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(956, 554)
        Me.Controls.Add(Me.TableLayoutPanelLowest)
        Me.HelpProvider1.SetHelpKeyword(Me, "PFM_Help.chm::/welcome.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(950, 588)
        Me.Name = "Form1"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PFM"
        CType(Me.TransactionsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Money_dataDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.Budget_transDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BudgetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BudgetBindingSource.Sort = "description"
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.Budget_transBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransactionsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.TransactionsBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TransactionsBindingNavigator.ResumeLayout(False)
        Me.TransactionsBindingNavigator.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.AccountBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.AccounttypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.SorderDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SorderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator2.ResumeLayout(False)
        Me.BindingNavigator2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.BudgetBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BudgetBindingNavigator.ResumeLayout(False)
        Me.BudgetBindingNavigator.PerformLayout()
        CType(Me.BudgetDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TableLayoutPanelLowest.ResumeLayout(False)
        Me.TableLayoutPanelLowest.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PasswordBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
