<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportList))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.radPCUsage = New System.Windows.Forms.RadioButton
        Me.radAsset = New System.Windows.Forms.RadioButton
        Me.radBill = New System.Windows.Forms.RadioButton
        Me.radIncome = New System.Windows.Forms.RadioButton
        Me.radCollection = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Controls.Add(Me.btnOK)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 233)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(290, 41)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(193, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(102, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.radPCUsage)
        Me.GroupBox2.Controls.Add(Me.radAsset)
        Me.GroupBox2.Controls.Add(Me.radBill)
        Me.GroupBox2.Controls.Add(Me.radIncome)
        Me.GroupBox2.Controls.Add(Me.radCollection)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(290, 233)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(153, 52)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'radPCUsage
        '
        Me.radPCUsage.AutoSize = True
        Me.radPCUsage.Checked = True
        Me.radPCUsage.Location = New System.Drawing.Point(42, 50)
        Me.radPCUsage.Name = "radPCUsage"
        Me.radPCUsage.Size = New System.Drawing.Size(73, 17)
        Me.radPCUsage.TabIndex = 1
        Me.radPCUsage.TabStop = True
        Me.radPCUsage.Text = "PC Usage"
        Me.radPCUsage.UseVisualStyleBackColor = True
        '
        'radAsset
        '
        Me.radAsset.AutoSize = True
        Me.radAsset.Location = New System.Drawing.Point(42, 158)
        Me.radAsset.Name = "radAsset"
        Me.radAsset.Size = New System.Drawing.Size(51, 17)
        Me.radAsset.TabIndex = 4
        Me.radAsset.Text = "Asset"
        Me.radAsset.UseVisualStyleBackColor = True
        '
        'radBill
        '
        Me.radBill.AutoSize = True
        Me.radBill.Location = New System.Drawing.Point(42, 122)
        Me.radBill.Name = "radBill"
        Me.radBill.Size = New System.Drawing.Size(98, 17)
        Me.radBill.TabIndex = 3
        Me.radBill.Text = "Billing/Expense"
        Me.radBill.UseVisualStyleBackColor = True
        '
        'radIncome
        '
        Me.radIncome.AutoSize = True
        Me.radIncome.Location = New System.Drawing.Point(42, 194)
        Me.radIncome.Name = "radIncome"
        Me.radIncome.Size = New System.Drawing.Size(60, 17)
        Me.radIncome.TabIndex = 5
        Me.radIncome.Text = "Income"
        Me.radIncome.UseVisualStyleBackColor = True
        Me.radIncome.Visible = False
        '
        'radCollection
        '
        Me.radCollection.AutoSize = True
        Me.radCollection.Location = New System.Drawing.Point(42, 86)
        Me.radCollection.Name = "radCollection"
        Me.radCollection.Size = New System.Drawing.Size(71, 17)
        Me.radCollection.TabIndex = 2
        Me.radCollection.Text = "Collection"
        Me.radCollection.UseVisualStyleBackColor = True
        '
        'frmReportList
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 274)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reports"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents radCollection As System.Windows.Forms.RadioButton
    Friend WithEvents radIncome As System.Windows.Forms.RadioButton
    Friend WithEvents radBill As System.Windows.Forms.RadioButton
    Friend WithEvents radAsset As System.Windows.Forms.RadioButton
    Friend WithEvents radPCUsage As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
