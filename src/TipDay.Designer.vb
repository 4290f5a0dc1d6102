<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TipDay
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TipDay))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.NextTip = New System.Windows.Forms.Button()
        Me.PreviousTip = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MessageTextBox = New System.Windows.Forms.TextBox()
        Me.MotdBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Money_dataDataSet = New PFM.money_dataDataSet()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MotdTableAdapter = New PFM.money_dataDataSetTableAdapters.motdTableAdapter()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.MotdBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Money_dataDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.NextTip, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PreviousTip, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(346, 191)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(167, 32)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'NextTip
        '
        Me.NextTip.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NextTip.BackColor = System.Drawing.SystemColors.Control
        Me.NextTip.ForeColor = System.Drawing.Color.Black
        Me.NextTip.Location = New System.Drawing.Point(4, 4)
        Me.NextTip.Name = "NextTip"
        Me.NextTip.Size = New System.Drawing.Size(74, 23)
        Me.NextTip.TabIndex = 0
        Me.NextTip.Text = "&Next Tip"
        Me.NextTip.UseVisualStyleBackColor = False
        '
        'PreviousTip
        '
        Me.PreviousTip.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PreviousTip.BackColor = System.Drawing.SystemColors.Control
        Me.PreviousTip.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.PreviousTip.ForeColor = System.Drawing.Color.Black
        Me.PreviousTip.Location = New System.Drawing.Point(88, 4)
        Me.PreviousTip.Name = "PreviousTip"
        Me.PreviousTip.Size = New System.Drawing.Size(74, 23)
        Me.PreviousTip.TabIndex = 1
        Me.PreviousTip.Text = "&Previous Tip"
        Me.PreviousTip.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = Global.PFM.My.MySettings.Default.TipOfTheDay
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.PFM.My.MySettings.Default, "TipOfTheDay", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(15, 201)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(122, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "Show tips on startup"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.MessageTextBox)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.ForeColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(502, 177)
        Me.Panel1.TabIndex = 2
        '
        'MessageTextBox
        '
        Me.MessageTextBox.BackColor = System.Drawing.Color.White
        Me.MessageTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MessageTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MotdBindingSource, "message", True))
        Me.MessageTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageTextBox.ForeColor = System.Drawing.Color.MediumBlue
        Me.MessageTextBox.Location = New System.Drawing.Point(28, 78)
        Me.MessageTextBox.Multiline = True
        Me.MessageTextBox.Name = "MessageTextBox"
        Me.MessageTextBox.ReadOnly = True
        Me.MessageTextBox.Size = New System.Drawing.Size(457, 83)
        Me.MessageTextBox.TabIndex = 3
        Me.MessageTextBox.TabStop = False
        '
        'MotdBindingSource
        '
        Me.MotdBindingSource.DataMember = "motd"
        Me.MotdBindingSource.DataSource = Me.Money_dataDataSet
        '
        'Money_dataDataSet
        '
        Me.Money_dataDataSet.DataSetName = "money_dataDataSet"
        Me.Money_dataDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(82, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Did you know..."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(28, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 47)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'MotdTableAdapter
        '
        Me.MotdTableAdapter.ClearBeforeFill = True
        '
        'TipDay
        '
        Me.AcceptButton = Me.NextTip
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.CancelButton = Me.PreviousTip
        Me.ClientSize = New System.Drawing.Size(526, 225)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TipDay"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tip Of The Day"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.MotdBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Money_dataDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents NextTip As System.Windows.Forms.Button
    Friend WithEvents PreviousTip As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Money_dataDataSet As PFM.money_dataDataSet
    Friend WithEvents MotdBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MotdTableAdapter As PFM.money_dataDataSetTableAdapters.motdTableAdapter
    Friend WithEvents MessageTextBox As System.Windows.Forms.TextBox
End Class
