Imports System.Data.OleDb

Module modDBCon
    Public DBConn As OleDbConnection
    Public DBString As String
    Public DBCommand As OleDbCommand
    Public DBRead As OleDbDataReader
    Public DBSet As DataSet
    Public DBAdapter As OleDbDataAdapter
    Public DBRow As DataRow
    'DATABASE LOCATION, as frmLogIn.checkDatabase names it
    Public DBPath As String = "database\DBWelreLor.mdb"

    Public Sub OpenDBConn()
        DBString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPath & ";Persist Security Info=False"
        DBConn = New OleDbConnection(DBString)
        DBConn.Open()
    End Sub

    Public Sub CloseDBConn()
        DBConn.Close()
        DBConn.Dispose()
    End Sub

    'HOURLY RATE, set through frmRate
    Public Sub OpenDBSetRate()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select Rate from TRate", DBConn)
        DBAdapter.Fill(DBSet)
        If DBSet.Tables(0).Rows.Count > 0 Then
            xRate = Val(DBSet.Tables(0).Rows(0).Item("Rate") & "")
        End If
        DBAdapter.Dispose()
        DBSet.Dispose()
        CloseDBConn()
    End Sub

    'TRUE WHEN THE PASSWORD IS THE USER'S (frmUserPwd, frmLock)
    Public Function CheckUserPwd(ByVal strUserName As String, ByVal strPwd As String) As Boolean
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TUser Where UserName = ? AND Pwd = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@UserName", strUserName)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@Pwd", strPwd)
        DBAdapter.Fill(DBSet)
        CloseDBConn()
        Return DBSet.Tables(0).Rows.Count > 0
    End Function

    'EMPTIES THE TRANSACTION DATA: PC sessions, collections and bills
    Public Sub ResetData()
        OpenDBConn()
        For Each strTable As String In New String() {"TPCUse", "TCollection", "TBill"}
            DBCommand = New OleDbCommand("Delete * From " & strTable, DBConn)
            DBCommand.ExecuteNonQuery()
        Next
        CloseDBConn()
    End Sub
End Module
