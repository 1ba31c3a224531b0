<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolMC = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolPackage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PCList = New System.Windows.Forms.ToolStripButton()
        Me.Collection = New System.Windows.Forms.ToolStripButton()
        Me.Bill = New System.Windows.Forms.ToolStripButton()
        Me.ToolAsset = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolRep = New System.Windows.Forms.ToolStripButton()
        Me.Tool = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolIP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolRate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolRemote = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolPwd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolLogoff = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolUserMgmt = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolExit = New System.Windows.Forms.ToolStripButton()
        Me.tmMain = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMC, Me.ToolUser, Me.ToolDate, Me.ToolPackage, Me.ToolStatus})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 360)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(872, 24)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolMC
        '
        Me.ToolMC.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolMC.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolMC.Name = "ToolMC"
        Me.ToolMC.Size = New System.Drawing.Size(46, 19)
        Me.ToolMC.Text = "Comei"
        '
        'ToolUser
        '
        Me.ToolUser.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolUser.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolUser.Name = "ToolUser"
        Me.ToolUser.Size = New System.Drawing.Size(34, 19)
        Me.ToolUser.Text = "User"
        '
        'ToolDate
        '
        Me.ToolDate.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolDate.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolDate.Name = "ToolDate"
        Me.ToolDate.Size = New System.Drawing.Size(41, 19)
        Me.ToolDate.Text = " Date "
        '
        'ToolPackage
        '
        Me.ToolPackage.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolPackage.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolPackage.Name = "ToolPackage"
        Me.ToolPackage.Size = New System.Drawing.Size(55, 19)
        Me.ToolPackage.Text = "Package"
        '
        'ToolStatus
        '
        Me.ToolStatus.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStatus.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolStatus.Name = "ToolStatus"
        Me.ToolStatus.Size = New System.Drawing.Size(43, 19)
        Me.ToolStatus.Text = "Status"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PCList, Me.Collection, Me.Bill, Me.ToolAsset, Me.ToolStripSeparator1, Me.ToolRep, Me.Tool, Me.ToolHelp, Me.ToolExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(872, 55)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'PCList
        '
        Me.PCList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PCList.Image = CType(resources.GetObject("PCList.Image"), System.Drawing.Image)
        Me.PCList.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PCList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PCList.Name = "PCList"
        Me.PCList.Size = New System.Drawing.Size(52, 52)
        Me.PCList.Text = "PC List"
        '
        'Collection
        '
        Me.Collection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Collection.Image = CType(resources.GetObject("Collection.Image"), System.Drawing.Image)
        Me.Collection.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Collection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Collection.Name = "Collection"
        Me.Collection.Size = New System.Drawing.Size(52, 52)
        Me.Collection.Text = "Collection"
        '
        'Bill
        '
        Me.Bill.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Bill.Image = CType(resources.GetObject("Bill.Image"), System.Drawing.Image)
        Me.Bill.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Bill.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Bill.Name = "Bill"
        Me.Bill.Size = New System.Drawing.Size(52, 52)
        Me.Bill.Text = "Billing"
        '
        'ToolAsset
        '
        Me.ToolAsset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolAsset.Image = CType(resources.GetObject("ToolAsset.Image"), System.Drawing.Image)
        Me.ToolAsset.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolAsset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolAsset.Name = "ToolAsset"
        Me.ToolAsset.Size = New System.Drawing.Size(52, 52)
        Me.ToolAsset.Text = "Asset"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 55)
        '
        'ToolRep
        '
        Me.ToolRep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolRep.Image = CType(resources.GetObject("ToolRep.Image"), System.Drawing.Image)
        Me.ToolRep.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolRep.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolRep.Name = "ToolRep"
        Me.ToolRep.Size = New System.Drawing.Size(52, 52)
        Me.ToolRep.Text = "Report"
        '
        'Tool
        '
        Me.Tool.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Tool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolIP, Me.ToolRate, Me.ToolRemote, Me.ToolPwd, Me.ToolLock, Me.ToolReset, Me.ToolLogoff, Me.ToolUserMgmt})
        Me.Tool.Image = CType(resources.GetObject("Tool.Image"), System.Drawing.Image)
        Me.Tool.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tool.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool.Name = "Tool"
        Me.Tool.Size = New System.Drawing.Size(61, 52)
        Me.Tool.Text = "Tools"
        '
        'ToolIP
        '
        Me.ToolIP.Name = "ToolIP"
        Me.ToolIP.Size = New System.Drawing.Size(189, 22)
        Me.ToolIP.Text = "IP Management"
        '
        'ToolRate
        '
        Me.ToolRate.Name = "ToolRate"
        Me.ToolRate.Size = New System.Drawing.Size(189, 22)
        Me.ToolRate.Text = "Rate"
        '
        'ToolRemote
        '
        Me.ToolRemote.Name = "ToolRemote"
        Me.ToolRemote.Size = New System.Drawing.Size(189, 22)
        Me.ToolRemote.Text = "Remote PC"
        Me.ToolRemote.Visible = False
        '
        'ToolPwd
        '
        Me.ToolPwd.Name = "ToolPwd"
        Me.ToolPwd.Size = New System.Drawing.Size(189, 22)
        Me.ToolPwd.Text = "Change Password"
        '
        'ToolLock
        '
        Me.ToolLock.Name = "ToolLock"
        Me.ToolLock.Size = New System.Drawing.Size(189, 22)
        Me.ToolLock.Text = "Lock while I'm away..."
        '
        'ToolReset
        '
        Me.ToolReset.Name = "ToolReset"
        Me.ToolReset.Size = New System.Drawing.Size(189, 22)
        Me.ToolReset.Text = "Reset Data"
        '
        'ToolLogoff
        '
        Me.ToolLogoff.Name = "ToolLogoff"
        Me.ToolLogoff.Size = New System.Drawing.Size(189, 22)
        Me.ToolLogoff.Text = "Change User"
        '
        'ToolUserMgmt
        '
        Me.ToolUserMgmt.Name = "ToolUserMgmt"
        Me.ToolUserMgmt.Size = New System.Drawing.Size(189, 22)
        Me.ToolUserMgmt.Text = "User Mgmt"
        '
        'ToolHelp
        '
        Me.ToolHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolHelp.Image = CType(resources.GetObject("ToolHelp.Image"), System.Drawing.Image)
        Me.ToolHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolHelp.Name = "ToolHelp"
        Me.ToolHelp.Size = New System.Drawing.Size(52, 52)
        Me.ToolHelp.Text = "About"
        Me.ToolHelp.ToolTipText = "About"
        '
        'ToolExit
        '
        Me.ToolExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolExit.Image = CType(resources.GetObject("ToolExit.Image"), System.Drawing.Image)
        Me.ToolExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolExit.Name = "ToolExit"
        Me.ToolExit.Size = New System.Drawing.Size(52, 52)
        Me.ToolExit.Text = "Exit"
        '
        'tmMain
        '
        Me.tmMain.Interval = 1000
        '
        'MDIMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(872, 384)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "MDIMain"
        Me.Text = "WelreLor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PCList As System.Windows.Forms.ToolStripButton
    Friend WithEvents Collection As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolIP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolRate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolRemote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmMain As System.Windows.Forms.Timer
    Friend WithEvents ToolMC As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolPwd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bill As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolRep As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolAsset As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolLogoff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolPackage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolUserMgmt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStatus As System.Windows.Forms.ToolStripStatusLabel

End Class
