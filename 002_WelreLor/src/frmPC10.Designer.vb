<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPC10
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPC10))
        Me.lblID = New System.Windows.Forms.Label
        Me.tmStart = New System.Windows.Forms.Timer(Me.components)
        Me.txtCharge = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTraCharge = New System.Windows.Forms.TextBox
        Me.txtDuration = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPaid = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tmEnd = New System.Windows.Forms.Timer(Me.components)
        Me.btnRestart = New System.Windows.Forms.Button
        Me.btnUnlock = New System.Windows.Forms.Button
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnLock = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnLogoff = New System.Windows.Forms.Button
        Me.btnWarn = New System.Windows.Forms.Button
        Me.dtpPrepaid = New System.Windows.Forms.DateTimePicker
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.lblStop = New System.Windows.Forms.Label
        Me.lblStart = New System.Windows.Forms.Label
        Me.btnStop = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkToStop = New System.Windows.Forms.CheckBox
        Me.txtFNB = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblIP = New System.Windows.Forms.Label
        Me.txtPhotostat = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnShutdown = New System.Windows.Forms.Button
        Me.txtPrint = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnUnblock = New System.Windows.Forms.Button
        Me.btnBlock = New System.Windows.Forms.Button
        Me.btnTransfer = New System.Windows.Forms.Button
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(382, 0)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(18, 13)
        Me.lblID.TabIndex = 12
        Me.lblID.Text = "ID"
        Me.lblID.Visible = False
        '
        'tmStart
        '
        Me.tmStart.Interval = 1000
        '
        'txtCharge
        '
        Me.txtCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharge.Location = New System.Drawing.Point(106, 53)
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.ReadOnly = True
        Me.txtCharge.Size = New System.Drawing.Size(72, 22)
        Me.txtCharge.TabIndex = 3
        Me.txtCharge.Text = "0"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtTraCharge)
        Me.GroupBox4.Controls.Add(Me.txtCharge)
        Me.GroupBox4.Controls.Add(Me.txtDuration)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Location = New System.Drawing.Point(250, 57)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(206, 123)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "PC Usage"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(27, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Transfer (Min)"
        '
        'txtTraCharge
        '
        Me.txtTraCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTraCharge.Location = New System.Drawing.Point(106, 81)
        Me.txtTraCharge.Name = "txtTraCharge"
        Me.txtTraCharge.ReadOnly = True
        Me.txtTraCharge.Size = New System.Drawing.Size(71, 22)
        Me.txtTraCharge.TabIndex = 8
        Me.txtTraCharge.Text = "0"
        '
        'txtDuration
        '
        Me.txtDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDuration.Location = New System.Drawing.Point(106, 25)
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.ReadOnly = True
        Me.txtDuration.Size = New System.Drawing.Size(72, 22)
        Me.txtDuration.TabIndex = 2
        Me.txtDuration.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Charges"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Duration (Min)"
        '
        'txtPaid
        '
        Me.txtPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaid.Location = New System.Drawing.Point(112, 19)
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.Size = New System.Drawing.Size(94, 22)
        Me.txtPaid.TabIndex = 4
        Me.txtPaid.Text = "0"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtPaid)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 236)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(237, 58)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Payment"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Amt Paid"
        '
        'tmEnd
        '
        Me.tmEnd.Interval = 1000
        '
        'btnRestart
        '
        Me.btnRestart.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnRestart.Image = CType(resources.GetObject("btnRestart.Image"), System.Drawing.Image)
        Me.btnRestart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRestart.Location = New System.Drawing.Point(3, 160)
        Me.btnRestart.Name = "btnRestart"
        Me.btnRestart.Size = New System.Drawing.Size(106, 36)
        Me.btnRestart.TabIndex = 4
        Me.btnRestart.Text = "Restart"
        Me.btnRestart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRestart.UseVisualStyleBackColor = True
        '
        'btnUnlock
        '
        Me.btnUnlock.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnUnlock.Image = CType(resources.GetObject("btnUnlock.Image"), System.Drawing.Image)
        Me.btnUnlock.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUnlock.Location = New System.Drawing.Point(3, 52)
        Me.btnUnlock.Name = "btnUnlock"
        Me.btnUnlock.Size = New System.Drawing.Size(106, 36)
        Me.btnUnlock.TabIndex = 1
        Me.btnUnlock.Text = "Unlock"
        Me.btnUnlock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUnlock.UseVisualStyleBackColor = True
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(42, 27)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(309, 20)
        Me.txtNote.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Note"
        '
        'btnLock
        '
        Me.btnLock.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnLock.Image = CType(resources.GetObject("btnLock.Image"), System.Drawing.Image)
        Me.btnLock.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLock.Location = New System.Drawing.Point(3, 16)
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Size = New System.Drawing.Size(106, 36)
        Me.btnLock.TabIndex = 0
        Me.btnLock.Text = "Lock"
        Me.btnLock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLock.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtNote)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.btnClose)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Location = New System.Drawing.Point(112, 304)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(461, 75)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(357, 16)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(101, 56)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnLogoff
        '
        Me.btnLogoff.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnLogoff.Image = CType(resources.GetObject("btnLogoff.Image"), System.Drawing.Image)
        Me.btnLogoff.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLogoff.Location = New System.Drawing.Point(3, 124)
        Me.btnLogoff.Name = "btnLogoff"
        Me.btnLogoff.Size = New System.Drawing.Size(106, 36)
        Me.btnLogoff.TabIndex = 3
        Me.btnLogoff.Text = "Logoff"
        Me.btnLogoff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLogoff.UseVisualStyleBackColor = True
        '
        'btnWarn
        '
        Me.btnWarn.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnWarn.Image = CType(resources.GetObject("btnWarn.Image"), System.Drawing.Image)
        Me.btnWarn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWarn.Location = New System.Drawing.Point(3, 88)
        Me.btnWarn.Name = "btnWarn"
        Me.btnWarn.Size = New System.Drawing.Size(106, 36)
        Me.btnWarn.TabIndex = 2
        Me.btnWarn.Text = "Warn"
        Me.btnWarn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnWarn.UseVisualStyleBackColor = True
        '
        'dtpPrepaid
        '
        Me.dtpPrepaid.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpPrepaid.Location = New System.Drawing.Point(112, 22)
        Me.dtpPrepaid.Name = "dtpPrepaid"
        Me.dtpPrepaid.ShowUpDown = True
        Me.dtpPrepaid.Size = New System.Drawing.Size(103, 20)
        Me.dtpPrepaid.TabIndex = 6
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.lblStop)
        Me.GroupBox8.Controls.Add(Me.lblStart)
        Me.GroupBox8.Controls.Add(Me.btnStop)
        Me.GroupBox8.Controls.Add(Me.btnStart)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 57)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(237, 109)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        '
        'lblStop
        '
        Me.lblStop.AutoSize = True
        Me.lblStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStop.Location = New System.Drawing.Point(153, 71)
        Me.lblStop.Name = "lblStop"
        Me.lblStop.Size = New System.Drawing.Size(62, 20)
        Me.lblStop.TabIndex = 11
        Me.lblStop.Text = "0:00:00"
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStart.Location = New System.Drawing.Point(153, 24)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(62, 20)
        Me.lblStart.TabIndex = 10
        Me.lblStart.Text = "0:00:00"
        '
        'btnStop
        '
        Me.btnStop.Image = CType(resources.GetObject("btnStop.Image"), System.Drawing.Image)
        Me.btnStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.Location = New System.Drawing.Point(16, 59)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(126, 44)
        Me.btnStop.TabIndex = 9
        Me.btnStop.Text = "Stop"
        Me.btnStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStart.Location = New System.Drawing.Point(16, 12)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(126, 44)
        Me.btnStart.TabIndex = 8
        Me.btnStart.Text = "Start"
        Me.btnStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.dtpPrepaid)
        Me.GroupBox6.Controls.Add(Me.chkToStop)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 172)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(237, 58)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Schedule"
        '
        'chkToStop
        '
        Me.chkToStop.AutoSize = True
        Me.chkToStop.Location = New System.Drawing.Point(29, 24)
        Me.chkToStop.Name = "chkToStop"
        Me.chkToStop.Size = New System.Drawing.Size(77, 17)
        Me.chkToStop.TabIndex = 5
        Me.chkToStop.Text = "To Stop At"
        Me.chkToStop.UseVisualStyleBackColor = True
        '
        'txtFNB
        '
        Me.txtFNB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFNB.Location = New System.Drawing.Point(106, 75)
        Me.txtFNB.Name = "txtFNB"
        Me.txtFNB.Size = New System.Drawing.Size(71, 22)
        Me.txtFNB.TabIndex = 8
        Me.txtFNB.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(27, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "F&&B"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblID)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.lblIP)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(455, 35)
        Me.Panel1.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label8.Location = New System.Drawing.Point(9, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Client IP No :"
        '
        'lblIP
        '
        Me.lblIP.AutoSize = True
        Me.lblIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIP.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblIP.Location = New System.Drawing.Point(77, 9)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(75, 13)
        Me.lblIP.TabIndex = 10
        Me.lblIP.Text = "192.168.0.0"
        '
        'txtPhotostat
        '
        Me.txtPhotostat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhotostat.Location = New System.Drawing.Point(106, 47)
        Me.txtPhotostat.Name = "txtPhotostat"
        Me.txtPhotostat.Size = New System.Drawing.Size(71, 22)
        Me.txtPhotostat.TabIndex = 6
        Me.txtPhotostat.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Print"
        '
        'btnShutdown
        '
        Me.btnShutdown.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnShutdown.Image = CType(resources.GetObject("btnShutdown.Image"), System.Drawing.Image)
        Me.btnShutdown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShutdown.Location = New System.Drawing.Point(3, 196)
        Me.btnShutdown.Name = "btnShutdown"
        Me.btnShutdown.Size = New System.Drawing.Size(106, 36)
        Me.btnShutdown.TabIndex = 5
        Me.btnShutdown.Text = "Shutdown"
        Me.btnShutdown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShutdown.UseVisualStyleBackColor = True
        '
        'txtPrint
        '
        Me.txtPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrint.Location = New System.Drawing.Point(106, 19)
        Me.txtPrint.Name = "txtPrint"
        Me.txtPrint.Size = New System.Drawing.Size(71, 22)
        Me.txtPrint.TabIndex = 4
        Me.txtPrint.Text = "0"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtFNB)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.txtPhotostat)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.txtPrint)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Location = New System.Drawing.Point(251, 189)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(205, 105)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Other Charges"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Photostat"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Controls.Add(Me.GroupBox8)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(112, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(461, 379)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnUpdate)
        Me.GroupBox1.Controls.Add(Me.btnUnblock)
        Me.GroupBox1.Controls.Add(Me.btnBlock)
        Me.GroupBox1.Controls.Add(Me.btnTransfer)
        Me.GroupBox1.Controls.Add(Me.btnShutdown)
        Me.GroupBox1.Controls.Add(Me.btnRestart)
        Me.GroupBox1.Controls.Add(Me.btnLogoff)
        Me.GroupBox1.Controls.Add(Me.btnWarn)
        Me.GroupBox1.Controls.Add(Me.btnUnlock)
        Me.GroupBox1.Controls.Add(Me.btnLock)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(112, 379)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Remote Action"
        '
        'btnUpdate
        '
        Me.btnUpdate.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Image)
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.Location = New System.Drawing.Point(3, 340)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(106, 36)
        Me.btnUpdate.TabIndex = 14
        Me.btnUpdate.Text = "Update Client"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnUnblock
        '
        Me.btnUnblock.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnUnblock.Image = CType(resources.GetObject("btnUnblock.Image"), System.Drawing.Image)
        Me.btnUnblock.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUnblock.Location = New System.Drawing.Point(3, 304)
        Me.btnUnblock.Name = "btnUnblock"
        Me.btnUnblock.Size = New System.Drawing.Size(106, 36)
        Me.btnUnblock.TabIndex = 13
        Me.btnUnblock.Text = "Unblock Prog"
        Me.btnUnblock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUnblock.UseVisualStyleBackColor = True
        '
        'btnBlock
        '
        Me.btnBlock.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnBlock.Image = CType(resources.GetObject("btnBlock.Image"), System.Drawing.Image)
        Me.btnBlock.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBlock.Location = New System.Drawing.Point(3, 268)
        Me.btnBlock.Name = "btnBlock"
        Me.btnBlock.Size = New System.Drawing.Size(106, 36)
        Me.btnBlock.TabIndex = 12
        Me.btnBlock.Text = "Block Prog"
        Me.btnBlock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBlock.UseVisualStyleBackColor = True
        '
        'btnTransfer
        '
        Me.btnTransfer.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTransfer.Image = CType(resources.GetObject("btnTransfer.Image"), System.Drawing.Image)
        Me.btnTransfer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTransfer.Location = New System.Drawing.Point(3, 232)
        Me.btnTransfer.Name = "btnTransfer"
        Me.btnTransfer.Size = New System.Drawing.Size(106, 36)
        Me.btnTransfer.TabIndex = 7
        Me.btnTransfer.Text = "Transfer"
        Me.btnTransfer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTransfer.UseVisualStyleBackColor = True
        '
        'frmPC10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(573, 379)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmPC10"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PC-10"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents tmStart As System.Windows.Forms.Timer
    Friend WithEvents txtCharge As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDuration As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPaid As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tmEnd As System.Windows.Forms.Timer
    Friend WithEvents btnRestart As System.Windows.Forms.Button
    Friend WithEvents btnUnlock As System.Windows.Forms.Button
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnLock As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnLogoff As System.Windows.Forms.Button
    Friend WithEvents btnWarn As System.Windows.Forms.Button
    Friend WithEvents dtpPrepaid As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents lblStop As System.Windows.Forms.Label
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkToStop As System.Windows.Forms.CheckBox
    Friend WithEvents txtFNB As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents txtPhotostat As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnShutdown As System.Windows.Forms.Button
    Friend WithEvents txtPrint As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTransfer As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTraCharge As System.Windows.Forms.TextBox
    Friend WithEvents btnUnblock As System.Windows.Forms.Button
    Friend WithEvents btnBlock As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
End Class
