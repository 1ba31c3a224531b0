' Maintains the TCollectionItem table from a form: typed text is added as a new ColItem row, and
' the selected list entry deletes the rows whose ColItem matches it. After each change, the list
' box is reloaded from the table and frmCollection.LoadList is called so that form shows the
' change too. Database work goes through the shared DBCommand, DBConn and DBRead, with OpenDBConn
' and CloseDBConn around each operation.
Imports System.Data.OleDb
Public Class frmCollectionItem

    Private Sub InsertInfo()
        DBCommand = New OleDb.OleDbCommand
        DBCommand.CommandText = "Insert Into TCollectionItem(ColItem) Values (?)"
        DBCommand.Parameters.AddWithValue("?", txtItem.Text)
        OpenDBConn()
        DBCommand.Connection = DBConn
        DBCommand.ExecuteNonQuery()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub LoadList()
        OpenDBConn()
        DBCommand = New OleDbCommand("SELECT * from TCollectionItem", DBConn)
        DBRead = DBCommand.ExecuteReader
        lst.Items.Clear()
        Do While DBRead.Read
            ' Column index 1 of SELECT * is read, so the list depends on ColItem being the table's
            ' second column.
            lst.Items.Add(DBRead(1))
        Loop
        DBRead.Close()
        CloseDBConn()
    End Sub

    Private Sub DeleteInfo()
        Try
            OpenDBConn()
            DBCommand.CommandText = "Delete * From TCollectionItem Where ColItem = ?"
            ' Clearing drops any parameters left on the shared command, so only the selected item
            ' is bound.
            DBCommand.Parameters.Clear()
            ' Rows are matched by text, so duplicate entries are all deleted together.
            DBCommand.Parameters.AddWithValue("?", CStr(lst.SelectedItem))
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(Err.Number & Err.Description)
            CloseDBConn()
            Exit Sub
        End Try
        CloseDBConn()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Only an empty box is rejected, so whitespace-only text is inserted.
        If txtItem.Text = "" Then
            MsgBox("Enter the Collection Type.")
            txtItem.Focus()
            Exit Sub
        End If
        InsertInfo()
        txtItem.Clear()
        LoadList()
        frmCollection.LoadList()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim MsgAns As Integer
        If lst.SelectedIndex = -1 Then
            MsgBox("Select info to delete.")
            Exit Sub
        End If
        MsgAns = MsgBox("Sure to delete?", MsgBoxStyle.YesNo)
        If MsgAns = MsgBoxResult.Yes Then
            DeleteInfo()
            LoadList()
            frmCollection.LoadList()
        Else
            LoadList()
            Exit Sub
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmCollectionItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadList()
    End Sub
End Class
