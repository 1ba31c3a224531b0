''' <summary>
''' Keeps the asset categories in table TAssetCat: the list box is filled from the table on load,
''' the typed category is inserted on Add, and the selected one is deleted after a Yes/No prompt.
''' After each insert or delete the form reloads its own list and calls frmAsset.LoadList so that
''' form shows the change too. All queries go through the shared DBCommand, DBConn and DBRead, and
''' each operation opens and then closes the connection itself.
''' </summary>
Public Class frmAssetCat

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Only a wholly empty box is rejected, so text of spaces alone is still inserted.
        If txtCat.Text = "" Then
            MsgBox("Enter the Asset Category.")
            txtCat.Focus()
            Exit Sub
        End If
        InsertInfo()
        txtCat.Clear()
        LoadList()
        frmAsset.LoadList()
    End Sub
    Private Sub InsertInfo()
        DBCommand = New OleDb.OleDbCommand
        ' OleDb binds the ? placeholders by position, so the parameter name given below does not
        ' matter.
        DBCommand.CommandText = "Insert Into TAssetCat(AstCat) Values (?)"
        DBCommand.Parameters.AddWithValue("@AstCat", txtCat.Text)
        OpenDBConn()
        DBCommand.Connection = DBConn
        DBCommand.ExecuteNonQuery()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub
    Private Sub LoadList()
        OpenDBConn()
        DBCommand = New OleDb.OleDbCommand("SELECT * from TAssetCat", DBConn)
        DBRead = DBCommand.ExecuteReader
        lst.Items.Clear()
        Do While DBRead.Read = True
            ' Column index 1 is the second column of SELECT *, and deletion matches AstCat against
            ' these shown values.
            lst.Items.Add(DBRead.Item(1))
        Loop
        DBRead.Close()
        CloseDBConn()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If lst.SelectedIndex = -1 Then
            MsgBox("Select info to delete.")
            Exit Sub
        End If
        Dim ans As Integer
        ans = MsgBox("Sure to delete?", vbYesNo)
        If ans = vbYes Then
            DeleteInfo()
            LoadList()
            frmAsset.LoadList()
        Else
            LoadList()
            Exit Sub
        End If
    End Sub
    Private Sub DeleteInfo()
        Try
            OpenDBConn()
            ' This reuses the command object LoadList last assigned, so parameters are cleared
            ' before adding the selected item.
            DBCommand.CommandText = "Delete * From TAssetCat Where AstCat = ?"
            DBCommand.Parameters.Clear()
            DBCommand.Parameters.AddWithValue("@AstCat", lst.SelectedItem)
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' On failure the connection is closed here, because the CloseDBConn after the Try runs
            ' only on success.
            MsgBox(Err.Number & Err.Description)
            CloseDBConn()
            Exit Sub
        End Try
        CloseDBConn()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmAssetCat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadList()
    End Sub
End Class
