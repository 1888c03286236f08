''' <summary>
''' Records a payment against a rent detail. The balance is that rent detail's rent less the
''' amount paid.
''' </summary>
Public Class Rent_Payment
    ''' <summary>
    ''' fromflag and rent_id are set only by the two-argument constructor. With the parameterless
    ''' constructor both stay Nothing, and rent stays 0.
    ''' </summary>
    Dim fromflag, rent_id As String
    Dim rent As Decimal
    Dim retval As Integer

    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' view_rent_detail passes the chosen rent detail's id, with fromflag "Veiw_Rent_Detail".
    ''' </summary>
    Sub New(ByVal fromflag As String, ByVal rent_id As String)
        InitializeComponent()
        Me.fromflag = fromflag
        Me.rent_id = rent_id
    End Sub

    Private Sub Rent_Payment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The id is "RP" followed by what autogen returns for rent_payment's rpid column. The same
        ' call runs again after each save, so the next payment gets a fresh id.
        txtrpid.Text = "RP" & autogen("rpid", "rent_payment", 2)
        dtpdate_pay.Value = Date.Today
        ' The rent is looked up only in this mode. Otherwise rent stays 0, and the balance shows
        ' the negative of the amount typed: for example, typing 500 shows -500.
        If fromflag = "Veiw_Rent_Detail" Then
            txtrent_id.Text = rent_id
            Try
                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If
                sql = "select rent from rent_detail where rent_id=@rent_id"
                cmd = New SqlCeCommand(sql, con)
                cmd.Parameters.AddWithValue("@rent_id", rent_id)
                ' If no rent_detail row matches, ExecuteScalar returns Nothing and CDec(Nothing)
                ' gives 0. A DBNull rent makes CDec throw, which ends in the Catch.
                rent = CDec(cmd.ExecuteScalar())
                cmd.Dispose()
            Catch ex As Exception
                MessageBox.Show("Error " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
                If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If Not bwerror_rent_payment.IsBusy Then bwerror_rent_payment.RunWorkerAsync()
                End If
            Finally
                con.Close()
            End Try
        End If
    End Sub

    Private Sub btnbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowse.Click
        ' The list is given m as its MDI parent, and this form is closed before the list is shown.
        Dim vr As New view_rent_detail("RentPayment")
        vr.MdiParent = m
        Me.Close()
        vr.Show()
    End Sub

    Private Sub txtamount_paid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamount_paid.KeyPress
        ' When validnumkey returns True, the key is swallowed and the message is shown. Otherwise
        ' the key goes through and the message is cleared.
        e.Handled = validnumkey(Asc(e.KeyChar))
        If e.Handled Then
            lblmessage.Text = "Enter Numbers only"
        Else
            lblmessage.Text = ""
        End If
    End Sub

    Private Sub txtamount_paid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtamount_paid.TextChanged
        ' Val reads only the leading number of the text and gives 0 for empty text, so clearing
        ' the box shows the full rent. For example, a rent of 12000 and "4500" give a balance of
        ' 7500.
        txtbalance.Text = rent - Val(txtamount_paid.Text)
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' The balance box is not tested here because TextChanged fills it whenever the amount
        ' changes.
        If txtrpid.Text <> "" And txtrent_id.Text <> "" And cbcmonth.Text <> "" And txtamount_paid.Text <> "" Then
            Try
                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If
                sql = "insert into rent_payment(rpid,rent_id,month_pay,date_pay,amount_paid,Balance,[delete]) values(@rpid,@rent_id,@month_pay,@date_pay,@amount_paid,@Balance,@delete)"
                cmd = New SqlCeCommand(sql, con)
                cmd.Parameters.AddWithValue("@rpid", txtrpid.Text)
                cmd.Parameters.AddWithValue("@rent_id", txtrent_id.Text)
                cmd.Parameters.AddWithValue("@month_pay", cbcmonth.Text)
                cmd.Parameters.AddWithValue("@date_pay", dtpdate_pay.Value.Date)
                ' CDec throws on text it cannot read as a number, such as pasted letters that
                ' bypass the KeyPress filter, and the error then goes to the Catch.
                cmd.Parameters.AddWithValue("@amount_paid", CDec(txtamount_paid.Text))
                ' The balance is read back from the box, not recomputed, so the stored value is
                ' the one the user saw.
                cmd.Parameters.AddWithValue("@Balance", CDec(txtbalance.Text))
                cmd.Parameters.AddWithValue("@delete", "No")
                retval = cmd.ExecuteNonQuery()
                cmd.Dispose()
                MessageBox.Show(retval & " record added", "Insert Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' A new id is generated and the amount is cleared, which through TextChanged
                ' resets the balance to the full rent. The rent id, month and date are kept for
                ' the next entry.
                txtrpid.Text = "RP" & autogen("rpid", "rent_payment", 2)
                txtamount_paid.Clear()
            Catch ex As Exception
                MessageBox.Show("Error " & ex.Message.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
                If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If Not bwerror_rent_payment.IsBusy Then bwerror_rent_payment.RunWorkerAsync()
                End If
            Finally
                con.Close()
            End Try
        Else
            MessageBox.Show("Please Enter all required details", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub bwerror_rent_payment_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_rent_payment.DoWork
        sendErrorReport()
    End Sub
End Class
