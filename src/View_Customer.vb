''' <summary>
''' Lists the customers, or only the one whose id is given. From the sale screen, choosing a row
''' starts a sale for that customer.
''' </summary>
Public Class View_Customer
    ''' <summary>
    ''' With the one-argument constructor, id stays Nothing, and the query then lists every
    ''' customer.
    ''' </summary>
    Dim fromflag, id As String

    Sub New(ByVal fromflag As String)
        InitializeComponent()
        Me.fromflag = fromflag
    End Sub

    Sub New(ByVal fromflag As String, ByVal id As String)
        InitializeComponent()
        Me.fromflag = fromflag
        Me.id = id
    End Sub

    Private Sub View_Customer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dacustomer As New SqlCeDataAdapter, dscustomer As New DataSet
        ' con is not opened here. Fill opens a closed connection itself and closes it again, and
        ' the Finally closes it in any case.
        Try
            ' When @cid is an empty string, the first test is true and every customer whose
            ' [delete] is 'No' is listed; otherwise only the customer with that cid is listed.
            sql = "select cid as [Customer ID],cname as [Name],ctype as [Type],linked as [Linked] from customer where [delete]='No' and (@cid='' or cid=@cid)"
            cmd = New SqlCeCommand(sql, con)
            ' If(id, "") turns a Nothing id into an empty string, so the parameter always has a
            ' value.
            cmd.Parameters.AddWithValue("@cid", If(id, ""))
            dacustomer.SelectCommand = cmd
            dacustomer.Fill(dscustomer, "customer")
            dgcustomer.DataSource = dscustomer.Tables(0)
            If dscustomer.Tables(0).Rows.Count <= 0 Then
                lblmessage.Text = "No record to display"
            End If
        Catch ex As Exception
            MessageBox.Show("Error " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                bwerror_view_customer.RunWorkerAsync()
            End If
        Finally
            con.Close()
        End Try
    End Sub

    Private Sub dgcustomer_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgcustomer.CellClick
        ' A click acts only in "SaleDetail" mode. RowIndex -1 is the header row and is ignored.
        ' Cells(0) holds the Customer ID, the first column of the select.
        If fromflag = "SaleDetail" And e.RowIndex >= 0 Then
            Dim s As New sale("ViewCustomer", dgcustomer.Rows(e.RowIndex).Cells(0).Value.ToString)
            s.MdiParent = m
            s.Show()
            ' The new sale form is shown before this form closes.
            Me.Close()
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub bwerror_view_customer_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_view_customer.DoWork
        sendErrorReport()
    End Sub
End Class
