' Keeps two lists of program names in a database through OleDb: TProg holds names the user types
' in, and TBlock holds names moved across from that list for blocking. Each action opens the
' shared connection, runs one statement through shared command, reader or adapter objects, and
' closes the connection again. It then reloads one or both list boxes from the tables, so the
' screen shows the stored rows. Moving a name into the block list first calls CheckExist, which
' sets the booExist field that the caller reads straight after. Deletes match on ProgName, so
' every row with the selected name goes.
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic


Public Class frmManage

    'retrieve the values from the database for the list programsbox
    Private Sub frmManage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadList runs first and assigns a new DBCommand, which the delete methods later reuse
        ' without creating their own.
        LoadList()
        LoadListBlock()
    End Sub

    'load the list into the programlist box.

    Private Sub LoadList()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand("SELECT * from TProg", DBConn)
            DBRead = DBCommand.ExecuteReader
            lst.Items.Clear()

            'loops and adds the value into the programlist box

            While DBRead.Read
                ' DBRead(1) is the second column of each row, so with SELECT * the text shown
                ' depends on the table's column order.
                lst.Items.Add(DBRead(1))

            End While


        Catch ex As Exception

            ' Closing here and leaving with Exit Sub means CloseDBConn runs only once on the error
            ' path.
            MsgBox("Error Loadlist: " & Err.Description)
            CloseDBConn()
            Exit Sub

        End Try
        CloseDBConn()
    End Sub

    'load the list into the blocker
    Private Sub LoadListBlock()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand("SELECT * from TBlock", DBConn)
            DBRead = DBCommand.ExecuteReader
            lstBlock.Items.Clear()

            'loops and adds the values into the blocklist box
            While DBRead.Read
                lstBlock.Items.Add(DBRead(1))
            End While
        Catch ex As Exception
            MsgBox("Error Loadlist: " & Err.Description)
            CloseDBConn()
            Exit Sub
        End Try
        CloseDBConn()
    End Sub

    'this will close the form

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        Dim intAnswer As Integer

        If lst.SelectedIndex = -1 Then
            MsgBox("Select item to delete.")
            Exit Sub
        End If

        ' MsgBox returns the button pressed, and both branches reload the list, so the box is
        ' refreshed even when the user answers No.
        intAnswer = MsgBox("Sure to delete " & lst.SelectedItem & " ?", MsgBoxStyle.YesNo)
        If intAnswer = vbYes Then
            DelItem()
            LoadList()
        Else
            LoadList()
        End If

    End Sub

    'delete items from the database list

    Private Sub DelItem()
        Try

            OpenDBConn()

            ' The command object is reused here, so parameters left from an earlier call are
            ' cleared before the single positional ? is bound.
            DBCommand.CommandText = "Delete * From TProg Where ProgName = ?"
            DBCommand.Parameters.Clear()
            ' OleDb binds parameters by position, not by name, so @ProgName only labels the value
            ' that fills the ?.
            DBCommand.Parameters.AddWithValue("@ProgName", lst.SelectedItem)

            DBCommand.Connection = DBConn

            DBCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(Err.Number & Err.Description)
        End Try

        CloseDBConn()
    End Sub

    'add to database list

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        If txtName.Text = "" Then
            MsgBox("Enter the process name.")
            txtName.Focus()
            Exit Sub
        End If

        AddItem()
        LoadList()
        txtName.Clear()
    End Sub

    'add an item for the database list
    Private Sub AddItem()
        Try
            OpenDBConn()
            ' A fresh command starts with an empty parameter collection, so no Clear is needed
            ' before binding.
            DBCommand = New OleDbCommand

            DBCommand.CommandText = "Insert Into TProg(ProgName) Values (? )"
            DBCommand.Parameters.AddWithValue("@ProgName", txtName.Text)
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("Error to add. Make sure database is not read-only." & Err.Number)
        End Try
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    'Add to block

    Private Sub AddToBlock()

        Dim strName As String

        ' The name is taken from the selection in the program list and written as a new TBlock
        ' row.
        strName = lst.SelectedItem

        Try

            OpenDBConn()
            DBCommand = New OleDbCommand
            DBCommand.CommandText = "Insert Into TBlock(ProgName) Values (? )"
            DBCommand.Parameters.AddWithValue("@ProgName", strName)
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("Error to add. Make sure database is not read-only." & Err.Number)
        End Try

        DBCommand.Dispose()
        CloseDBConn()

    End Sub

    'remove it from the blocklist

    Private Sub RemoveFromBlock()
        Try
            OpenDBConn()

            ' This follows the same pattern as DelItem, but uses the selection in the block list
            ' and deletes from TBlock.
            DBCommand.CommandText = "Delete * From TBlock Where ProgName = ?"
            DBCommand.Parameters.Clear()
            DBCommand.Parameters.AddWithValue("@ProgName", lstBlock.SelectedItem)

            DBCommand.Connection = DBConn

            DBCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(Err.Number & Err.Description)
        End Try
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Holds the result of the latest CheckExist call and is only meaningful right after that call.
    ''' </summary>
    Dim booExist As Boolean

    'adds the item into the blocklist

    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click

        If lst.SelectedIndex = -1 Then
            MsgBox("No process has been selected.")
            Exit Sub
        End If

        ' CheckExist must run before booExist is read, or the flag still holds the answer for an
        ' earlier selection.
        CheckExist()

        If booExist Then
            MsgBox("Item has already been selected.")
            Exit Sub
        End If

        AddToBlock()
        LoadListBlock()
        LoadList()

    End Sub

    Private Sub CheckExist()

        ' Fill copies matching TBlock rows into a new DataSet. For example, a name already blocked
        ' once gives one row, so booExist becomes True, and a name not yet blocked gives zero
        ' rows.
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter

        OpenDBConn()

        DBAdapter.SelectCommand = New OleDbCommand("Select ProgName from TBlock where ProgName = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@ProgName", lst.SelectedItem)

        DBAdapter.Fill(DBSet)

        If DBSet.Tables(0).Rows.Count > 0 Then

            DBRow = DBSet.Tables(0).Rows(0)
            booExist = True

        Else
            booExist = False

        End If

        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()

    End Sub

    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click

        If lstBlock.SelectedIndex = -1 Then
            MsgBox("Nothing to remove.")
            Exit Sub
        End If

        ' Both boxes are reloaded after the delete so that they match the tables again.
        RemoveFromBlock()
        LoadListBlock()
        LoadList()

    End Sub

    ''' <summary>
    ''' A double click on the program list goes through the same checks and steps as btnRight.
    ''' </summary>
    Private Sub lst_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst.DoubleClick

        If lst.SelectedIndex = -1 Then
            MsgBox("Nothing to add.")
            Exit Sub
        End If

        CheckExist()

        If booExist Then
            MsgBox("Item has already been selected.")
            Exit Sub
        End If

        AddToBlock()
        LoadListBlock()
        LoadList()


    End Sub

    Private Sub lst_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' A double click on the block list goes through the same steps as btnLeft.
    ''' </summary>
    Private Sub lstBlock_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstBlock.DoubleClick

        If lstBlock.SelectedIndex = -1 Then
            MsgBox("Nothing to remove")
            Exit Sub
        End If

        RemoveFromBlock()
        LoadListBlock()
        LoadList()

    End Sub

    Private Sub lstBlock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstBlock.SelectedIndexChanged

    End Sub

    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click
        ' Clearing TBlock before copying stops names from being doubled. For example, TProg
        ' holding A and B with TBlock holding A ends with TBlock holding A and B, not A, A and B.
        DelAll()
        AddAll()
        LoadList()
        LoadListBlock()
    End Sub

    Private Sub DelAll()
        Try
            OpenDBConn()

            ' With no WHERE clause, this statement removes every row of TBlock.
            DBCommand.CommandText = "Delete * From TBlock"

            DBCommand.Connection = DBConn

            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(Err.Number & Err.Description)
        End Try
        CloseDBConn()
    End Sub

    Private Sub AddAll()
        Try
            OpenDBConn()

            ' A single statement copies every ProgName in TProg into TBlock, so duplicate names in
            ' TProg also come through as duplicates.
            DBCommand.CommandText = "INSERT INTO TBlock (ProgName) SELECT ProgName FROM TProg"

            DBCommand.Connection = DBConn

            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(Err.Number & Err.Description)
        End Try
        CloseDBConn()
    End Sub

    Private Sub btnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAll.Click
        ' Only TBlock changes here, so only the block list is reloaded.
        DelAll()
        LoadListBlock()
    End Sub
End Class
