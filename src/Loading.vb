''' <summary>
''' Shown after a right password: records the login in login_det, then opens the main window.
''' </summary>
Public Class Loading
    ''' <summary>
    ''' The shared con is opened here only if it is closed, and the Finally closes it. The timer is
    ''' enabled after the Try, so the main window still follows even when the login record fails to
    ''' insert.
    ''' </summary>
    Private Sub Loading_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            sql = "insert into login_det([user],utype,ldate) values(@user,@utype,@ldate)"
            cmd = New SqlCeCommand(sql, con)
            cmd.Parameters.AddWithValue("@user", username)
            cmd.Parameters.AddWithValue("@utype", utype)
            cmd.Parameters.AddWithValue("@ldate", DateTime.Now)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MessageBox.Show("Error " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                bwerror_loading.RunWorkerAsync()
            End If
        Finally
            con.Close()
        End Try
        ' Timer1_Tick runs only after this handler returns, so the insert and any error dialogs
        ' finish before the hand-over to the next window.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer first stops a second tick from calling m.Show again while the close
        ' is under way.
        Timer1.Enabled = False
        m.Show()
        Me.Close()
    End Sub

    Private Sub bwerror_loading_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_loading.DoWork
        sendErrorReport()
    End Sub
End Class
