''' <summary>
''' Opened by Login when no Admin user exists: creates the first user, of type Admin.
''' </summary>
Public Class new_user
    ''' <summary>
    ''' saved tells FormClosing whether a user has been created. Until it is True, closing this form
    ''' ends the program.
    ''' </summary>
    Dim saved As Boolean

    Private Sub new_user_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The id is "U" followed by what autogen returns for the login table's userid column.
        txtuid.Text = "U" & autogen("userid", "login", 1)
    End Sub

    Private Sub txtusername_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtusername.KeyPress
        ' When validunamekey returns True, the key is swallowed and the message is shown.
        ' Otherwise the key goes through and the message is cleared.
        e.Handled = validunamekey(Asc(e.KeyChar))
        If e.Handled Then
            lblmessage.Text = "Enter Alphabets and Numbers only"
        Else
            lblmessage.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Login waits minimized behind this form; after the save it lists the new user.
    ''' </summary>
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' Only an empty user name or an empty password is refused here.
        If txtusername.Text <> "" And txtpassword.Text <> "" Then
            Try
                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If
                sql = "insert into login(userid,username,password,utype,[delete]) values(@userid,@username,@password,@utype,@delete)"
                cmd = New SqlCeCommand(sql, con)
                cmd.Parameters.AddWithValue("@userid", txtuid.Text)
                cmd.Parameters.AddWithValue("@username", txtusername.Text)
                cmd.Parameters.AddWithValue("@password", txtpassword.Text)
                ' This form always creates a user of type "Admin".
                cmd.Parameters.AddWithValue("@utype", "Admin")
                cmd.Parameters.AddWithValue("@delete", "No")
                ' Everything that follows happens only when exactly one row was inserted. With any
                ' other count, the form stays open and no message is shown.
                If cmd.ExecuteNonQuery() = 1 Then
                    cmd.Dispose()
                    MessageBox.Show("User successfully saved.", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' saved must be set before Me.Close, because Close raises FormClosing, and
                    ' FormClosing ends the program unless saved is True.
                    saved = True
                    ' Each open Login form refills its user list through fillUid and is restored
                    ' from minimized.
                    For Each f As Form In Application.OpenForms
                        If TypeOf f Is Login Then
                            CType(f, Login).fillUid()
                            f.WindowState = FormWindowState.Normal
                        End If
                    Next
                    Me.Close()
                End If
            Catch ex As Exception
                MessageBox.Show("Error " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
                If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If Not bwerror_new_user.IsBusy Then bwerror_new_user.RunWorkerAsync()
                End If
            End Try
        Else
            MessageBox.Show("Please Enter all required details", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub new_user_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When no user has been saved, End stops the whole program instead of only closing this
        ' form.
        If Not saved Then
            End
        End If
    End Sub

    ''' <summary>
    ''' The report is sent on the worker's thread, so this form stays responsive while it goes out.
    ''' </summary>
    Private Sub bwerror_new_user_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_new_user.DoWork
        sendErrorReport()
    End Sub
End Class
