''' <summary>
''' Lets the user pick a usage report layout. On OK, the checked radio button sets frmReportView's
''' caption to its matching title, and frmReportView then opens as a modal dialog. If no button is
''' checked, the caption is left unchanged.
''' </summary>
Public Class frmReportSort

    Private Sub frmReportSort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If radDate.Checked = True Then
            frmReportView.Text = "PC Usage"
        ElseIf radPC.Checked = True Then
            frmReportView.Text = "PC Usage By PC No"
        ElseIf radDay.Checked = True Then
            frmReportView.Text = "PC Usage By Day"
        End If
        frmReportView.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
