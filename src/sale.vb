' Records a property sale from a form: the user fills in customer, property and sale IDs and a
' date. Saving inserts a sale row, marks the property Sold and flags the customer as linked, all
' through the shared connection. The Load handler reads the fromflag and IDs set by the
' constructors to prefill the ID boxes, so they must be set before the form is shown. The browse
' buttons close this form and open customer or property lists with the "SaleDetail" flag. Save
' failures are shown, logged and optionally reported on a background worker, while the focus and
' hover handlers only set or clear a status hint.
Imports System.Data.SqlServerCe
Public Class sale

    ''' <summary>
    ''' Holds the row count from the latest ExecuteNonQuery; only the insert's count is shown to the
    ''' user.
    ''' </summary>
    Dim retval As Integer
    ''' <summary>
    ''' fromflag picks which IDs Load copies into the text boxes; cid and pid are the IDs passed in
    ''' by whoever opened the form.
    ''' </summary>
    Dim fromflag As String, cid As String, pid As String, exBody As String

    ''' <summary>
    ''' With this constructor fromflag stays Nothing, so Load prefills no IDs.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' A fromflag of "ViewCustomer" makes Load copy cid into the customer box.
    ''' </summary>
    Sub New(ByVal fromflag As String, ByVal cid As String)
        InitializeComponent()
        Me.fromflag = fromflag
        Me.cid = cid
    End Sub

    ''' <summary>
    ''' A fromflag of "ViewProperty" makes Load fill both the customer and property boxes.
    ''' </summary>
    Sub New(ByVal fromflag As String, ByVal cid As String, ByVal pid As String)
        InitializeComponent()
        Me.fromflag = fromflag
        Me.cid = cid
        Me.pid = pid
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.Close()
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' All three IDs must be non-empty, while the date always has a value from the picker; any
        ' empty box shows the message in the Else branch and writes nothing.
        If txtcid.Text <> "" And txtpid.Text <> "" And txtsid.Text <> "" Then
            'save the details
            Try
                'if db is closed then open db
                If con.State = ConnectionState.Closed Then con.Open()

                'insert into sale
                sql = "insert into sale values(?,?,?,?,?)"
                ' The statement uses positional ? markers, so parameters bind in the order they
                ' are added and must follow the sale table's column order; the @ names are only
                ' labels.
                cmd = New SqlCeCommand(sql, con)
                cmd.Parameters.AddWithValue("@sid", txtsid.Text)
                cmd.Parameters.AddWithValue("@cid", txtcid.Text)
                cmd.Parameters.AddWithValue("@pid", txtpid.Text)
                ' Stored as text in the current culture's short date format, so the stored form
                ' depends on the machine's regional settings.
                cmd.Parameters.AddWithValue("@sale_date", FormatDateTime(dtpsale.Value, DateFormat.ShortDate))
                ' Each new sale gets "No" in its fifth column.
                cmd.Parameters.AddWithValue("@delete", "No")
                retval = cmd.ExecuteNonQuery()
                MessageBox.Show(retval & " record added", "Insert Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cmd.Dispose()

                'update property status
                sql = "update property set status ='Sold' where pid =?"
                ' Runs after the insert on the same connection; retval is overwritten here and
                ' below without being shown, so a pid that matches no property updates zero rows
                ' without notice.
                cmd = New SqlCeCommand(sql, con)
                cmd.Parameters.AddWithValue("@pid", txtpid.Text)
                retval = cmd.ExecuteNonQuery()
                cmd.Dispose()

                'update linked field in customer
                sql = "Update customer set linked='Yes' where cid=?"
                cmd = New SqlCeCommand(sql, con)
                cmd.Parameters.AddWithValue("@cid", txtcid.Text)
                retval = cmd.ExecuteNonQuery()
                cmd.Dispose()

                'clear the form
                txtsid.Text = "S" & autogen("sid", "sale", 1)
                ' The sale ID was just regenerated; clearData empties only the customer and
                ' property boxes, keeping the new ID and the chosen date for the next entry.
                clearData()
            Catch ex As Exception
                ' Any failing step jumps here before the ID is regenerated or the boxes cleared,
                ' so the user's entries stay on the form for another try.
                MessageBox.Show("Error " & ex.Message.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

                'write to error log file
                WriteToErrorLog(ex.Message, ex.StackTrace, "Error")

                'ask user to send error report - Yes or No?
                If MessageBox.Show("Send an error report to the developer?", "Error reporting", _
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The report is sent off the UI thread; if an earlier report is still running,
                    ' no new one starts.
                    If Not bwerror_sale.IsBusy Then bwerror_sale.RunWorkerAsync()
                Else
                    Return
                End If

                Return
            End Try
        Else
            MessageBox.Show("Please Enter all required details", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
    End Sub

    ''' <summary>
    ''' Resets only the two ID boxes; the sale ID box and the date picker are left as they are.
    ''' </summary>
    Public Sub clearData()
        txtcid.Text = ""
        txtpid.Text = ""
    End Sub

    ''' <summary>
    ''' Runs once when the form is shown, after a constructor has set fromflag, cid and pid.
    ''' </summary>
    Private Sub sale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Autogenerate sale ID
        txtsid.Text = "S" & autogen("sid", "sale", 1)

        ' Any other fromflag, including Nothing from the parameterless constructor, leaves both ID
        ' boxes empty.
        If fromflag = "ViewCustomer" Then
            txtcid.Text = cid
        ElseIf fromflag = "ViewProperty" Then
            txtcid.Text = cid
            txtpid.Text = pid
        End If

        'set date time picker's default date
        dtpsale.Value = Date.Today
    End Sub

    Private Sub btnbrowsecid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowsecid.Click
        ' This form closes before the list is shown, so anything typed here is discarded; the list
        ' only receives the "SaleDetail" flag.
        Dim vc As View_Customer = New View_Customer("SaleDetail")
        vc.MdiParent = m
        Me.Close()
        vc.Show()
    End Sub

    Private Sub btnbrowsepid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowsepid.Click
        ' A customer ID must be in the box first, but the list is given the cid field passed to
        ' this form's constructor, not the text box contents.
        If txtcid.Text <> "" Then
            Dim vp As View_Property = New View_Property("SaleDetail", cid)
            vp.MdiParent = m
            Me.Close()
            vp.Show()
        Else
            MessageBox.Show("Please select Customer ID first.", "Sale Detail info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker's own thread and is started only from the save error path.
    ''' </summary>
    Private Sub bwerror_sale_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_sale.DoWork
        'send error report on different thread
        sendErrorReport()
    End Sub

    Private Sub btnbrowsecid_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowsecid.Enter
        ' Focus and hover show the same hint, and the matching Leave and MouseLeave handlers clear
        ' it, so a hint lasts only while the control is active.
        m.ToolStripStatusLabel1.Text = "Select a Customer to add to the Sale record"
    End Sub

    Private Sub btnbrowsecid_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowsecid.Leave
        m.ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub btnbrowsecid_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowsecid.MouseHover
        m.ToolStripStatusLabel1.Text = "Select a Customer to add to the Sale record"
    End Sub

    Private Sub btnbrowsecid_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowsecid.MouseLeave
        m.ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub btnbrowsepid_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowsepid.Enter
        m.ToolStripStatusLabel1.Text = "Select a Property to add to the Sale record"
    End Sub

    Private Sub btnbrowsepid_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowsepid.Leave
        m.ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub btnbrowsepid_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowsepid.MouseHover
        m.ToolStripStatusLabel1.Text = "Select a Property to add to the Sale record"
    End Sub

    Private Sub btnbrowsepid_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowsepid.MouseLeave
        m.ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub dtpsale_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpsale.MouseHover
        ' The date picker follows the same pattern as the buttons: set the hint on hover or focus,
        ' clear it when the pointer or focus leaves.
        m.ToolStripStatusLabel1.Text = "Select the Date on which the Property was sold"
    End Sub

    Private Sub dtpsale_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpsale.MouseLeave
        m.ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub dtpsale_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpsale.Enter
        m.ToolStripStatusLabel1.Text = "Select the Date on which the Property was sold"
    End Sub

    Private Sub dtpsale_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpsale.Leave
        m.ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub btnsave_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Enter
        ' Keyboard focus and mouse hover show the same save hint, so users get it from either
        ' path.
        m.ToolStripStatusLabel1.Text = "Save the entered record to the DataBase"
    End Sub

    Private Sub btnsave_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Leave
        m.ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub btnsave_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.MouseHover
        m.ToolStripStatusLabel1.Text = "Save the entered record to the DataBase"
    End Sub

    Private Sub btnsave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.MouseLeave
        m.ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub btncancel_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.MouseHover
        m.ToolStripStatusLabel1.Text = "Close this form"
    End Sub

    Private Sub btncancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.MouseLeave
        m.ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub btncancel_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Enter
        ' Tabbing onto Cancel shows the same hint as hovering over it.
        m.ToolStripStatusLabel1.Text = "Close this form"
    End Sub

    Private Sub btncancel_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Leave
        m.ToolStripStatusLabel1.Text = ""
    End Sub
End Class
