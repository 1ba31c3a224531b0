<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStart
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblLock = New System.Windows.Forms.Label()
        Me.tmUnlock = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblLock
        '
        Me.lblLock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLock.ForeColor = System.Drawing.Color.White
        Me.lblLock.Name = "lblLock"
        Me.lblLock.Text = "This PC is locked. Please see the counter to start."
        Me.lblLock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmUnlock
        '
        Me.tmUnlock.Enabled = True
        Me.tmUnlock.Interval = 200
        '
        'frmStart
        '
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.lblLock)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStart"
        Me.ShowInTaskbar = False
        Me.Text = "Locked"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblLock As System.Windows.Forms.Label
    Friend WithEvents tmUnlock As System.Windows.Forms.Timer
End Class
