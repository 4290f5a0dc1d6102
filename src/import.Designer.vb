<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class import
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.ProgressBar1 = New SPB.SmoothProgressBar
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cleardb = New System.Windows.Forms.CheckBox
        Me.importaccounts = New System.Windows.Forms.CheckBox
        Me.importbudgets = New System.Windows.Forms.CheckBox
        Me.importbud_trans = New System.Windows.Forms.CheckBox
        Me.importpayments = New System.Windows.Forms.CheckBox
        Me.importtransactions = New System.Windows.Forms.CheckBox
        Me.balances = New System.Windows.Forms.CheckBox
        Me.savedb = New System.Windows.Forms.CheckBox
        Me.finished = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(227, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Start Import"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BarColor1 = System.Drawing.Color.Yellow
        Me.ProgressBar1.BarColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ProgressBar1.BarColorStyle = SPB.SmoothProgressBar.ColorStyle.TwoColors
        Me.ProgressBar1.Location = New System.Drawing.Point(239, 9)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(493, 15)
        Me.ProgressBar1.TabIndex = 1
        '
        'RichTextBox1
        '
        Me.RichTextBox1.HideSelection = False
        Me.RichTextBox1.Location = New System.Drawing.Point(239, 34)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(493, 291)
        Me.RichTextBox1.TabIndex = 2
        Me.RichTextBox1.Text = ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(6, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(227, 291)
        Me.Label1.TabIndex = 3
        '
        'cleardb
        '
        Me.cleardb.AutoCheck = False
        Me.cleardb.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cleardb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cleardb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cleardb.Location = New System.Drawing.Point(12, 83)
        Me.cleardb.Name = "cleardb"
        Me.cleardb.Size = New System.Drawing.Size(215, 19)
        Me.cleardb.TabIndex = 4
        Me.cleardb.TabStop = False
        Me.cleardb.Text = "Clear Current Db"
        Me.cleardb.UseVisualStyleBackColor = False
        '
        'importaccounts
        '
        Me.importaccounts.AutoCheck = False
        Me.importaccounts.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.importaccounts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.importaccounts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.importaccounts.Location = New System.Drawing.Point(12, 108)
        Me.importaccounts.Name = "importaccounts"
        Me.importaccounts.Size = New System.Drawing.Size(215, 19)
        Me.importaccounts.TabIndex = 5
        Me.importaccounts.TabStop = False
        Me.importaccounts.Text = "Import Accounts"
        Me.importaccounts.UseVisualStyleBackColor = False
        '
        'importbudgets
        '
        Me.importbudgets.AutoCheck = False
        Me.importbudgets.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.importbudgets.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.importbudgets.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.importbudgets.Location = New System.Drawing.Point(12, 133)
        Me.importbudgets.Name = "importbudgets"
        Me.importbudgets.Size = New System.Drawing.Size(215, 19)
        Me.importbudgets.TabIndex = 6
        Me.importbudgets.TabStop = False
        Me.importbudgets.Text = "Import Budgets"
        Me.importbudgets.UseVisualStyleBackColor = False
        '
        'importbud_trans
        '
        Me.importbud_trans.AutoCheck = False
        Me.importbud_trans.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.importbud_trans.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.importbud_trans.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.importbud_trans.Location = New System.Drawing.Point(12, 208)
        Me.importbud_trans.Name = "importbud_trans"
        Me.importbud_trans.Size = New System.Drawing.Size(215, 19)
        Me.importbud_trans.TabIndex = 7
        Me.importbud_trans.TabStop = False
        Me.importbud_trans.Text = "Import Budget Transactions"
        Me.importbud_trans.UseVisualStyleBackColor = False
        '
        'importpayments
        '
        Me.importpayments.AutoCheck = False
        Me.importpayments.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.importpayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.importpayments.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.importpayments.Location = New System.Drawing.Point(12, 158)
        Me.importpayments.Name = "importpayments"
        Me.importpayments.Size = New System.Drawing.Size(215, 19)
        Me.importpayments.TabIndex = 8
        Me.importpayments.TabStop = False
        Me.importpayments.Text = "Import Payments"
        Me.importpayments.UseVisualStyleBackColor = False
        '
        'importtransactions
        '
        Me.importtransactions.AutoCheck = False
        Me.importtransactions.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.importtransactions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.importtransactions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.importtransactions.Location = New System.Drawing.Point(12, 183)
        Me.importtransactions.Name = "importtransactions"
        Me.importtransactions.Size = New System.Drawing.Size(215, 19)
        Me.importtransactions.TabIndex = 9
        Me.importtransactions.TabStop = False
        Me.importtransactions.Text = "Import Transactions"
        Me.importtransactions.UseVisualStyleBackColor = False
        '
        'balances
        '
        Me.balances.AutoCheck = False
        Me.balances.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.balances.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.balances.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.balances.Location = New System.Drawing.Point(12, 233)
        Me.balances.Name = "balances"
        Me.balances.Size = New System.Drawing.Size(215, 19)
        Me.balances.TabIndex = 10
        Me.balances.TabStop = False
        Me.balances.Text = "Recalculate Balances"
        Me.balances.UseVisualStyleBackColor = False
        '
        'savedb
        '
        Me.savedb.AutoCheck = False
        Me.savedb.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.savedb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.savedb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.savedb.Location = New System.Drawing.Point(12, 258)
        Me.savedb.Name = "savedb"
        Me.savedb.Size = New System.Drawing.Size(215, 19)
        Me.savedb.TabIndex = 11
        Me.savedb.TabStop = False
        Me.savedb.Text = "Save Database"
        Me.savedb.UseVisualStyleBackColor = False
        '
        'finished
        '
        Me.finished.AutoCheck = False
        Me.finished.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.finished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.finished.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.finished.Location = New System.Drawing.Point(12, 283)
        Me.finished.Name = "finished"
        Me.finished.Size = New System.Drawing.Size(215, 19)
        Me.finished.TabIndex = 12
        Me.finished.TabStop = False
        Me.finished.Text = "Finished"
        Me.finished.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(12, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(175, 23)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Import status"
        '
        'import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(743, 333)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.finished)
        Me.Controls.Add(Me.savedb)
        Me.Controls.Add(Me.balances)
        Me.Controls.Add(Me.importtransactions)
        Me.Controls.Add(Me.importpayments)
        Me.Controls.Add(Me.importbud_trans)
        Me.Controls.Add(Me.importbudgets)
        Me.Controls.Add(Me.importaccounts)
        Me.Controls.Add(Me.cleardb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "import"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Import"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As SPB.SmoothProgressBar
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cleardb As System.Windows.Forms.CheckBox
    Friend WithEvents importaccounts As System.Windows.Forms.CheckBox
    Friend WithEvents importbudgets As System.Windows.Forms.CheckBox
    Friend WithEvents importbud_trans As System.Windows.Forms.CheckBox
    Friend WithEvents importpayments As System.Windows.Forms.CheckBox
    Friend WithEvents importtransactions As System.Windows.Forms.CheckBox
    Friend WithEvents balances As System.Windows.Forms.CheckBox
    Friend WithEvents savedb As System.Windows.Forms.CheckBox
    Friend WithEvents finished As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
