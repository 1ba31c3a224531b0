''' <summary>
''' A dialog that moves a running session from one PC window to a free one. When it loads,
''' CheckActivePC turns off the radio button of each PC whose form reports booActive, so only free
''' PCs can be picked. On OK it needs a chosen target and a confirmation. It then stops and closes
''' the source form named by lblPC, starts the target form and copies the duration, print,
''' photostat, FNB, paid and note labels into the target's text boxes. Those labels and lblPC are
''' read but not set here, so whatever opens the dialog must fill them before OK is pressed.
''' </summary>
Public Class frmTransfer
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Holds the MsgBox result, which is compared against vbCancel below.
        Dim i As Integer
        ' A transfer needs the free PC it goes to.
        If Not (radPC1.Checked Or radPC2.Checked Or radPC3.Checked Or radPC4.Checked Or radPC5.Checked Or radPC6.Checked Or
                radPC7.Checked Or radPC8.Checked Or radPC9.Checked Or radPC10.Checked Or radPC11.Checked) Then
            ' Returns with the dialog still open, so the user can pick a PC and press OK again.
            MsgBox("Select the PC to transfer to.")
            Exit Sub
        End If
        ' With vbOKCancel the box returns either vbOK or vbCancel. Closing it with Esc also gives
        ' vbCancel, which ends the transfer before anything is stopped.
        i = MsgBox("Sure to transfer computer?", vbOKCancel)
        If (i = vbCancel) Then
            Exit Sub
        End If

        'To stop old computer
        ' Its window can be closed only once this dialog is closed.
        Me.Close()
        ' The Close above does not end this handler, and the steps below still run. lblPC must
        ' match "PC-01" to "PC-11" exactly. With any other text, such as "PC-1" or an empty label,
        ' no source form is stopped, yet the chosen target below is still started.
        If lblPC.Text = "PC-01" Then
            frmPC1.StopPC()
            ' The session, with its amounts, goes on at the new PC, so the old row gets none of its
            ' figures, neither on a later Close nor at the next start.
            frmPC1.lblID.Text = ""
            frmPC1.Close()

        ElseIf lblPC.Text = "PC-02" Then
            ' Each branch repeats the same order for its own PC form: stop it, clear its ID, then
            ' close it.
            frmPC2.StopPC()
            frmPC2.lblID.Text = ""
            frmPC2.Close()

        ElseIf lblPC.Text = "PC-03" Then
            frmPC3.StopPC()
            frmPC3.lblID.Text = ""
            frmPC3.Close()

        ElseIf lblPC.Text = "PC-04" Then
            frmPC4.StopPC()
            frmPC4.lblID.Text = ""
            frmPC4.Close()

        ElseIf lblPC.Text = "PC-05" Then
            frmPC5.StopPC()
            frmPC5.lblID.Text = ""
            frmPC5.Close()

        ElseIf lblPC.Text = "PC-06" Then
            frmPC6.StopPC()
            frmPC6.lblID.Text = ""
            frmPC6.Close()

        ElseIf lblPC.Text = "PC-07" Then
            frmPC7.StopPC()
            frmPC7.lblID.Text = ""
            frmPC7.Close()

        ElseIf lblPC.Text = "PC-08" Then
            frmPC8.StopPC()
            frmPC8.lblID.Text = ""
            frmPC8.Close()

        ElseIf lblPC.Text = "PC-09" Then
            frmPC9.StopPC()
            frmPC9.lblID.Text = ""
            frmPC9.Close()

        ElseIf lblPC.Text = "PC-10" Then
            frmPC10.StopPC()
            frmPC10.lblID.Text = ""
            frmPC10.Close()

        ElseIf lblPC.Text = "PC-11" Then
            frmPC11.StopPC()
            frmPC11.lblID.Text = ""
            frmPC11.Close()
        End If

        'To transfer the duration to another computer
        If radPC1.Checked = True Then
            ' The fields are written after StartPC, so they end up holding the transferred values
            ' even if StartPC sets them.
            frmPC1.StartPC()
            ' The carried duration goes into the target's txtTraCharge box. All six values are
            ' copied as plain text, with no parsing or check, so the target shows exactly what the
            ' labels held.
            frmPC1.txtTraCharge.Text = lblDuration.Text
            frmPC1.txtPrint.Text = lblPrint.Text
            frmPC1.txtPhotostat.Text = lblPhotostat.Text
            frmPC1.txtFNB.Text = lblFNB.Text
            frmPC1.txtPaid.Text = lblPaid.Text
            frmPC1.txtNote.Text = lblNote.Text

        ElseIf radPC2.Checked = True Then
            ' Every target branch keeps the same order, StartPC first and then the six fields, so
            ' the copied values are the ones left in place.
            frmPC2.StartPC()
            frmPC2.txtTraCharge.Text = lblDuration.Text
            frmPC2.txtPrint.Text = lblPrint.Text
            frmPC2.txtPhotostat.Text = lblPhotostat.Text
            frmPC2.txtFNB.Text = lblFNB.Text
            frmPC2.txtPaid.Text = lblPaid.Text
            frmPC2.txtNote.Text = lblNote.Text

        ElseIf radPC3.Checked = True Then
            frmPC3.StartPC()
            frmPC3.txtTraCharge.Text = lblDuration.Text
            frmPC3.txtPrint.Text = lblPrint.Text
            frmPC3.txtPhotostat.Text = lblPhotostat.Text
            frmPC3.txtFNB.Text = lblFNB.Text
            frmPC3.txtPaid.Text = lblPaid.Text
            frmPC3.txtNote.Text = lblNote.Text

        ElseIf radPC4.Checked = True Then
            frmPC4.StartPC()
            frmPC4.txtTraCharge.Text = lblDuration.Text
            frmPC4.txtPrint.Text = lblPrint.Text
            frmPC4.txtPhotostat.Text = lblPhotostat.Text
            frmPC4.txtFNB.Text = lblFNB.Text
            frmPC4.txtPaid.Text = lblPaid.Text
            frmPC4.txtNote.Text = lblNote.Text

        ElseIf radPC5.Checked = True Then
            frmPC5.StartPC()
            frmPC5.txtTraCharge.Text = lblDuration.Text
            frmPC5.txtPrint.Text = lblPrint.Text
            frmPC5.txtPhotostat.Text = lblPhotostat.Text
            frmPC5.txtFNB.Text = lblFNB.Text
            frmPC5.txtPaid.Text = lblPaid.Text
            frmPC5.txtNote.Text = lblNote.Text

        ElseIf radPC6.Checked = True Then
            frmPC6.StartPC()
            frmPC6.txtTraCharge.Text = lblDuration.Text
            frmPC6.txtPrint.Text = lblPrint.Text
            frmPC6.txtPhotostat.Text = lblPhotostat.Text
            frmPC6.txtFNB.Text = lblFNB.Text
            frmPC6.txtPaid.Text = lblPaid.Text
            frmPC6.txtNote.Text = lblNote.Text

        ElseIf radPC7.Checked = True Then
            frmPC7.StartPC()
            frmPC7.txtTraCharge.Text = lblDuration.Text
            frmPC7.txtPrint.Text = lblPrint.Text
            frmPC7.txtPhotostat.Text = lblPhotostat.Text
            frmPC7.txtFNB.Text = lblFNB.Text
            frmPC7.txtPaid.Text = lblPaid.Text
            frmPC7.txtNote.Text = lblNote.Text

        ElseIf radPC8.Checked = True Then
            frmPC8.StartPC()
            frmPC8.txtTraCharge.Text = lblDuration.Text
            frmPC8.txtPrint.Text = lblPrint.Text
            frmPC8.txtPhotostat.Text = lblPhotostat.Text
            frmPC8.txtFNB.Text = lblFNB.Text
            frmPC8.txtPaid.Text = lblPaid.Text
            frmPC8.txtNote.Text = lblNote.Text

        ElseIf radPC9.Checked = True Then
            frmPC9.StartPC()
            frmPC9.txtTraCharge.Text = lblDuration.Text
            frmPC9.txtPrint.Text = lblPrint.Text
            frmPC9.txtPhotostat.Text = lblPhotostat.Text
            frmPC9.txtFNB.Text = lblFNB.Text
            frmPC9.txtPaid.Text = lblPaid.Text
            frmPC9.txtNote.Text = lblNote.Text

        ElseIf radPC10.Checked = True Then
            frmPC10.StartPC()
            frmPC10.txtTraCharge.Text = lblDuration.Text
            frmPC10.txtPrint.Text = lblPrint.Text
            frmPC10.txtPhotostat.Text = lblPhotostat.Text
            frmPC10.txtFNB.Text = lblFNB.Text
            frmPC10.txtPaid.Text = lblPaid.Text
            frmPC10.txtNote.Text = lblNote.Text

        ElseIf radPC11.Checked = True Then
            frmPC11.StartPC()
            frmPC11.txtTraCharge.Text = lblDuration.Text
            frmPC11.txtPrint.Text = lblPrint.Text
            frmPC11.txtPhotostat.Text = lblPhotostat.Text
            frmPC11.txtFNB.Text = lblFNB.Text
            frmPC11.txtPaid.Text = lblPaid.Text
            frmPC11.txtNote.Text = lblNote.Text
        End If
        'To uncheck the radio buttons in transfer form
        radPC1.Checked = False
        ' The OK path closes the dialog without disposing it. The selection is cleared so that a
        ' later showing of this same instance starts with no PC picked.
        radPC2.Checked = False
        radPC3.Checked = False
        radPC4.Checked = False
        radPC5.Checked = False
        radPC6.Checked = False
        radPC7.Checked = False
        radPC8.Checked = False
        radPC9.Checked = False
        radPC10.Checked = False
        radPC11.Checked = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing and then disposing means that, when the dialog is used through its default instance,
    ''' the next use builds a fresh form with new labels and unchecked radios.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Which PCs are enabled is worked out only here, when the form loads. A PC that starts or
    ''' stops while the dialog is open keeps the state it had at load time.
    ''' </summary>
    Private Sub frmTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckActivePC()
    End Sub

    ''' <summary>
    ''' Each radio button is enabled exactly when its form's booActive is False. For example, if
    ''' frmPC3 is in use then radPC3 is greyed out. The user cannot check a disabled radio, so btnOK
    ''' can only start a PC that was free at load time.
    ''' </summary>
    Private Sub CheckActivePC()
        'PC 1
        If frmPC1.booActive = True Then
            ' Reading booActive through the form's default instance creates that form if it does
            ' not exist yet. In that case booActive holds whatever value a new form starts with.
            radPC1.Enabled = False
        Else
            radPC1.Enabled = True
        End If
        'PC 2
        If frmPC2.booActive = True Then
            radPC2.Enabled = False
        Else
            radPC2.Enabled = True
        End If
        'PC 3
        If frmPC3.booActive = True Then
            radPC3.Enabled = False
        Else
            radPC3.Enabled = True
        End If
        'PC 4
        If frmPC4.booActive = True Then
            radPC4.Enabled = False
        Else
            radPC4.Enabled = True
        End If
        'PC 5
        If frmPC5.booActive = True Then
            radPC5.Enabled = False
        Else
            radPC5.Enabled = True
        End If
        'PC 6
        If frmPC6.booActive = True Then
            radPC6.Enabled = False
        Else
            radPC6.Enabled = True
        End If
        'PC 7
        If frmPC7.booActive = True Then
            radPC7.Enabled = False
        Else
            radPC7.Enabled = True
        End If
        'PC 8
        If frmPC8.booActive = True Then
            radPC8.Enabled = False
        Else
            radPC8.Enabled = True
        End If
        'PC 9
        If frmPC9.booActive = True Then
            radPC9.Enabled = False
        Else
            radPC9.Enabled = True
        End If
        'PC10
        If frmPC10.booActive = True Then
            ' PC10 and PC11 follow the same rule as the first nine PCs; each radio is tied only to
            ' its own form's flag.
            radPC10.Enabled = False
        Else
            radPC10.Enabled = True
        End If
        'PC11
        If frmPC11.booActive = True Then
            radPC11.Enabled = False
        Else
            radPC11.Enabled = True
        End If
    End Sub
End Class
