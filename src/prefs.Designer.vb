<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class prefs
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
        Dim PasswordOnLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(prefs))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label43 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.PasswordONCheckBox = New System.Windows.Forms.CheckBox
        Me.lblProgessbar = New System.Windows.Forms.Label
        Me.SmoothProgressBar1 = New SPB.SmoothProgressBar
        PasswordOnLabel = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PasswordOnLabel
        '
        PasswordOnLabel.Location = New System.Drawing.Point(7, 82)
        PasswordOnLabel.Name = "PasswordOnLabel"
        PasswordOnLabel.Size = New System.Drawing.Size(66, 53)
        PasswordOnLabel.TabIndex = 38
        PasswordOnLabel.Text = "Password Protect PFM"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Button2
        '
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.Button2, "PFM_Help.chm::/preferences.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.Button2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Button2.Location = New System.Drawing.Point(436, 12)
        Me.Button2.Name = "Button2"
        Me.HelpProvider1.SetShowHelp(Me.Button2, True)
        Me.Button2.Size = New System.Drawing.Size(57, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Change"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Backup Path"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.TextBox2, "PFM_Help.chm::/preferences.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.TextBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.TextBox2.Location = New System.Drawing.Point(76, 14)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.TextBox2, True)
        Me.TextBox2.Size = New System.Drawing.Size(354, 20)
        Me.TextBox2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TextBox2, "Path to location of PFM data backups.")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 9000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(477, 194)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Help")
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(277, 136)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(51, 23)
        Me.Button1.TabIndex = 41
        Me.Button1.Text = "Set"
        Me.ToolTip1.SetToolTip(Me.Button1, "Set Password")
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(177, 140)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(53, 17)
        Me.CheckBox5.TabIndex = 48
        Me.CheckBox5.Text = "Show"
        Me.ToolTip1.SetToolTip(Me.CheckBox5, "Display password")
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Checked = My.MySettings.Default.movecopysufix
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "movecopysufix", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox7.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.CheckBox7, "PFM_Help.chm::/preferences.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.CheckBox7, System.Windows.Forms.HelpNavigator.Topic)
        Me.CheckBox7.Location = New System.Drawing.Point(371, 139)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HelpProvider1.SetShowHelp(Me.CheckBox7, True)
        Me.CheckBox7.Size = New System.Drawing.Size(122, 17)
        Me.CheckBox7.TabIndex = 50
        Me.CheckBox7.Text = "Mark moved/copied"
        Me.ToolTip1.SetToolTip(Me.CheckBox7, "Add the text (moved/copied from account) to moved or copied transactions")
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Checked = My.MySettings.Default.paymentsufix
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "paymentsufix", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox6.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.CheckBox6, "PFM_Help.chm::/preferences.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.CheckBox6, System.Windows.Forms.HelpNavigator.Topic)
        Me.CheckBox6.Location = New System.Drawing.Point(339, 120)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HelpProvider1.SetShowHelp(Me.CheckBox6, True)
        Me.CheckBox6.Size = New System.Drawing.Size(154, 17)
        Me.CheckBox6.TabIndex = 49
        Me.CheckBox6.Text = "Mark Payment transactions"
        Me.ToolTip1.SetToolTip(Me.CheckBox6, "Add the text (payment) to payment transactions")
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = My.MySettings.Default.WarnTBA
        Me.CheckBox4.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "WarnTBA", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox4.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.CheckBox4, "PFM_Help.chm::/preferences.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.CheckBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.CheckBox4.Location = New System.Drawing.Point(403, 101)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HelpProvider1.SetShowHelp(Me.CheckBox4, True)
        Me.CheckBox4.Size = New System.Drawing.Size(90, 17)
        Me.CheckBox4.TabIndex = 37
        Me.CheckBox4.Text = "TBA Warning"
        Me.ToolTip1.SetToolTip(Me.CheckBox4, "Transaction budget allocation warn if un-allocated")
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = My.MySettings.Default.TipOfTheDay
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "TipOfTheDay", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox3.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.CheckBox3, "PFM_Help.chm::/preferences.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.CheckBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.CheckBox3.Location = New System.Drawing.Point(400, 82)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HelpProvider1.SetShowHelp(Me.CheckBox3, True)
        Me.CheckBox3.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox3.TabIndex = 31
        Me.CheckBox3.Text = "Tip of the Day"
        Me.ToolTip1.SetToolTip(Me.CheckBox3, "Enable Tip of the Day when PFM  starts.")
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = My.MySettings.Default.AlternatingRows
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AlternatingRows", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.CheckBox2, "PFM_Help.chm::/preferences.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.CheckBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.CheckBox2.Location = New System.Drawing.Point(354, 63)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HelpProvider1.SetShowHelp(Me.CheckBox2, True)
        Me.CheckBox2.Size = New System.Drawing.Size(139, 17)
        Me.CheckBox2.TabIndex = 28
        Me.CheckBox2.Text = "Alternating Row Colours"
        Me.ToolTip1.SetToolTip(Me.CheckBox2, "Enable Transactions Alternating Row Colours")
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = My.MySettings.Default.AutoPayments
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AutoPayments", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.CheckBox1, "PFM_Help.chm::/preferences.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.CheckBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.CheckBox1.Location = New System.Drawing.Point(322, 44)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HelpProvider1.SetShowHelp(Me.CheckBox1, True)
        Me.CheckBox1.Size = New System.Drawing.Size(171, 17)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "Automaticaly  Action Payments"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "Automaticaly actions any due payments when PFM loads, based on your computers dat" & _
                "e.  (Payment due date check is run on all acounts.)")
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Checked = My.MySettings.Default.RedDebits
        Me.CheckBox8.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "RedDebits", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox8.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpKeyword(Me.CheckBox8, "PFM_Help.chm::/preferences.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.CheckBox8, System.Windows.Forms.HelpNavigator.Topic)
        Me.CheckBox8.Location = New System.Drawing.Point(361, 158)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HelpProvider1.SetShowHelp(Me.CheckBox8, True)
        Me.CheckBox8.Size = New System.Drawing.Size(132, 17)
        Me.CheckBox8.TabIndex = 51
        Me.CheckBox8.Text = "Red debit transactions"
        Me.ToolTip1.SetToolTip(Me.CheckBox8, "Display debit tansactions in  colour red")
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.ForeColor = System.Drawing.Color.Black
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"DDMMYYYY", "MMDDYYYY"})
        Me.ComboBox1.Location = New System.Drawing.Point(76, 41)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(103, 21)
        Me.ComboBox1.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Date Format"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.ForeColor = System.Drawing.Color.Blue
        Me.LinkLabel2.Location = New System.Drawing.Point(12, 175)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(46, 13)
        Me.LinkLabel2.TabIndex = 36
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Website"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.ForeColor = System.Drawing.Color.Blue
        Me.LinkLabel1.Location = New System.Drawing.Point(12, 197)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(108, 13)
        Me.LinkLabel1.TabIndex = 35
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "author@mail.example"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(351, 197)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(42, 13)
        Me.Label43.TabIndex = 34
        Me.Label43.Text = "Version"
        '
        'TextBox1
        '
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(176, 81)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(152, 20)
        Me.TextBox1.TabIndex = 39
        Me.TextBox1.UseSystemPasswordChar = True
        Me.TextBox1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(82, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Confirm Password"
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(120, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Password"
        Me.Label4.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(176, 114)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(152, 20)
        Me.TextBox3.TabIndex = 40
        Me.TextBox3.UseSystemPasswordChar = True
        Me.TextBox3.Visible = False
        '
        'PasswordONCheckBox
        '
        Me.PasswordONCheckBox.Location = New System.Drawing.Point(76, 78)
        Me.PasswordONCheckBox.Name = "PasswordONCheckBox"
        Me.PasswordONCheckBox.Size = New System.Drawing.Size(19, 24)
        Me.PasswordONCheckBox.TabIndex = 44
        '
        'lblProgessbar
        '
        Me.lblProgessbar.ForeColor = System.Drawing.Color.Black
        Me.lblProgessbar.Location = New System.Drawing.Point(194, 59)
        Me.lblProgessbar.Name = "lblProgessbar"
        Me.lblProgessbar.Size = New System.Drawing.Size(115, 18)
        Me.lblProgessbar.TabIndex = 46
        Me.lblProgessbar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmoothProgressBar1
        '
        Me.SmoothProgressBar1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SmoothProgressBar1.BarColor1 = System.Drawing.Color.Red
        Me.SmoothProgressBar1.BarColor2 = System.Drawing.Color.Lime
        Me.SmoothProgressBar1.BarColorStyle = SPB.SmoothProgressBar.ColorStyle.Linear
        Me.SmoothProgressBar1.Location = New System.Drawing.Point(178, 102)
        Me.SmoothProgressBar1.Maximum = 20
        Me.SmoothProgressBar1.Name = "SmoothProgressBar1"
        Me.SmoothProgressBar1.Size = New System.Drawing.Size(150, 10)
        Me.SmoothProgressBar1.TabIndex = 47
        '
        'prefs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(507, 217)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.SmoothProgressBar1)
        Me.Controls.Add(Me.lblProgessbar)
        Me.Controls.Add(Me.PasswordONCheckBox)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(PasswordOnLabel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "prefs"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Preferences"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PasswordONCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents lblProgessbar As System.Windows.Forms.Label
    Friend WithEvents SmoothProgressBar1 As SPB.SmoothProgressBar
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
End Class
