Public Class frmPCListMC
    'LIMITED PACKAGE: PC-01 to PC-11, green when free and red in use, with the running charge.
    'Each PC's window opens as a dialog on its default instance, so its session keeps ticking once closed.

    Private Sub pic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic1.Click, pic2.Click, pic3.Click, pic4.Click, pic5.Click, pic6.Click, pic7.Click, pic8.Click, pic9.Click, pic10.Click, pic11.Click
        Select Case CType(sender, PictureBox).Name
            Case "pic1" : frmPC1.ShowDialog()
            Case "pic2" : frmPC2.ShowDialog()
            Case "pic3" : frmPC3.ShowDialog()
            Case "pic4" : frmPC4.ShowDialog()
            Case "pic5" : frmPC5.ShowDialog()
            Case "pic6" : frmPC6.ShowDialog()
            Case "pic7" : frmPC7.ShowDialog()
            Case "pic8" : frmPC8.ShowDialog()
            Case "pic9" : frmPC9.ShowDialog()
            Case "pic10" : frmPC10.ShowDialog()
            Case "pic11" : frmPC11.ShowDialog()
        End Select
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
