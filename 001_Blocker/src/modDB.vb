Imports System.Data.OleDb

Module modDB
    ''' <summary>
    ''' One connection, command, adapter and dataset are shared by all forms, and each open replaces
    ''' the one before.
    ''' </summary>
    Public DBConn As OleDb.OleDbConnection
    Public DBString As String
    Public DBCommand As OleDb.OleDbCommand
    Public DBRead As OleDb.OleDbDataReader
    Public DBSet As DataSet
    Public DBAdapter As OleDb.OleDbDataAdapter
    Public DBRow As DataRow
    'DATABASE LOCATION
    Public AppPath = Application.StartupPath
    ''' <summary>
    ''' DBPath ends with ";", which separates the data source from the next setting in the
    ''' connection string.
    ''' </summary>
    Public DBPath = AppPath & "\SytazaBlocker.mdb;"

    ''' <summary>
    ''' If opening fails, frmMain.Timer1 is disabled and a message is shown, but the caller carries
    ''' on.
    ''' </summary>
    Public Sub OpenDBConn()
        Try
            'path / source of database
            DBString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPath & "Persist Security Info=False;Jet OLEDB:Database Password=<database-password>"
            DBConn = New OleDbConnection(DBString)

            DBConn.Open()
        Catch ex As Exception
            frmMain.Timer1.Enabled = False
            MsgBox("Blocker Connection Error No: " & Err.Description, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Needs an earlier OpenDBConn call, because it closes and disposes whatever DBConn currently
    ''' holds.
    ''' </summary>
    Public Sub CloseDBConn()
        DBConn.Close()
        DBConn.Dispose()
    End Sub
End Module
