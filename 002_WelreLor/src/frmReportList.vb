''' <summary>
''' Opens the report dialog that matches the checked radio button, modally, and reuses one shared
''' view form for collection, billing/expense and asset reports, giving it a different caption each
''' time.
''' </summary>
Public Class frmReportList

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' ShowDialog blocks, so the wait cursor lasts until the chosen dialog closes; with nothing
        ' checked it is restored at once.
        Cursor = Cursors.WaitCursor

        If radPCUsage.Checked Then
            My.Forms.frmReportSort.ShowDialog()
        ElseIf radCollection.Checked Then
            My.Forms.frmReportView.Text = "Collection"
            My.Forms.frmReportView.ShowDialog()
        ElseIf radIncome.Checked Then
            My.Forms.frmReportPNL.ShowDialog()
        ElseIf radBill.Checked Then
            My.Forms.frmReportView.Text = "Billing/Expense"
            My.Forms.frmReportView.ShowDialog()
        ElseIf radAsset.Checked Then
            My.Forms.frmReportView.Text = "Asset"
            My.Forms.frmReportView.ShowDialog()
        End If
        Cursor = Cursors.Default
    End Sub


    Private Sub frmReportList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Rechecked on each activation, so PC usage is hidden whenever the main window's package
        ' reads Unlimited.
        If My.Forms.MDIMain.ToolPackage.Text = "Unlimited" Then
            radPCUsage.Visible = False
        Else
            radPCUsage.Visible = True
        End If
    End Sub

End Class
