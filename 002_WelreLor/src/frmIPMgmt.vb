' Maintains a list of PCs, each with a PC number, an IP address and a TID, stored in an OleDb
' database and shown in the list view lv. The package text on MDIMain decides the table:
' "Unlimited" reads TPC, and any other value reads TIPAdd and turns off New and Delete. New and
' Edit put the form into an editing state, with the list disabled and Save and Cancel enabled.
' Save validates the input, then inserts or updates according to booNew, reloads the list and
' tells frmPCListMulti to refresh. txtTID carries the record key that updates and deletes match
' on.
Imports System.Data.OleDb

Public Class frmIPMgmt
    ''' <summary>
    ''' Set True by New and False by Edit; Save reads it to choose between InsertIP and UpdateIP.
    ''' </summary>
    Dim booNew As Boolean
    ''' <summary>
    ''' Set by CheckPCNo to whether the typed PC number already exists in TPC.
    ''' </summary>
    Dim booExist As Boolean
    ''' <summary>
    ''' Set by CheckNoOfPC; when True, btnNew_Click stops before entering the editing state.
    ''' </summary>
    Dim booFree As Boolean

    Private Sub frmIPMgmt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only the exact text "Unlimited" takes the full path; anything else lists TIPAdd and
        ' disables New and Delete.
        If MDIMain.ToolPackage.Text = "Unlimited" Then
            LoadList()
        Else
            LoadListLimited()
            DisableLimited()
        End If
    End Sub

    ''' <summary>
    ''' Each row becomes an item whose text is PCNo, with IPAdd as subitem 1 and TID as subitem 2.
    ''' Edit, click and delete handlers read SubItems by these indexes, so the order must be kept.
    ''' </summary>
    Private Sub LoadList()
        DBSet = New DataSet
        DBAdapter = New System.Data.OleDb.OleDbDataAdapter
        DBCommand = New System.Data.OleDb.OleDbCommand
        OpenDBConn()

        DBAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand("Select * from TPC", DBConn)
        DBAdapter.Fill(DBSet)
        lv.Items.Clear()

        If Not DBSet Is Nothing Then

            For Each DBRow In DBSet.Tables(0).Rows

                oItem = New ListViewItem
                oItem.Text = DBRow.Item("PCNo")

                osItem = New ListViewItem.ListViewSubItem
                ' Appending "" turns a DBNull into an empty string, so a row with no IP address or
                ' TID still loads.
                osItem.Text = DBRow.Item("IPAdd") & ""
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = DBRow.Item("TID") & ""
                oItem.SubItems.Add(osItem)


                lv.Items.Add(oItem)

            Next

        End If
        DBRow = Nothing

        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()

        ' Browse state: only New is available until a selection re-enables Edit and Delete through
        ' lv_SelectedIndexChanged.
        btnNew.Enabled = True
        btnEdit.Enabled = False
        btnSave.Enabled = False
        btnDel.Enabled = False
        btnCancel.Enabled = False
        txtIPAdd.Enabled = False
        txtPCNo.Clear()
        txtIPAdd.Clear()
    End Sub

    ''' <summary>
    ''' Uses the same column mapping as LoadList but reads TIPAdd. It leaves btnNew alone, so the
    ''' state set by DisableLimited survives reloads.
    ''' </summary>
    Private Sub LoadListLimited()
        DBSet = New DataSet
        DBAdapter = New System.Data.OleDb.OleDbDataAdapter
        DBCommand = New System.Data.OleDb.OleDbCommand
        OpenDBConn()

        DBAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand("Select * from TIPAdd", DBConn)
        DBAdapter.Fill(DBSet)
        lv.Items.Clear()

        If Not DBSet Is Nothing Then

            For Each DBRow In DBSet.Tables(0).Rows

                oItem = New ListViewItem
                oItem.Text = DBRow.Item("PCNo")

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = DBRow.Item("IPAdd") & ""
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = DBRow.Item("TID") & ""
                oItem.SubItems.Add(osItem)


                lv.Items.Add(oItem)

            Next

        End If
        DBRow = Nothing

        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()

        btnEdit.Enabled = False
        btnSave.Enabled = False
        btnDel.Enabled = False
        btnCancel.Enabled = False
        txtIPAdd.Enabled = False
        txtPCNo.Clear()
        txtIPAdd.Clear()
    End Sub

    ''' <summary>
    ''' Copies the selected row into the text boxes, including the TID that UpdateIP uses in its
    ''' Where clause.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        booNew = False
        If lv.SelectedItems.Count = 0 Then
            MsgBox("Select PC to edit.")
            Exit Sub
        Else
            txtIPAdd.Enabled = True
            txtPCNo.Enabled = True

            txtPCNo.Text = lv.SelectedItems(0).SubItems(0).Text
            txtIPAdd.Text = lv.SelectedItems(0).SubItems(1).Text
            txtTID.Text = lv.SelectedItems(0).SubItems(2).Text
        End If
        btnNew.Enabled = False
        btnEdit.Enabled = False
        btnDel.Enabled = False
        btnSave.Enabled = True
        btnCancel.Enabled = True
        lv.Enabled = False
        txtPCNo.Focus()

    End Sub

    ''' <summary>
    ''' The shared DBCommand is created and the connection opened here; InsertIP and UpdateIP only
    ''' set its text and parameters.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        DBCommand = New OleDbCommand
        OpenDBConn()

        ' A blank or whitespace-only PC number or IP address stops the save and leaves the form in
        ' the editing state.
        If Trim(txtPCNo.Text) = "" Then
            MsgBox("You must enter the PC No.")
            txtPCNo.Focus()
            Exit Sub
        End If

        If Trim(txtIPAdd.Text) = "" Then
            MsgBox("You must enter the IP Address.")
            txtIPAdd.Focus()
            Exit Sub
        End If

        If booNew = True Then 'transaction is a new data
            InsertIP()
        Else
            UpdateIP()
        End If

        DBCommand.Dispose()
        CloseDBConn()

        ' Reloads from the same table chosen at load, which also clears the boxes and resets the
        ' buttons.
        If MDIMain.ToolPackage.Text = "Unlimited" Then
            LoadList()
        Else
            LoadListLimited()
        End If

        ' Another open form reloads its own data after the change.
        frmPCListMulti.LoadDuration()

        txtIPAdd.Enabled = False
        lv.Enabled = True
        txtIPAdd.Enabled = False
        txtPCNo.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs a parameterised lookup on whatever connection DBConn holds and closes it at the end.
    ''' booExist becomes True when at least one row matches.
    ''' </summary>
    Private Sub CheckPCNo()
        DBSet = New DataSet
        DBAdapter = New System.Data.OleDb.OleDbDataAdapter

        DBAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand("Select PCNo from TPC where PCNo = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@PCNo", txtPCNo.Text)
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

    ''' <summary>
    ''' Counts every row in TPC. For example, 5 rows set booFree and show the message, while 4 rows
    ''' leave booFree False and New proceeds.
    ''' </summary>
    Private Sub CheckNoOfPC()
        DBSet = New DataSet
        DBAdapter = New System.Data.OleDb.OleDbDataAdapter
        OpenDBConn()

        DBAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand("Select PCNo from TPC", DBConn)
        DBAdapter.Fill(DBSet)
        If DBSet.Tables(0).Rows.Count = 5 Then
            booFree = True
            MsgBox("Free Version only limited to five (5) PCs. Contact support@vendor.example for more info.", MsgBoxStyle.Information)
        Else
            booFree = False
        End If


        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()

    End Sub

    ''' <summary>
    ''' OleDb binds ? placeholders by position, not by name, so the parameters must be added in the
    ''' column order TID, ToDate, PCNo, IPAdd. A new row starts as 'Vacant' with a charge and
    ''' payment of '0', dated from MDIMain.ToolDate.
    ''' </summary>
    Private Sub InsertIP()
        Try

            DBCommand.CommandText = "Insert Into TPC(TID,ToDate,PCNo, IPAdd,Status,Charge,Paid) Values (?, ?, ?, ?, 'Vacant', '0','0')"
            DBCommand.Parameters.Clear()
            DBCommand.Parameters.AddWithValue("@TID", txtTID.Text)
            DBCommand.Parameters.AddWithValue("@ToDate", MDIMain.ToolDate.Text)
            DBCommand.Parameters.AddWithValue("@PCNo", txtPCNo.Text)
            DBCommand.Parameters.AddWithValue("@IPAdd", txtIPAdd.Text)
            OpenDBConn()
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' Only the error number is shown; btnSave_Click still goes on to reload the list.
            MsgBox("Error: " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the table from the package text and binds IPAdd, PCNo and TID in placeholder order. It
    ''' relies on the connection opened in btnSave_Click.
    ''' </summary>
    Private Sub UpdateIP()
        Try
            If MDIMain.ToolPackage.Text = "Limited" Then
                DBCommand.CommandText = "Update TIPAdd Set IPAdd = ?, PCNo = ? Where TID = ?"
            Else
                DBCommand.CommandText = "Update TPC Set IPAdd = ?, PCNo = ? Where TID = ?"
            End If
            DBCommand.Parameters.Clear()
            DBCommand.Parameters.AddWithValue("@IPAdd", txtIPAdd.Text)
            DBCommand.Parameters.AddWithValue("@PCNo", txtPCNo.Text)
            DBCommand.Parameters.AddWithValue("@TID", txtTID.Text)

            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error: " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the boxes from the clicked row so that Edit and Delete see its values, including the
    ''' TID.
    ''' </summary>
    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        txtPCNo.Text = lv.SelectedItems(0).SubItems(0).Text
        txtIPAdd.Text = lv.SelectedItems(0).SubItems(1).Text
        txtTID.Text = lv.SelectedItems(0).SubItems(2).Text

    End Sub

    ''' <summary>
    ''' In "Limited" mode a selection enables only Edit; in every other mode it enables both Edit
    ''' and Delete.
    ''' </summary>
    Private Sub lv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.SelectedIndexChanged
        If MDIMain.ToolPackage.Text = "Limited" Then
            btnEdit.Enabled = True
        Else
            btnEdit.Enabled = True
            btnDel.Enabled = True
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' CheckNoOfPC opens its own connection and sets booFree before anything else changes on
        ' the form.
        CheckNoOfPC()

        If booFree Then
            Exit Sub
        End If

        booNew = True
        ' Gives the new record its key in txtTID before the user types anything.
        createID()
        btnNew.Enabled = False
        btnEdit.Enabled = False
        btnDel.Enabled = False
        btnSave.Enabled = True
        btnCancel.Enabled = True
        txtPCNo.Enabled = True
        txtIPAdd.Enabled = True
        ' As in Edit, the list stays disabled until Save, so a click on a row cannot put its TID
        ' into the new PC.
        lv.Enabled = False

        txtPCNo.Text = ""
        txtIPAdd.Text = ""

        txtPCNo.Focus()

    End Sub

    Private Sub createID()
        ' A new GUID, so that records made in the same second still get IDs of their own.
        txtTID.Text = Guid.NewGuid.ToString("N")
    End Sub

    ''' <summary>
    ''' Delete needs a selected row and a Yes answer before DeleteInfo runs, and then the TPC list
    ''' is reloaded.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim answer As Integer
        If lv.SelectedItems.Count = 0 Then
            MsgBox("Select PC to edit.")
            Exit Sub
        End If
        answer = MsgBox("Sure to delete?", MsgBoxStyle.YesNo)
        If answer = MsgBoxResult.No Then
            Exit Sub
        End If
        DeleteInfo()
        Call LoadList()
    End Sub

    ''' <summary>
    ''' Reuses the DBCommand left from the last save and removes the TPC row whose TID matches
    ''' subitem 2 of the selection. On an error it returns before CloseDBConn.
    ''' </summary>
    Private Sub DeleteInfo()
        Try
            OpenDBConn()
            DBCommand.CommandText = "Delete * From TPC Where TID = ?"
            DBCommand.Parameters.Clear()
            DBCommand.Parameters.AddWithValue("@TID", lv.SelectedItems(0).SubItems(2).Text)
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(Err.Number & Err.Description)
            Exit Sub
        End Try

        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Discards pending edits by reloading the list, which also clears the boxes and restores the
    ''' browse buttons.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        txtPCNo.Enabled = False
        txtIPAdd.Enabled = False
        lv.Enabled = True
        If MDIMain.ToolPackage.Text = "Unlimited" Then
            LoadList()
        Else
            LoadListLimited()
        End If
    End Sub

    ''' <summary>
    ''' Applied once at load in non-"Unlimited" mode; LoadListLimited does not touch these two
    ''' buttons afterwards.
    ''' </summary>
    Private Sub DisableLimited()
        btnNew.Enabled = False
        btnDel.Enabled = False
    End Sub

End Class
