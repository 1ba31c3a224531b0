<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTools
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTools))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radLock = New System.Windows.Forms.RadioButton
        Me.radReset = New System.Windows.Forms.RadioButton
        Me.radPwd = New System.Windows.Forms.RadioButton
        Me.radReport = New System.Windows.Forms.RadioButton
        Me.radRate = New System.Windows.Forms.RadioButton
        Me.radIP = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radLock)
        Me.GroupBox1.Controls.Add(Me.radReset)
        Me.GroupBox1.Controls.Add(Me.radPwd)
        Me.GroupBox1.Controls.Add(Me.radReport)
        Me.GroupBox1.Controls.Add(Me.radRate)
        Me.GroupBox1.Controls.Add(Me.radIP)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(221, 287)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'radLock
        '
        Me.radLock.AutoSize = True
        Me.radLock.Location = New System.Drawing.Point(37, 194)
        Me.radLock.Name = "radLock"
        Me.radLock.Size = New System.Drawing.Size(129, 17)
        Me.radLock.TabIndex = 4
        Me.radLock.Text = "Lock while I'm away..."
        Me.radLock.UseVisualStyleBackColor = True
        '
        'radReset
        '
        Me.radReset.AutoSize = True
        Me.radReset.Location = New System.Drawing.Point(37, 233)
        Me.radReset.Name = "radReset"
        Me.radReset.Size = New System.Drawing.Size(79, 17)
        Me.radReset.TabIndex = 5
        Me.radReset.Text = "Reset Data"
        Me.radReset.UseVisualStyleBackColor = True
        '
        'radPwd
        '
        Me.radPwd.AutoSize = True
        Me.radPwd.Location = New System.Drawing.Point(37, 155)
        Me.radPwd.Name = "radPwd"
        Me.radPwd.Size = New System.Drawing.Size(111, 17)
        Me.radPwd.TabIndex = 3
        Me.radPwd.Text = "Change Password"
        Me.radPwd.UseVisualStyleBackColor = True
        '
        'radReport
        '
        Me.radReport.AutoSize = True
        Me.radReport.Location = New System.Drawing.Point(37, 116)
        Me.radReport.Name = "radReport"
        Me.radReport.Size = New System.Drawing.Size(62, 17)
        Me.radReport.TabIndex = 2
        Me.radReport.Text = "Reports"
        Me.radReport.UseVisualStyleBackColor = True
        '
        'radRate
        '
        Me.radRate.AutoSize = True
        Me.radRate.Location = New System.Drawing.Point(37, 77)
        Me.radRate.Name = "radRate"
        Me.radRate.Size = New System.Drawing.Size(48, 17)
        Me.radRate.TabIndex = 1
        Me.radRate.Text = "Rate"
        Me.radRate.UseVisualStyleBackColor = True
        '
        'radIP
        '
        Me.radIP.AutoSize = True
        Me.radIP.Checked = True
        Me.radIP.Location = New System.Drawing.Point(37, 38)
        Me.radIP.Name = "radIP"
        Me.radIP.Size = New System.Drawing.Size(100, 17)
        Me.radIP.TabIndex = 0
        Me.radIP.TabStop = True
        Me.radIP.Text = "IP Management"
        Me.radIP.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnOK)
        Me.GroupBox2.Controls.Add(Me.btnClose)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Location = New System.Drawing.Point(0, 287)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(221, 45)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(62, 16)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(143, 16)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmTools
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(221, 332)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTools"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Admin Tools"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents radIP As System.Windows.Forms.RadioButton
    Friend WithEvents radReport As System.Windows.Forms.RadioButton
    Friend WithEvents radRate As System.Windows.Forms.RadioButton
    Friend WithEvents radPwd As System.Windows.Forms.RadioButton
    Friend WithEvents radReset As System.Windows.Forms.RadioButton
    Friend WithEvents radLock As System.Windows.Forms.RadioButton
End Class
