Imports System.Data.OleDb

Public Class frmAsset
    'ASSETS: kept in TAsset, each under a category of TAssetCat

    Private Sub frmAsset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadList()
    End Sub

    'categories; frmAssetCat calls this after each change
    Public Sub LoadList()
        OpenDBConn()
        DBCommand = New OleDbCommand("SELECT * from TAssetCat", DBConn)
        DBRead = DBCommand.ExecuteReader
        cboAstCat.Items.Clear()
        While DBRead.Read()
            cboAstCat.Items.Add(DBRead(1))
        End While
        CloseDBConn()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If cboAstCat.Text = "" Then
            MsgBox("Select the Asset Category.")
            cboAstCat.Focus()
            Exit Sub
        End If
        If txtItem.Text = "" Then
            MsgBox("Enter the Asset.")
            txtItem.Focus()
            Exit Sub
        End If

        lblID.Text = Guid.NewGuid.ToString("N")
        DBCommand = New OleDbCommand
        DBCommand.CommandText = "Insert Into TAsset(TID, AstItem, AstCat, AstDate, AstAmt, AstNote) Values (?, ?, ?, ?, ?, ?)"
        DBCommand.Parameters.AddWithValue("@TID", lblID.Text)
        DBCommand.Parameters.AddWithValue("@AstItem", txtItem.Text)
        DBCommand.Parameters.AddWithValue("@AstCat", cboAstCat.Text)
        DBCommand.Parameters.AddWithValue("@AstDate", dtpAstDate.Text)
        DBCommand.Parameters.AddWithValue("@AstAmt", txtAmt.Text)
        DBCommand.Parameters.AddWithValue("@AstNote", txtNote.Text)
        OpenDBConn()
        DBCommand.Connection = DBConn
        DBCommand.ExecuteNonQuery()
        DBCommand.Dispose()
        CloseDBConn()

        MsgBox("Asset has been saved.")
        txtItem.Clear()
        txtAmt.Text = "0"
        txtNote.Clear()
    End Sub

    Private Sub txtAmt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmt.LostFocus
        Try
            txtAmt.Text = FormatCurrency(txtAmt.Text, 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
        Catch ex As Exception
            If txtAmt.Text <> "" Then
                MsgBox("Enter number only")
                txtAmt.Text = "0"
                txtAmt.Focus()
            End If
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        frmAssetCat.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
