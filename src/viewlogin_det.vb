' Shows the rows of the login_det table in the dglogin_det grid, lets the user filter them by one
' user picked in cmbuser, and lets them delete every row after two confirmations. On load, the
' grid is filled first and then the combo box. Each data method reuses the con connection, opening
' it only if it is closed and closing it in Finally. Each also overwrites the class-level sql and
' the cmd command, so these calls must run one after another. Any failure shows its message and
' can pass it to the bwerror_login_det background worker through exBody.
Imports System.Data.SqlServerCe
Public Class viewlogin_det
    Dim retval As Integer
    Dim sql, exBody As String

    Private Sub viewlogin_det_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        filldetails()
        fillcmbuser()
    End Sub
    ''' <summary>
    ''' Loads every login row into the grid, bound to the first table of a new DataSet, and sets
    ''' lblmessage from the row count.
    ''' </summary>
    Sub filldetails()
        Dim dadetails As New SqlCeDataAdapter, dsdetails As New DataSet
        Try
            ' The aliases become the grid's column headers, such as "Date and Time" for ldate.
            sql = "select [user] as [User],utype as [User Type],ldate as [Date and Time] from login_det"
            cmd = New SqlCeCommand(sql, con)
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            dadetails.SelectCommand = cmd
            dadetails.Fill(dsdetails, "login_det")
            dglogin_det.DataSource = dsdetails.Tables(0)
            If dsdetails.Tables(0).Rows.Count <= 0 Then
                lblmessage.Text = "No Record to Display"
            Else
                lblmessage.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show("Error " + ex.Message.ToString)
            ' A report starts only if the worker is idle. If one is still running, exBody is
            ' overwritten but no second report is sent.
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                exBody = ex.Message.ToString
                If Not bwerror_login_det.IsBusy Then bwerror_login_det.RunWorkerAsync()
            End If
        Finally
            con.Close()
            cmd.Dispose()
        End Try
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing runs unless both the Confirm and Reconfirm dialogs are answered Yes.
    ''' </summary>
    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        Try
            If MessageBox.Show("Do you really want to delete all the records", "Confirm", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                If MessageBox.Show("This will empty all Login Detail Records" + vbNewLine + "Do you want to continue", "Reconfirm", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    sql = "delete from login_det"
                    cmd = New SqlCeCommand(sql, con)
                    If con.State = ConnectionState.Closed Then
                        con.Open()
                    End If
                    ' The number of affected rows is kept in retval, but this method does not read
                    ' it back.
                    retval = cmd.ExecuteNonQuery()
                    ' The combo box is emptied because its users came from the rows just deleted.
                    cmbuser.Items.Clear()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error " + ex.Message.ToString)
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                exBody = ex.Message.ToString
                If Not bwerror_login_det.IsBusy Then bwerror_login_det.RunWorkerAsync()
            End If
        Finally
            ' The grid is reloaded in Finally, whether the delete ran, was cancelled or failed.
            ' filldetails builds its own command and closes con itself.
            filldetails()
            cmd.Dispose()
            con.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds each distinct user name from login_det to cmbuser, or sets a message when the table is
    ''' empty.
    ''' </summary>
    Sub fillcmbuser()
        Try
            Dim dr As SqlCeDataReader
            sql = "select distinct [user] from login_det"
            cmd = New SqlCeCommand(sql, con)
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            ' A scrollable result set is used only to test HasRows. It is then closed, and the
            ' same command is run again as a plain forward-only reader to read the names.
            dr = cmd.ExecuteResultSet(ResultSetOptions.Scrollable)
            If dr.HasRows Then
                dr.Close()
                dr = cmd.ExecuteReader
                While dr.Read
                    ' GetString(0) expects the user column to be text and not null.
                    cmbuser.Items.Add(dr.GetString(0))
                End While
            Else
                lblmessage.Text = "No record to display"
            End If
        Catch ex As Exception
            MessageBox.Show("Error " + ex.Message.ToString)
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                exBody = ex.Message.ToString
                If Not bwerror_login_det.IsBusy Then bwerror_login_det.RunWorkerAsync()
            End If
        Finally
            cmd.Dispose()
            con.Close()
        End Try
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim dadetails As New SqlCeDataAdapter, dsdetails As New DataSet
        Try
            sql = "select [user] as [User],utype as [User Type],ldate as [Date and Time] from login_det where [user]=@user"
            cmd = New SqlCeCommand(sql, con)
            cmd.Parameters.AddWithValue("@user", cmbuser.Text)
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            dadetails.SelectCommand = cmd
            dadetails.Fill(dsdetails, "login_det")
            dglogin_det.DataSource = dsdetails.Tables(0)
            If dsdetails.Tables(0).Rows.Count <= 0 Then
                lblmessage.Text = "No Record to Display"
            Else
                lblmessage.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show("Error " + ex.Message.ToString)
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                exBody = ex.Message.ToString
                If Not bwerror_login_det.IsBusy Then bwerror_login_det.RunWorkerAsync()
            End If
        Finally
            con.Close()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a worker thread, so sendErrorReport runs in the background and not on the form's UI
    ''' thread.
    ''' </summary>
    Private Sub bwerror_login_det_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_login_det.DoWork
        sendErrorReport()
    End Sub

    ''' <summary>
    ''' Sets each data cell's tooltip to its value, so text cut off in a narrow column can still be
    ''' read in full.
    ''' </summary>
    Private Sub dglogin_det_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dglogin_det.CellFormatting
        ' A row or column index of -1 means a header cell, which has no data cell to read.
        If e.RowIndex = -1 Or e.ColumnIndex = -1 Then
            Exit Sub
        End If

        If Not IsDBNull(dglogin_det.Item(e.ColumnIndex, e.RowIndex).Value) Then
            dglogin_det.Item(e.ColumnIndex, e.RowIndex).ToolTipText = dglogin_det.Item(e.ColumnIndex, e.RowIndex).Value.ToString
        Else
            ' A database null has no useful text, so its tooltip is cleared and no stale text is
            ' left from an earlier value.
            dglogin_det.Item(e.ColumnIndex, e.RowIndex).ToolTipText = String.Empty
        End If
    End Sub

End Class
