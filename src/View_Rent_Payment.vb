''' <summary>
''' A form that lists undeleted rent payments from a SQL Server Compact database in a grid. On load
''' it shows every payment and fills a combo box with licensee customer names. Choosing a name runs
''' getCid and then getRentId, which look up the customer and rent detail IDs into the fields cid
''' and id, and then reloads the grid with that rent's payments. The methods share the form-level
''' connection con, the command cmd and the sql string. On any error the user can choose to send a
''' report on a background worker, which receives the message text through exBody.
''' </summary>
Public Class View_Rent_Payment

    Dim cid As String
    Dim id As String
    Dim rpid As String
    Dim ss As String
    Dim flag As String
    Dim fromflag As String
    Dim exBody As String

    Private Sub View_Rent_Payment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form field searchby starts as Nothing, so the first load passes an empty prefix.
        ' That becomes the pattern "%", which matches every rpid.
        If (searchby = Nothing) Then
            RentPayment("rpid", "")
        End If
        fillSearch()
    End Sub

    Dim searchby As String
    Dim sql As String
    ''' <summary>
    ''' The parameter searchby shadows the form field and is spliced into the SQL as a column name.
    ''' searchValue is bound as a parameter with "%" appended, so the match is a prefix match: "R1"
    ''' gives "R1%", which matches "R1" and "R10" but not "AR1".
    ''' </summary>
    Public Sub RentPayment(ByVal searchby As String, ByVal searchValue As String)

        Try
            Dim da As New SqlServerCe.SqlCeDataAdapter
            Dim ds As New DataSet

            sql = "Select rpid as [Rent Payment ID],rent_id as [Rent Detail ID],month_pay as [Payment for Month]," _
                & "date_pay as [Date of Payment], amount_paid as [Amount Paid], Balance from rent_payment where " _
                & searchby & " like @searchValue and [delete]='No'"
            Dim cmd As New SqlServerCe.SqlCeCommand(sql, con)
            cmd.Parameters.AddWithValue("@searchValue", searchValue & "%")
            If (con.State = ConnectionState.Closed) Then
                con.Open()
            End If
            da.SelectCommand = cmd
            da.Fill(ds, "rent_payment")
            dgrent_pay.DataSource = ds.Tables(0)
            ' The connection is closed here only when rows came back. Later methods open it only
            ' when it is closed, so they work in either state.
            If ds.Tables(0).Rows.Count <= 0 Then
                lblviewrentpayment.Text = "No record to display"
            Else
                con.Close()
                lblviewrentpayment.Text = ""
            End If

        Catch ex As Exception
            MessageBox.Show("Error " & ex.Message.ToString)
            ' The message goes into exBody because DoWork receives no argument. The IsBusy check
            ' avoids calling RunWorkerAsync on a running worker, which throws
            ' InvalidOperationException.
            If (MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                exBody = ex.Message.ToString
                If Not bwerror_view_rent_payment.IsBusy Then bwerror_view_rent_payment.RunWorkerAsync()
            End If
        End Try
    End Sub

    Public Sub fillSearch()
        cbcsearch.Items.Clear()
        sql = "select cname from customer where ctype='Licensee' and [delete]='No'"
        Try
            If (con.State = ConnectionState.Closed) Then
                con.Open()
            End If
            cmd = New SqlServerCe.SqlCeCommand(sql, con)
            ' The scrollable result set is used only to test HasRows. It is then closed and the
            ' command is run again as a plain reader to read the names.
            Dim dr As SqlServerCe.SqlCeDataReader = cmd.ExecuteResultSet(SqlServerCe.ResultSetOptions.Scrollable)
            If dr.HasRows = True Then
                dr.Close()
                dr = cmd.ExecuteReader()
                While dr.Read()
                    cbcsearch.Items.Add(dr.GetString(0))
                End While
            Else
                ' With no licensees the combo box stays empty, so no selection can trigger the
                ' customer lookup.
                lblviewrentpayment.Text = "No record to display"
            End If
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("Error" + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If (MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                exBody = ex.Message.ToString
                If Not bwerror_view_rent_payment.IsBusy Then bwerror_view_rent_payment.RunWorkerAsync()
            End If
        Finally
            con.Close()
        End Try
    End Sub

    Public Sub getCid()

        sql = "select cid from customer where cname = @cname and [delete]='No'"
        Try
            If (con.State = ConnectionState.Closed) Then
                con.Open()
            End If
            cmd = New SqlServerCe.SqlCeCommand(sql, con)
            ' The name is matched exactly against the combo box text.
            cmd.Parameters.AddWithValue("@cname", cbcsearch.Text)
            Dim dr As SqlServerCe.SqlCeDataReader = cmd.ExecuteResultSet(SqlServerCe.ResultSetOptions.Scrollable)
            If dr.HasRows = True Then
                dr.Close()
                dr = cmd.ExecuteReader()
                While dr.Read()
                    ' If several undeleted customers share the name, cid ends as the last one
                    ' read.
                    cid = dr.GetString(0)
                End While
            End If
        Catch ex As Exception
            MessageBox.Show("Error" + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If (MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                exBody = ex.Message.ToString
                If Not bwerror_view_rent_payment.IsBusy Then bwerror_view_rent_payment.RunWorkerAsync()
            End If
        Finally
            cmd.Dispose()
            ' The connection is closed on every path here, so getRentId has to open it again.
            con.Close()
        End Try
    End Sub

    Public Sub getRentId()

        sql = "select rent_id from rent_detail where cid = @cid  and [delete]='No'"
        Try
            If (con.State = ConnectionState.Closed) Then
                con.Open()
            End If
            cmd = New SqlServerCe.SqlCeCommand(sql, con)
            ' If(cid, "") binds an empty string instead of Nothing when getCid found no customer.
            ' The query then returns no rows and the message below is shown.
            cmd.Parameters.AddWithValue("@cid", If(cid, ""))
            Dim dr As SqlServerCe.SqlCeDataReader = cmd.ExecuteResultSet(SqlServerCe.ResultSetOptions.Scrollable)
            If dr.HasRows = True Then
                dr.Close()
                dr = cmd.ExecuteReader()
                While dr.Read()
                    ' If the customer has several rent details, only the last rent_id read is
                    ' kept, so the grid shows payments for that one only.
                    id = dr.GetString(0)
                End While
            Else
                MessageBox.Show("There is no record linked to " & cbcsearch.Text, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("Error" + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If (MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                exBody = ex.Message.ToString
                If Not bwerror_view_rent_payment.IsBusy Then bwerror_view_rent_payment.RunWorkerAsync()
            End If
        Finally
            cmd.Dispose()
            con.Close()
        End Try
    End Sub

    Private Sub cbcsearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbcsearch.SelectedIndexChanged
        ' Both IDs are cleared first so values left from an earlier selection cannot pass the
        ' check below after a failed lookup.
        cid = ""
        id = ""
        ' getCid must run before getRentId, which reads the cid it sets.
        getCid()
        getRentId()
        ' If either lookup failed, the grid keeps whatever it showed before.
        If cid <> "" And id <> "" Then

            Dim da As New SqlServerCe.SqlCeDataAdapter
            Dim ds As New DataSet

            ' Unlike RentPayment, this query leaves out date_pay, so the grid has one column fewer
            ' after a customer is chosen.
            sql = "Select rpid as [Rent Payment ID],rent_id as [Rent Detail ID],month_pay as [Payment for Month]," _
                & " amount_paid as [Amount Paid], Balance from rent_payment where rent_id = @rent_id and [delete]='No'"
            ' This local cmd shadows the form-level cmd that the lookup methods use.
            Dim cmd As New SqlServerCe.SqlCeCommand(sql, con)
            cmd.Parameters.AddWithValue("@rent_id", id)
            If (con.State = ConnectionState.Closed) Then
                con.Open()
            End If
            da.SelectCommand = cmd
            da.Fill(ds, "rent_payment")
            dgrent_pay.DataSource = ds.Tables(0)
            If ds.Tables(0).Rows.Count <= 0 Then
                lblviewrentpayment.Text = "No record to display"
            Else
                con.Close()
                lblviewrentpayment.Text = ""
            End If
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub dgrent_pay_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgrent_pay.CellClick
        ' A click on the column headers picks no row.
        If e.RowIndex = -1 Then
            Return
        End If
        ' Cells(0) is the Rent Payment ID column in both queries, so rpid holds the selected
        ' payment's rpid.
        rpid = dgrent_pay.CurrentRow.Cells(0).Value.ToString
    End Sub

    Private Sub bwerror_view_rent_payment_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_view_rent_payment.DoWork
        ' This runs on the worker's own thread, so the form stays responsive while sendErrorReport
        ' runs.
        sendErrorReport()
    End Sub

    Private Sub dgrent_pay_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgrent_pay.CellFormatting
        ' Row index -1 is the column header row and column index -1 the row headers, which have no cell value.
        If e.RowIndex = -1 Or e.ColumnIndex = -1 Then
            Return
        End If

        ' Each non-null cell gets its full text as a tooltip, which shows values cut off by narrow
        ' columns. Null cells get an empty tooltip.
        If Not IsDBNull(dgrent_pay(e.ColumnIndex, e.RowIndex).Value) Then
            dgrent_pay(e.ColumnIndex, e.RowIndex).ToolTipText = dgrent_pay(e.ColumnIndex, e.RowIndex).Value.ToString()
        Else
            dgrent_pay(e.ColumnIndex, e.RowIndex).ToolTipText = String.Empty
        End If
    End Sub
End Class
