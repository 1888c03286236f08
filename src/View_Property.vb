''' <summary>
''' From the sale screen, id is the chosen customer and the list holds the properties not yet
''' sold; choosing one fills the sale. From the rent details, id is a property, shown alone.
''' </summary>
Public Class View_Property
    Dim fromflag, id As String

    Sub New(ByVal fromflag As String, ByVal id As String)
        InitializeComponent()
        Me.fromflag = fromflag
        Me.id = id
    End Sub

    Private Sub View_Property_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim daproperty As New SqlCeDataAdapter, dsproperty As New DataSet
        Try
            ' The SQL ends in "and ", and exactly one of the two branches below completes it, so
            ' the later fromflag test must match this one.
            sql = "select pid as [Property ID],address as [Address],status as [Status] from property where [delete]='No' and "
            ' In "SaleDetail" mode, id is a customer and takes no part in the query: every
            ' property whose [delete] is 'No' and whose status is not 'Sold' is listed. Any other
            ' mode lists only the property whose pid equals id.
            If fromflag = "SaleDetail" Then
                sql &= "status<>'Sold'"
            Else
                sql &= "pid=@pid"
            End If
            cmd = New SqlCeCommand(sql, con)
            ' @pid is added only in the mode whose SQL contains it.
            If fromflag <> "SaleDetail" Then
                cmd.Parameters.AddWithValue("@pid", id)
            End If
            daproperty.SelectCommand = cmd
            ' Fill opens the closed shared connection for the query and closes it afterwards. The
            ' Finally closes it again when Fill throws.
            daproperty.Fill(dsproperty, "property")
            dgproperty.DataSource = dsproperty.Tables(0)
            If dsproperty.Tables(0).Rows.Count <= 0 Then
                lblmessage.Text = "No record to display"
            End If
        Catch ex As Exception
            MessageBox.Show("Error " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                bwerror_view_property.RunWorkerAsync()
            End If
        Finally
            con.Close()
        End Try
    End Sub

    Private Sub dgproperty_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgproperty.CellClick
        If fromflag = "SaleDetail" And e.RowIndex >= 0 Then
            ' The customer id this form was opened with goes to a new sale form together with the
            ' chosen Property ID, taken from the first column. The new sale form is shown before
            ' this form closes.
            Dim s As New sale("ViewProperty", id, dgproperty.Rows(e.RowIndex).Cells(0).Value.ToString)
            s.MdiParent = m
            s.Show()
            Me.Close()
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub bwerror_view_property_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_view_property.DoWork
        sendErrorReport()
    End Sub
End Class
