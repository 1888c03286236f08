Imports System.Data.SqlServerCe
Imports System
Imports System.Data

''' <summary>
''' Runs the login screen over the shared connection con, sql and cmd. On load it looks for an
''' undeleted Admin row: if one exists, fillUid fills the user list; if not, the new_user form opens
''' and this form is minimized. Picking a user calls filldetails, which loads that user's name and
''' type and keeps the stored password in pass; btnlogin_Click compares the typed password with it.
''' Closing the form asks for confirmation unless exitflag or flag says otherwise. Errors are logged
''' and may be reported through the bwerror_login background worker.
''' </summary>
Public Class Login
    ''' <summary>
    ''' pass holds the stored password of the user last loaded by filldetails.
    ''' </summary>
    Dim pass, uid As String
    ''' <summary>
    ''' While flag is False, closing the form asks for confirmation first.
    ''' </summary>
    Dim flag As Boolean
    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        ' Answering Yes closes the shared connection and ends the whole process with End.
        If MessageBox.Show("Are you sure you want close the Application", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            con.Close()
            End
        End If
    End Sub
    Private Sub Login_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' When exitflag is True, the process ends at once with no prompt.
        If exitflag = True Then
            End
        End If
        If Not flag Then
            If MessageBox.Show("Are you sure you want close the Application", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                con.Close()
                End
            Else
                ' Answering No cancels the close, so the login form stays open.
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The connection is opened only when it is Closed, so an already open shared
            ' connection is reused.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            sql = "select userid from login where utype = 'Admin' and [delete]='No'"
            cmd = New SqlCeCommand(sql, con)
            ' A scrollable result set lets HasRows be checked before any row is read.
            Dim r As SqlCeDataReader = cmd.ExecuteResultSet(ResultSetOptions.Scrollable)
            ' If at least one active Admin exists, the user list is filled. If none exists, setup
            ' starts through new_user.
            If r.HasRows Then
                r.Close()
                r = cmd.ExecuteReader()
                fillUid()
            Else
                Dim nu As New new_user()
                nu.Show()
                nu.BringToFront()
                nu.Focus()
                Me.WindowState = FormWindowState.Minimized
            End If
            r.Close()

        Catch ex As Exception
            ' Any failure is shown, logged with its stack trace, and can be reported. The IsBusy
            ' check stops RunWorkerAsync from starting a worker that is already running.
            MessageBox.Show("Db is CLosed " & ex.Message, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RealEstate.WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If (MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo,
                MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes) Then
                If Not bwerror_login.IsBusy Then bwerror_login.RunWorkerAsync()
            End If
        End Try
    End Sub

    Friend Sub fillUid()
        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            ' Every undeleted user, admins included, is listed. Items are appended without
            ' clearing, so a second call adds each userid again.
            sql = "select userid from login where [delete]='No'"
            cmd = New SqlCeCommand(sql, con)
            Dim r As SqlCeDataReader = cmd.ExecuteReader
            While r.Read
                cbcuid.Items.Add(r.GetString(0))

            End While
            r.Close()
        Catch ex As Exception
            MessageBox.Show("Error " & ex.Message.ToString(), "Login", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RealEstate.WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If (MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo,
                MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes) Then
                If Not bwerror_login.IsBusy Then bwerror_login.RunWorkerAsync()
            End If
        End Try
    End Sub

    Private Sub btnlogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlogin.Click
        ' Checks run in this order: a user is selected, then both boxes are non-empty, then the
        ' password matches.
        If cbcuid.Text <> "" Then
            If txtusername.Text <> "" And txtpassword.Text <> "" Then

                ' The match is exact and case-sensitive. If no user was loaded, pass is Nothing,
                ' which VB compares as an empty string, so the non-empty text cannot match.
                If txtpassword.Text = pass Then
                    ' The entered name and the loaded type are copied into the shared username and
                    ' utype.
                    username = txtusername.Text
                    utype = txtutype.Text
                    Dim f As New Loading
                    f.Show()
                    con.Close()
                    ' Hiding rather than closing skips FormClosing and its exit prompt.
                    Me.Hide()
                Else
                    MessageBox.Show("Invalid Username or Password", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtpassword.Clear()
                    txtpassword.Focus()
                End If
            Else
                MessageBox.Show("Please Enter a Password", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtpassword.Focus()
            End If
        Else
            MessageBox.Show("Please select a User first", "Iformation", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    Private Sub cbcuid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbcuid.SelectedIndexChanged
        ' The new user's details are loaded, and any typed password is cleared so it must be
        ' re-entered.
        filldetails(cbcuid.Text)
        txtpassword.Focus()
        txtpassword.Clear()
    End Sub
    Public Sub filldetails(ByVal uid As String)
        Dim r As SqlCeDataReader

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        Try
            sql = "select userid,username,password,utype from login where userid=@uid and [delete]='No'"
            cmd = New SqlCeCommand(sql, con)
            cmd.Parameters.AddWithValue("@uid", uid)
            r = cmd.ExecuteReader()
            ' VisibleFieldCount counts columns, not rows, so it is 4 here even when no user
            ' matches. In that case the loop reads nothing and the boxes keep their earlier
            ' values.
            If r.VisibleFieldCount() >= 1 Then
                While r.Read
                    ' If several rows match, the last one read wins.
                    txtusername.Text = r.GetString(1)
                    pass = r.GetString(2)
                    txtutype.Text = r.GetString(3)
                End While
            Else
                MessageBox.Show("No Records to Display", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            r.Close()

        Catch ex As Exception
            MessageBox.Show("No Records to Display", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RealEstate.WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If (MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo,
                MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes) Then
                If Not bwerror_login.IsBusy Then bwerror_login.RunWorkerAsync()
            End If
        End Try

    End Sub

    Private Sub txtpassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtpassword.KeyPress
        ' Until filldetails has filled a username, setting Handled discards each typed key.
        If txtusername.Text = "" Then
            e.Handled = True
            MessageBox.Show("Please select a User first", "Iformation", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub bwerror_login_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_login.DoWork
        ' This runs on the worker thread, not on the form's thread.
        sendErrorReport()
    End Sub
End Class
