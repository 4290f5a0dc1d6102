<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class periodend
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim BanknameLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(periodend))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.BanknameComboBox = New System.Windows.Forms.ComboBox
        Me.AccountBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Money_dataDataSet = New PFM.money_dataDataSet
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.AccountTableAdapter = New PFM.money_dataDataSetTableAdapters.accountTableAdapter
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        BanknameLabel = New System.Windows.Forms.Label
        CType(Me.AccountBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Money_dataDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BanknameLabel
        '
        BanknameLabel.AutoSize = True
        BanknameLabel.ForeColor = System.Drawing.Color.Black
        BanknameLabel.Location = New System.Drawing.Point(58, 242)
        BanknameLabel.Name = "BanknameLabel"
        BanknameLabel.Size = New System.Drawing.Size(68, 13)
        BanknameLabel.TabIndex = 4
        BanknameLabel.Text = "For Account:"
        BanknameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(72, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(292, 38)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "This action will delete all the checked account  transactions and create a new ope" & _
            "ning balance."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BanknameComboBox
        '
        Me.BanknameComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.BanknameComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BanknameComboBox.DataSource = Me.AccountBindingSource
        Me.BanknameComboBox.DisplayMember = "bankname"
        Me.BanknameComboBox.DropDownWidth = 160
        Me.BanknameComboBox.ForeColor = System.Drawing.Color.Black
        Me.BanknameComboBox.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.BanknameComboBox, "PFM_Help.chm::/Period End.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.BanknameComboBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.BanknameComboBox.Location = New System.Drawing.Point(129, 238)
        Me.BanknameComboBox.MaxDropDownItems = 12
        Me.BanknameComboBox.Name = "BanknameComboBox"
        Me.HelpProvider1.SetShowHelp(Me.BanknameComboBox, True)
        Me.BanknameComboBox.Size = New System.Drawing.Size(123, 21)
        Me.BanknameComboBox.TabIndex = 1
        Me.BanknameComboBox.ValueMember = "bankname"
        '
        'AccountBindingSource
        '
        Me.AccountBindingSource.DataMember = "account"
        Me.AccountBindingSource.DataSource = Me.Money_dataDataSet
        '
        'Money_dataDataSet
        '
        Me.Money_dataDataSet.DataSetName = "money_dataDataSet"
        Me.Money_dataDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(77, 262)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Leave blank to action all accounts"
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.Button1, "PFM_Help.chm::/Period End.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.Button1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Button1.Location = New System.Drawing.Point(111, 290)
        Me.Button1.Name = "Button1"
        Me.HelpProvider1.SetShowHelp(Me.Button1, True)
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Continue"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'AccountTableAdapter
        '
        Me.AccountTableAdapter.ClearBeforeFill = True
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(292, 38)
        Me.Label4.TabIndex = 8
        Me.Label4.Tag = ""
        Me.Label4.Text = "The proceedure usualy only takes place at the end of your financial period, i.e E" & _
            "nd of year."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(292, 59)
        Me.Label5.TabIndex = 9
        Me.Label5.Tag = ""
        Me.Label5.Text = "You should run the 'Budget Forecaster' option prior to running 'Period End' as t" & _
            "he forecaster utilises the transactions you are about to delete!"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(12, 320)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(279, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 177)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(292, 52)
        Me.Label7.TabIndex = 11
        Me.Label7.Tag = ""
        Me.Label7.Text = "When completed, as long as you have not closed the application, you can use the un" & _
            "-delete feature to undo period end?"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(275, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm"
        '
        'periodend
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(303, 321)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(BanknameLabel)
        Me.Controls.Add(Me.BanknameComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "periodend"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Period End"
        Me.TopMost = True
        CType(Me.AccountBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Money_dataDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BanknameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Money_dataDataSet As PFM.money_dataDataSet
    Friend WithEvents AccountBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents AccountTableAdapter As PFM.money_dataDataSetTableAdapters.accountTableAdapter
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
