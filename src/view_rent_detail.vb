' Lists the non-deleted rent_detail rows in a grid, filters them by a prefix of the deposit or
' rent value, and opens related screens when a cell is clicked. All queries go through RentData,
' which uses the shared sql, cmd and con variables and closes the connection before it returns.
' The fromflag value given to the second constructor decides what happens next. When it is
' "RentPayment", a cell click or the close button reopens Rent_Payment. Otherwise a cell click
' opens the property or customer screen. On a query error the user may start a background worker
' that calls sendErrorReport.
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Public Class view_rent_detail
    Dim searchby As String
    ''' <summary>
    ''' fromflag stays Nothing when the form is built with the parameterless constructor. id holds
    ''' the last clicked cell value, or the rent id in RentPayment mode.
    ''' </summary>
    Dim flag, fromflag, ss, id, exBody As String


    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Sub New(ByVal fromflag As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.fromflag = fromflag
    End Sub

    Private Sub view_rent_detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        If searchby = Nothing Then
            
            ' The empty search value becomes the pattern "%", so every non-deleted row is listed.
            Call RentData("rent_id", "")


        End If

            ' Moving to index 0 can raise SelectedIndexChanged, which queries again only if that
            ' item is "Deposit" or "Rent".
            cbcsearch.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' searchby is placed in the SQL text as a column name, while searchValue is bound as a
    ''' parameter with "%" appended. For example, "50" matches deposits 500 and 5000 but not 150.
    ''' </summary>
    Sub RentData(ByVal searchby As String, ByVal searchValue As String)
        Try

            Dim adapter As New SqlCeDataAdapter
            Dim ds As New DataSet
            sql = "Select rent_id as [Rent Detail ID],pid as [Property ID],cid as [Customer ID],  start_date as [Start Date],end_date as [End Date], Deposit, Rent from rent_detail where " & searchby & " like @searchValue and [delete]='No'"
            cmd = New SqlCeCommand(sql, con)
            cmd.Parameters.AddWithValue("@searchValue", searchValue & "%")
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            adapter.SelectCommand = cmd
            adapter.Fill(ds, "rent_detail")
            dgrent_detail.DataSource = ds.Tables(0)
            If ds.Tables(0).Rows.Count <= 0 Then
                lblviewrentdetail.Text = "No record to display"
            Else
                con.Close()
                lblviewrentdetail.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show("Error " & ex.Message.ToString)
            ' On Yes, the message is kept in exBody and the worker starts only if it is idle, so
            ' an error raised while a report is running starts no second report.
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                exBody = ex.Message.ToString
                If Not bwerror_view_rent_detail.IsBusy Then bwerror_view_rent_detail.RunWorkerAsync()
            End If


        Finally
            cmd.Dispose()
            con.Close()
        End Try
    End Sub

    Private Sub cbcsearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbcsearch.SelectedIndexChanged
        
        ' Only "Deposit" and "Rent" run a query; any other choice leaves the grid as it is.
        If cbcsearch.Text = "Deposit" Then
            Call RentData("deposit", txtsearch.Text)
        ElseIf cbcsearch.Text = "Rent" Then
            Call RentData("rent", txtsearch.Text)

        End If

    End Sub


    ''' <summary>
    ''' Each keystroke runs a new query with the current search choice.
    ''' </summary>
    Private Sub txtsearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearch.TextChanged
        
        If cbcsearch.Text = "Deposit" Then
            Call RentData("deposit", txtsearch.Text)
        ElseIf cbcsearch.Text = "Rent" Then
            Call RentData("rent", txtsearch.Text)
        End If
    End Sub

    Private Sub dgrent_detail_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgrent_detail.CellClick
        ' A click on the column headers picks no row.
        If e.RowIndex = -1 Then
            Return
        End If
        id = dgrent_detail.CurrentCell.Value.ToString
        ' The first character of the clicked value picks the screen: "P" opens the property, "C"
        ' opens the customer, and anything else, an empty value too, does nothing.
        ss = Strings.Left(id, 1)

        ' In this mode the Rent Detail ID from the row's first column is passed back, whichever
        ' cell was clicked.
        If fromflag = "RentPayment" Then
            Label2.Text = ""
            id = dgrent_detail.CurrentRow.Cells(0).Value.ToString
            Dim rp As New Rent_Payment("Veiw_Rent_Detail", id)
            
            rp.MdiParent = m

            rp.Show()
            Me.Close()
        Else
            If ss = "P" Then
                Dim vp As New View_Property("View_RentDetail", id)
                vp.MdiParent = m
                vp.Show()
            ElseIf ss = "C" Then
                Dim vc As New View_Customer("View_RentDetail", id)
                vc.MdiParent = m
                vc.Show()
            End If
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' id is the last value set by a cell click, or Nothing if no cell was clicked.
        If fromflag = "RentPayment" Then
           
            Dim rp As New Rent_Payment("Veiw_Rent_Detail", id)
            rp.MdiParent = m
            rp.Show()
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub bwerror_view_rent_detail_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_view_rent_detail.DoWork
        ' Runs on the worker thread, away from the UI thread.
        sendErrorReport()
    End Sub

    Private Sub dgrent_detail_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles dgrent_detail.CellFormatting
        ' Header cells have row or column index -1 and no grid cell, so indexing them would throw.
        If e.RowIndex = -1 Or e.ColumnIndex = -1 Then
            Return
        End If

        ' Values that are not null become the cell tooltip, and a DBNull value clears it.
        If Not IsDBNull(dgrent_detail(e.ColumnIndex, e.RowIndex).Value) Then
            dgrent_detail(e.ColumnIndex, e.RowIndex).ToolTipText = dgrent_detail(e.ColumnIndex, e.RowIndex).Value.ToString
            Return
        End If

        dgrent_detail(e.ColumnIndex, e.RowIndex).ToolTipText = String.Empty
    End Sub
End Class
