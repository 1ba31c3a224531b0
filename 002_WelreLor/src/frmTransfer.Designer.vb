<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransfer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransfer))
        Me.radPC3 = New System.Windows.Forms.RadioButton
        Me.radPC4 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radPC11 = New System.Windows.Forms.RadioButton
        Me.radPC10 = New System.Windows.Forms.RadioButton
        Me.radPC9 = New System.Windows.Forms.RadioButton
        Me.radPC8 = New System.Windows.Forms.RadioButton
        Me.radPC7 = New System.Windows.Forms.RadioButton
        Me.radPC6 = New System.Windows.Forms.RadioButton
        Me.radPC5 = New System.Windows.Forms.RadioButton
        Me.radPC2 = New System.Windows.Forms.RadioButton
        Me.radPC1 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblCharge = New System.Windows.Forms.Label
        Me.lblNote = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblPaid = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblFNB = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblPhotostat = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblPrint = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPC = New System.Windows.Forms.Label
        Me.lblDuration = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'radPC3
        '
        Me.radPC3.AutoSize = True
        Me.radPC3.Location = New System.Drawing.Point(32, 57)
        Me.radPC3.Name = "radPC3"
        Me.radPC3.Size = New System.Drawing.Size(54, 17)
        Me.radPC3.TabIndex = 3
        Me.radPC3.Text = "PC-03"
        Me.radPC3.UseVisualStyleBackColor = True
        '
        'radPC4
        '
        Me.radPC4.AutoSize = True
        Me.radPC4.Location = New System.Drawing.Point(136, 57)
        Me.radPC4.Name = "radPC4"
        Me.radPC4.Size = New System.Drawing.Size(54, 17)
        Me.radPC4.TabIndex = 4
        Me.radPC4.Text = "PC-04"
        Me.radPC4.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radPC11)
        Me.GroupBox1.Controls.Add(Me.radPC10)
        Me.GroupBox1.Controls.Add(Me.radPC9)
        Me.GroupBox1.Controls.Add(Me.radPC8)
        Me.GroupBox1.Controls.Add(Me.radPC7)
        Me.GroupBox1.Controls.Add(Me.radPC6)
        Me.GroupBox1.Controls.Add(Me.radPC5)
        Me.GroupBox1.Controls.Add(Me.radPC2)
        Me.GroupBox1.Controls.Add(Me.radPC1)
        Me.GroupBox1.Controls.Add(Me.radPC4)
        Me.GroupBox1.Controls.Add(Me.radPC3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox1.Location = New System.Drawing.Point(238, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(225, 193)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Transfer To"
        '
        'radPC11
        '
        Me.radPC11.AutoSize = True
        Me.radPC11.Location = New System.Drawing.Point(32, 149)
        Me.radPC11.Name = "radPC11"
        Me.radPC11.Size = New System.Drawing.Size(54, 17)
        Me.radPC11.TabIndex = 11
        Me.radPC11.Text = "PC-11"
        Me.radPC11.UseVisualStyleBackColor = True
        '
        'radPC10
        '
        Me.radPC10.AutoSize = True
        Me.radPC10.Location = New System.Drawing.Point(136, 126)
        Me.radPC10.Name = "radPC10"
        Me.radPC10.Size = New System.Drawing.Size(54, 17)
        Me.radPC10.TabIndex = 10
        Me.radPC10.Text = "PC-10"
        Me.radPC10.UseVisualStyleBackColor = True
        '
        'radPC9
        '
        Me.radPC9.AutoSize = True
        Me.radPC9.Location = New System.Drawing.Point(32, 126)
        Me.radPC9.Name = "radPC9"
        Me.radPC9.Size = New System.Drawing.Size(54, 17)
        Me.radPC9.TabIndex = 9
        Me.radPC9.Text = "PC-09"
        Me.radPC9.UseVisualStyleBackColor = True
        '
        'radPC8
        '
        Me.radPC8.AutoSize = True
        Me.radPC8.Location = New System.Drawing.Point(136, 103)
        Me.radPC8.Name = "radPC8"
        Me.radPC8.Size = New System.Drawing.Size(54, 17)
        Me.radPC8.TabIndex = 8
        Me.radPC8.Text = "PC-08"
        Me.radPC8.UseVisualStyleBackColor = True
        '
        'radPC7
        '
        Me.radPC7.AutoSize = True
        Me.radPC7.Location = New System.Drawing.Point(32, 103)
        Me.radPC7.Name = "radPC7"
        Me.radPC7.Size = New System.Drawing.Size(54, 17)
        Me.radPC7.TabIndex = 7
        Me.radPC7.Text = "PC-07"
        Me.radPC7.UseVisualStyleBackColor = True
        '
        'radPC6
        '
        Me.radPC6.AutoSize = True
        Me.radPC6.Location = New System.Drawing.Point(136, 80)
        Me.radPC6.Name = "radPC6"
        Me.radPC6.Size = New System.Drawing.Size(54, 17)
        Me.radPC6.TabIndex = 6
        Me.radPC6.Text = "PC-06"
        Me.radPC6.UseVisualStyleBackColor = True
        '
        'radPC5
        '
        Me.radPC5.AutoSize = True
        Me.radPC5.Location = New System.Drawing.Point(32, 80)
        Me.radPC5.Name = "radPC5"
        Me.radPC5.Size = New System.Drawing.Size(54, 17)
        Me.radPC5.TabIndex = 5
        Me.radPC5.Text = "PC-05"
        Me.radPC5.UseVisualStyleBackColor = True
        '
        'radPC2
        '
        Me.radPC2.AutoSize = True
        Me.radPC2.Location = New System.Drawing.Point(136, 34)
        Me.radPC2.Name = "radPC2"
        Me.radPC2.Size = New System.Drawing.Size(54, 17)
        Me.radPC2.TabIndex = 2
        Me.radPC2.Text = "PC-02"
        Me.radPC2.UseVisualStyleBackColor = True
        '
        'radPC1
        '
        Me.radPC1.AutoSize = True
        Me.radPC1.Location = New System.Drawing.Point(32, 34)
        Me.radPC1.Name = "radPC1"
        Me.radPC1.Size = New System.Drawing.Size(54, 17)
        Me.radPC1.TabIndex = 1
        Me.radPC1.Text = "PC-01"
        Me.radPC1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnClose)
        Me.GroupBox2.Controls.Add(Me.btnOK)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Location = New System.Drawing.Point(0, 193)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(463, 47)
        Me.GroupBox2.TabIndex = 91
        Me.GroupBox2.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(373, 18)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Cancel"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(292, 18)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.lblCharge)
        Me.GroupBox3.Controls.Add(Me.lblNote)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.lblPaid)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.lblFNB)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.lblPhotostat)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.lblPrint)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.lblPC)
        Me.GroupBox3.Controls.Add(Me.lblDuration)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(176, 193)
        Me.GroupBox3.TabIndex = 92
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Transfer From"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Charges:"
        '
        'lblCharge
        '
        Me.lblCharge.AutoSize = True
        Me.lblCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCharge.Location = New System.Drawing.Point(94, 55)
        Me.lblCharge.Name = "lblCharge"
        Me.lblCharge.Size = New System.Drawing.Size(16, 16)
        Me.lblCharge.TabIndex = 12
        Me.lblCharge.Text = "0"
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(12, 136)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(158, 46)
        Me.lblNote.TabIndex = 11
        Me.lblNote.Text = "Note"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Amt Paid:"
        '
        'lblPaid
        '
        Me.lblPaid.AutoSize = True
        Me.lblPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaid.Location = New System.Drawing.Point(94, 117)
        Me.lblPaid.Name = "lblPaid"
        Me.lblPaid.Size = New System.Drawing.Size(16, 16)
        Me.lblPaid.TabIndex = 9
        Me.lblPaid.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "FNB:"
        '
        'lblFNB
        '
        Me.lblFNB.AutoSize = True
        Me.lblFNB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFNB.Location = New System.Drawing.Point(94, 102)
        Me.lblFNB.Name = "lblFNB"
        Me.lblFNB.Size = New System.Drawing.Size(16, 16)
        Me.lblFNB.TabIndex = 7
        Me.lblFNB.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Photostat:"
        '
        'lblPhotostat
        '
        Me.lblPhotostat.AutoSize = True
        Me.lblPhotostat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhotostat.Location = New System.Drawing.Point(94, 87)
        Me.lblPhotostat.Name = "lblPhotostat"
        Me.lblPhotostat.Size = New System.Drawing.Size(16, 16)
        Me.lblPhotostat.TabIndex = 5
        Me.lblPhotostat.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Print:"
        '
        'lblPrint
        '
        Me.lblPrint.AutoSize = True
        Me.lblPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrint.Location = New System.Drawing.Point(94, 71)
        Me.lblPrint.Name = "lblPrint"
        Me.lblPrint.Size = New System.Drawing.Size(16, 16)
        Me.lblPrint.TabIndex = 3
        Me.lblPrint.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Duration (Min):"
        '
        'lblPC
        '
        Me.lblPC.AutoSize = True
        Me.lblPC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPC.Location = New System.Drawing.Point(12, 26)
        Me.lblPC.Name = "lblPC"
        Me.lblPC.Size = New System.Drawing.Size(41, 13)
        Me.lblPC.TabIndex = 1
        Me.lblPC.Text = "PC-00"
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuration.Location = New System.Drawing.Point(94, 39)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(16, 16)
        Me.lblDuration.TabIndex = 0
        Me.lblDuration.Text = "0"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(175, 60)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(61, 53)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'frmTransfer
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(463, 240)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transfer PC"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents radPC3 As System.Windows.Forms.RadioButton
    Friend WithEvents radPC4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblPC As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents radPC2 As System.Windows.Forms.RadioButton
    Friend WithEvents radPC1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPrint As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblFNB As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPhotostat As System.Windows.Forms.Label
    Friend WithEvents radPC5 As System.Windows.Forms.RadioButton
    Friend WithEvents radPC11 As System.Windows.Forms.RadioButton
    Friend WithEvents radPC10 As System.Windows.Forms.RadioButton
    Friend WithEvents radPC9 As System.Windows.Forms.RadioButton
    Friend WithEvents radPC8 As System.Windows.Forms.RadioButton
    Friend WithEvents radPC7 As System.Windows.Forms.RadioButton
    Friend WithEvents radPC6 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPaid As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblCharge As System.Windows.Forms.Label
End Class
