<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPCListMC
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPC1 = New System.Windows.Forms.Label()
        Me.pic1 = New System.Windows.Forms.PictureBox()
        Me.lblP1 = New System.Windows.Forms.Label()
        Me.lblPC2 = New System.Windows.Forms.Label()
        Me.pic2 = New System.Windows.Forms.PictureBox()
        Me.lblP2 = New System.Windows.Forms.Label()
        Me.lblPC3 = New System.Windows.Forms.Label()
        Me.pic3 = New System.Windows.Forms.PictureBox()
        Me.lblP3 = New System.Windows.Forms.Label()
        Me.lblPC4 = New System.Windows.Forms.Label()
        Me.pic4 = New System.Windows.Forms.PictureBox()
        Me.lblP4 = New System.Windows.Forms.Label()
        Me.lblPC5 = New System.Windows.Forms.Label()
        Me.pic5 = New System.Windows.Forms.PictureBox()
        Me.lblP5 = New System.Windows.Forms.Label()
        Me.lblPC6 = New System.Windows.Forms.Label()
        Me.pic6 = New System.Windows.Forms.PictureBox()
        Me.lblP6 = New System.Windows.Forms.Label()
        Me.lblPC7 = New System.Windows.Forms.Label()
        Me.pic7 = New System.Windows.Forms.PictureBox()
        Me.lblP7 = New System.Windows.Forms.Label()
        Me.lblPC8 = New System.Windows.Forms.Label()
        Me.pic8 = New System.Windows.Forms.PictureBox()
        Me.lblP8 = New System.Windows.Forms.Label()
        Me.lblPC9 = New System.Windows.Forms.Label()
        Me.pic9 = New System.Windows.Forms.PictureBox()
        Me.lblP9 = New System.Windows.Forms.Label()
        Me.lblPC10 = New System.Windows.Forms.Label()
        Me.pic10 = New System.Windows.Forms.PictureBox()
        Me.lblP10 = New System.Windows.Forms.Label()
        Me.lblPC11 = New System.Windows.Forms.Label()
        Me.pic11 = New System.Windows.Forms.PictureBox()
        Me.lblP11 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblPC1
        '
        Me.lblPC1.Location = New System.Drawing.Point(12, 12)
        Me.lblPC1.Name = "lblPC1"
        Me.lblPC1.Size = New System.Drawing.Size(120, 16)
        Me.lblPC1.Text = "PC-01"
        Me.lblPC1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic1
        '
        Me.pic1.Location = New System.Drawing.Point(12, 30)
        Me.pic1.Name = "pic1"
        Me.pic1.Size = New System.Drawing.Size(120, 60)
        Me.pic1.BackColor = System.Drawing.Color.LawnGreen
        Me.pic1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic1.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'lblP1
        '
        Me.lblP1.Location = New System.Drawing.Point(12, 92)
        Me.lblP1.Name = "lblP1"
        Me.lblP1.Size = New System.Drawing.Size(120, 16)
        Me.lblP1.Text = "0.00"
        Me.lblP1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPC2
        '
        Me.lblPC2.Location = New System.Drawing.Point(142, 12)
        Me.lblPC2.Name = "lblPC2"
        Me.lblPC2.Size = New System.Drawing.Size(120, 16)
        Me.lblPC2.Text = "PC-02"
        Me.lblPC2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic2
        '
        Me.pic2.Location = New System.Drawing.Point(142, 30)
        Me.pic2.Name = "pic2"
        Me.pic2.Size = New System.Drawing.Size(120, 60)
        Me.pic2.BackColor = System.Drawing.Color.LawnGreen
        Me.pic2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic2.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'lblP2
        '
        Me.lblP2.Location = New System.Drawing.Point(142, 92)
        Me.lblP2.Name = "lblP2"
        Me.lblP2.Size = New System.Drawing.Size(120, 16)
        Me.lblP2.Text = "0.00"
        Me.lblP2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPC3
        '
        Me.lblPC3.Location = New System.Drawing.Point(272, 12)
        Me.lblPC3.Name = "lblPC3"
        Me.lblPC3.Size = New System.Drawing.Size(120, 16)
        Me.lblPC3.Text = "PC-03"
        Me.lblPC3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic3
        '
        Me.pic3.Location = New System.Drawing.Point(272, 30)
        Me.pic3.Name = "pic3"
        Me.pic3.Size = New System.Drawing.Size(120, 60)
        Me.pic3.BackColor = System.Drawing.Color.LawnGreen
        Me.pic3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic3.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'lblP3
        '
        Me.lblP3.Location = New System.Drawing.Point(272, 92)
        Me.lblP3.Name = "lblP3"
        Me.lblP3.Size = New System.Drawing.Size(120, 16)
        Me.lblP3.Text = "0.00"
        Me.lblP3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPC4
        '
        Me.lblPC4.Location = New System.Drawing.Point(402, 12)
        Me.lblPC4.Name = "lblPC4"
        Me.lblPC4.Size = New System.Drawing.Size(120, 16)
        Me.lblPC4.Text = "PC-04"
        Me.lblPC4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic4
        '
        Me.pic4.Location = New System.Drawing.Point(402, 30)
        Me.pic4.Name = "pic4"
        Me.pic4.Size = New System.Drawing.Size(120, 60)
        Me.pic4.BackColor = System.Drawing.Color.LawnGreen
        Me.pic4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic4.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'lblP4
        '
        Me.lblP4.Location = New System.Drawing.Point(402, 92)
        Me.lblP4.Name = "lblP4"
        Me.lblP4.Size = New System.Drawing.Size(120, 16)
        Me.lblP4.Text = "0.00"
        Me.lblP4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPC5
        '
        Me.lblPC5.Location = New System.Drawing.Point(12, 122)
        Me.lblPC5.Name = "lblPC5"
        Me.lblPC5.Size = New System.Drawing.Size(120, 16)
        Me.lblPC5.Text = "PC-05"
        Me.lblPC5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic5
        '
        Me.pic5.Location = New System.Drawing.Point(12, 140)
        Me.pic5.Name = "pic5"
        Me.pic5.Size = New System.Drawing.Size(120, 60)
        Me.pic5.BackColor = System.Drawing.Color.LawnGreen
        Me.pic5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic5.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'lblP5
        '
        Me.lblP5.Location = New System.Drawing.Point(12, 202)
        Me.lblP5.Name = "lblP5"
        Me.lblP5.Size = New System.Drawing.Size(120, 16)
        Me.lblP5.Text = "0.00"
        Me.lblP5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPC6
        '
        Me.lblPC6.Location = New System.Drawing.Point(142, 122)
        Me.lblPC6.Name = "lblPC6"
        Me.lblPC6.Size = New System.Drawing.Size(120, 16)
        Me.lblPC6.Text = "PC-06"
        Me.lblPC6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic6
        '
        Me.pic6.Location = New System.Drawing.Point(142, 140)
        Me.pic6.Name = "pic6"
        Me.pic6.Size = New System.Drawing.Size(120, 60)
        Me.pic6.BackColor = System.Drawing.Color.LawnGreen
        Me.pic6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic6.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'lblP6
        '
        Me.lblP6.Location = New System.Drawing.Point(142, 202)
        Me.lblP6.Name = "lblP6"
        Me.lblP6.Size = New System.Drawing.Size(120, 16)
        Me.lblP6.Text = "0.00"
        Me.lblP6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPC7
        '
        Me.lblPC7.Location = New System.Drawing.Point(272, 122)
        Me.lblPC7.Name = "lblPC7"
        Me.lblPC7.Size = New System.Drawing.Size(120, 16)
        Me.lblPC7.Text = "PC-07"
        Me.lblPC7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic7
        '
        Me.pic7.Location = New System.Drawing.Point(272, 140)
        Me.pic7.Name = "pic7"
        Me.pic7.Size = New System.Drawing.Size(120, 60)
        Me.pic7.BackColor = System.Drawing.Color.LawnGreen
        Me.pic7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic7.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'lblP7
        '
        Me.lblP7.Location = New System.Drawing.Point(272, 202)
        Me.lblP7.Name = "lblP7"
        Me.lblP7.Size = New System.Drawing.Size(120, 16)
        Me.lblP7.Text = "0.00"
        Me.lblP7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPC8
        '
        Me.lblPC8.Location = New System.Drawing.Point(402, 122)
        Me.lblPC8.Name = "lblPC8"
        Me.lblPC8.Size = New System.Drawing.Size(120, 16)
        Me.lblPC8.Text = "PC-08"
        Me.lblPC8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic8
        '
        Me.pic8.Location = New System.Drawing.Point(402, 140)
        Me.pic8.Name = "pic8"
        Me.pic8.Size = New System.Drawing.Size(120, 60)
        Me.pic8.BackColor = System.Drawing.Color.LawnGreen
        Me.pic8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic8.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'lblP8
        '
        Me.lblP8.Location = New System.Drawing.Point(402, 202)
        Me.lblP8.Name = "lblP8"
        Me.lblP8.Size = New System.Drawing.Size(120, 16)
        Me.lblP8.Text = "0.00"
        Me.lblP8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPC9
        '
        Me.lblPC9.Location = New System.Drawing.Point(12, 232)
        Me.lblPC9.Name = "lblPC9"
        Me.lblPC9.Size = New System.Drawing.Size(120, 16)
        Me.lblPC9.Text = "PC-09"
        Me.lblPC9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic9
        '
        Me.pic9.Location = New System.Drawing.Point(12, 250)
        Me.pic9.Name = "pic9"
        Me.pic9.Size = New System.Drawing.Size(120, 60)
        Me.pic9.BackColor = System.Drawing.Color.LawnGreen
        Me.pic9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic9.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'lblP9
        '
        Me.lblP9.Location = New System.Drawing.Point(12, 312)
        Me.lblP9.Name = "lblP9"
        Me.lblP9.Size = New System.Drawing.Size(120, 16)
        Me.lblP9.Text = "0.00"
        Me.lblP9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPC10
        '
        Me.lblPC10.Location = New System.Drawing.Point(142, 232)
        Me.lblPC10.Name = "lblPC10"
        Me.lblPC10.Size = New System.Drawing.Size(120, 16)
        Me.lblPC10.Text = "PC-10"
        Me.lblPC10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic10
        '
        Me.pic10.Location = New System.Drawing.Point(142, 250)
        Me.pic10.Name = "pic10"
        Me.pic10.Size = New System.Drawing.Size(120, 60)
        Me.pic10.BackColor = System.Drawing.Color.LawnGreen
        Me.pic10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic10.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'lblP10
        '
        Me.lblP10.Location = New System.Drawing.Point(142, 312)
        Me.lblP10.Name = "lblP10"
        Me.lblP10.Size = New System.Drawing.Size(120, 16)
        Me.lblP10.Text = "0.00"
        Me.lblP10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPC11
        '
        Me.lblPC11.Location = New System.Drawing.Point(272, 232)
        Me.lblPC11.Name = "lblPC11"
        Me.lblPC11.Size = New System.Drawing.Size(120, 16)
        Me.lblPC11.Text = "PC-11"
        Me.lblPC11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic11
        '
        Me.pic11.Location = New System.Drawing.Point(272, 250)
        Me.pic11.Name = "pic11"
        Me.pic11.Size = New System.Drawing.Size(120, 60)
        Me.pic11.BackColor = System.Drawing.Color.LawnGreen
        Me.pic11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic11.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'lblP11
        '
        Me.lblP11.Location = New System.Drawing.Point(272, 312)
        Me.lblP11.Name = "lblP11"
        Me.lblP11.Size = New System.Drawing.Size(120, 16)
        Me.lblP11.Text = "0.00"
        Me.lblP11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(402, 300)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(120, 30)
        Me.btnClose.Text = "Close"
        '
        'frmPCListMC
        '
        Me.ClientSize = New System.Drawing.Size(534, 342)
        Me.Controls.Add(Me.lblPC1)
        Me.Controls.Add(Me.pic1)
        Me.Controls.Add(Me.lblP1)
        Me.Controls.Add(Me.lblPC2)
        Me.Controls.Add(Me.pic2)
        Me.Controls.Add(Me.lblP2)
        Me.Controls.Add(Me.lblPC3)
        Me.Controls.Add(Me.pic3)
        Me.Controls.Add(Me.lblP3)
        Me.Controls.Add(Me.lblPC4)
        Me.Controls.Add(Me.pic4)
        Me.Controls.Add(Me.lblP4)
        Me.Controls.Add(Me.lblPC5)
        Me.Controls.Add(Me.pic5)
        Me.Controls.Add(Me.lblP5)
        Me.Controls.Add(Me.lblPC6)
        Me.Controls.Add(Me.pic6)
        Me.Controls.Add(Me.lblP6)
        Me.Controls.Add(Me.lblPC7)
        Me.Controls.Add(Me.pic7)
        Me.Controls.Add(Me.lblP7)
        Me.Controls.Add(Me.lblPC8)
        Me.Controls.Add(Me.pic8)
        Me.Controls.Add(Me.lblP8)
        Me.Controls.Add(Me.lblPC9)
        Me.Controls.Add(Me.pic9)
        Me.Controls.Add(Me.lblP9)
        Me.Controls.Add(Me.lblPC10)
        Me.Controls.Add(Me.pic10)
        Me.Controls.Add(Me.lblP10)
        Me.Controls.Add(Me.lblPC11)
        Me.Controls.Add(Me.pic11)
        Me.Controls.Add(Me.lblP11)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmPCListMC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PC List"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPC1 As System.Windows.Forms.Label
    Friend WithEvents pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblP1 As System.Windows.Forms.Label
    Friend WithEvents lblPC2 As System.Windows.Forms.Label
    Friend WithEvents pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblP2 As System.Windows.Forms.Label
    Friend WithEvents lblPC3 As System.Windows.Forms.Label
    Friend WithEvents pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblP3 As System.Windows.Forms.Label
    Friend WithEvents lblPC4 As System.Windows.Forms.Label
    Friend WithEvents pic4 As System.Windows.Forms.PictureBox
    Friend WithEvents lblP4 As System.Windows.Forms.Label
    Friend WithEvents lblPC5 As System.Windows.Forms.Label
    Friend WithEvents pic5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblP5 As System.Windows.Forms.Label
    Friend WithEvents lblPC6 As System.Windows.Forms.Label
    Friend WithEvents pic6 As System.Windows.Forms.PictureBox
    Friend WithEvents lblP6 As System.Windows.Forms.Label
    Friend WithEvents lblPC7 As System.Windows.Forms.Label
    Friend WithEvents pic7 As System.Windows.Forms.PictureBox
    Friend WithEvents lblP7 As System.Windows.Forms.Label
    Friend WithEvents lblPC8 As System.Windows.Forms.Label
    Friend WithEvents pic8 As System.Windows.Forms.PictureBox
    Friend WithEvents lblP8 As System.Windows.Forms.Label
    Friend WithEvents lblPC9 As System.Windows.Forms.Label
    Friend WithEvents pic9 As System.Windows.Forms.PictureBox
    Friend WithEvents lblP9 As System.Windows.Forms.Label
    Friend WithEvents lblPC10 As System.Windows.Forms.Label
    Friend WithEvents pic10 As System.Windows.Forms.PictureBox
    Friend WithEvents lblP10 As System.Windows.Forms.Label
    Friend WithEvents lblPC11 As System.Windows.Forms.Label
    Friend WithEvents pic11 As System.Windows.Forms.PictureBox
    Friend WithEvents lblP11 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
