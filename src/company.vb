' A Windows Forms dialog that either captures a new company record or shows the stored one
' read-only, depending on the mode string given to its constructor. In "New" mode the Leave
' handlers set the emailcheck and webcheck flags, and btnnext inserts the row through the shared
' con, cmd and sql before opening the email setup form. In "Main" mode retriveData copies the
' company table into the text boxes and writes any stored logo to comlogo.jpg in the working
' directory, and the picture box then loads the logo from that file. Closing the form disposes
' that image and deletes the file. Errors that are caught are logged and can start a report on the
' bwerror_company background worker.
Imports System.Data.Sql
Imports System.Data.SqlServerCe
Imports System.ComponentModel
Imports System.IO
Imports System.Net.Mail

Public Class company
    ''' <summary>
    ''' Holds the number of rows the insert affected; the save path goes on only when it is exactly
    ''' 1.
    ''' </summary>
    Dim retval As Integer
    Dim imgName As String
    ''' <summary>
    ''' Built in the load handler; in "Main" mode retriveData overwrites it with the stored id from
    ''' column 0.
    ''' </summary>
    Dim comid As String
    Dim logoid As String
    ''' <summary>
    ''' Only "New" and "Main" are branched on. The parameterless constructor leaves this Nothing,
    ''' which gives an editable form with a generated id.
    ''' </summary>
    Dim fromflag As String
    Private daImage As SqlCeDataAdapter
    Dim dsImage As DataSet
    Dim back As Boolean
    ''' <summary>
    ''' Follows CheckBox1; when False the insert sends arrImage as Nothing and skips reading the
    ''' picture box.
    ''' </summary>
    Dim logo As Boolean
    ''' <summary>
    ''' Starts False, so saving is refused until txtemail_Leave has accepted a non-blank address.
    ''' </summary>
    Dim emailcheck As Boolean
    Dim webcheck As Boolean


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal fromflag As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Me.fromflag = fromflag
    End Sub

    Private Sub company_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MinimizeBox = False
        MaximizeBox = False
        ' The website is optional, so this starts True and only txtwebsite_Leave can clear it.
        webcheck = True
        ' The id is built before the mode check, so a form opened with any other mode string also
        ' has one; the "New" branch builds it again with the same call.
        comid = "COM" & autogen("comid", "company", 3)
        If fromflag = "New" Then
            If compflag Then
                MinimizeBox = False
                MaximizeBox = False
            End If
            comid = "COM" & autogen("comid", "company", 3)
            ' Browsing stays off until CheckBox1 is ticked.
            btnbrowse.Enabled = False
        ElseIf fromflag = "Main" Then
            ' Fields are filled first, then locked, and the save-only controls are hidden, so
            ' Button1 is the only way out.
            retriveData()
            txtreadOnly(True)
            btnbrowse.Enabled = False
            Me.CheckBox1.Hide()
            Me.txtimage.Hide()
            Me.btnnext.Hide()
            Me.Button1.Text = "Close"
        End If
    End Sub

    Private Sub btnnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnext.Click
        Dim frmEmailSetup As emailSetup
        frmEmailSetup = New emailSetup()
        Dim mstream As New System.IO.MemoryStream
        Dim arrImage() As Byte
        arrImage = Nothing
        ' Checks run in this order: required fields, then the email flag, then the web flag, and
        ' each failure shows its own message. Phone length is not checked here, so a 9-digit phone
        ' still saves.
        If txtname.Text <> "" And txtphone.Text <> "" And txtemail.Text <> "" Then
            If emailcheck Then
                If webcheck Then
                    Try
                        If logo Then
                            ' Resizing the control does not change pbimage.Image, so the saved
                            ' bytes keep the source image's own size and RawFormat.
                            pbimage.Width = 160
                            pbimage.Height = 100
                            If Not IsNothing(pbimage.Image) Then
                                pbimage.Image.Save(mstream, pbimage.Image.RawFormat)
                                arrImage = mstream.ToArray
                            Else
                                arrImage = Nothing
                            End If
                        End If
                        ' The parameter names added below match these @ placeholders with the
                        ' prefix left off.
                        sql = "insert into company(comid,cname,Licence_no,phone_no,fax,email,website,address,clogo) values (@comid,@cname,@Licence_no,@phone_no,@fax,@email,@website,@address,@clogo)"
                        If con.State = ConnectionState.Closed Then
                            con.Open()
                        End If
                        cmd = New SqlCeCommand(sql, con)
                        cmd.Parameters.AddWithValue("comid", comid)
                        cmd.Parameters.AddWithValue("cname", txtname.Text)
                        cmd.Parameters.AddWithValue("Licence_no", txtlicenseno.Text)
                        cmd.Parameters.AddWithValue("phone_no", txtphone.Text)
                        cmd.Parameters.AddWithValue("fax", txtfax.Text)
                        cmd.Parameters.AddWithValue("email", txtemail.Text)
                        cmd.Parameters.AddWithValue("website", txtwebsite.Text)
                        cmd.Parameters.AddWithValue("address", rtxtaddress.Text)
                        cmd.Parameters.AddWithValue("clogo", arrImage)
                        retval = cmd.ExecuteNonQuery
                        ' On exactly one row: confirm, refresh the main form through getcomp,
                        ' close this form, and show email setup as a child of m.
                        If retval = 1 Then
                            MessageBox.Show("Company successfully saved.", "RealEstate Management", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            RealEstate_Main.getcomp()
                            Me.Close()
                            frmEmailSetup.MdiParent = m
                            frmEmailSetup.Show()
                            cmd.Dispose()
                            con.Close()
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error: " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
                        If MessageBox.Show("Send an error report to the developer?", "Error reporting", _
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            If Not bwerror_company.IsBusy Then bwerror_company.RunWorkerAsync()
                        End If
                    Finally
                        ' Runs on every path, so the shared connection is closed even when
                        ' ExecuteNonQuery throws.
                        cmd.Dispose()
                        con.Close()
                    End Try
                Else
                    MessageBox.Show("Please Enter a valid Web site" & vbNewLine & "E.g http://www.yourdomain.com")
                End If
            Else
                MessageBox.Show("Please enter a valid email ID" & vbNewLine & "e.g abc@xyz.com")
            End If
        Else
            MessageBox.Show("Please enter all required details", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowse.Click
        pbimage.BringToFront()
        pbimage.Show()
        Try
            Dim open As FileDialog
            open = New OpenFileDialog
            ' Restricts the picker to jpg, bmp and gif; a file that still isn't a readable image
            ' makes the Bitmap constructor raise ArgumentException, handled below.
            open.Filter = "Image File (*.jpg;*.bmp;*.gif)|*.jpg;*.bmp;*.gif"
            If open.ShowDialog = Windows.Forms.DialogResult.OK Then
                imgName = open.FileName
                txtimage.Text = imgName
                Dim bmp As New Bitmap(imgName)
                pbimage.SizeMode = PictureBoxSizeMode.StretchImage
                pbimage.Image = bmp
            End If
            open = Nothing

        Catch err As ArgumentException
            ' Clears the remembered path so a failed load leaves no stale file name.
            imgName = ""
            MessageBox.Show(err.Message.ToString)
            WriteToErrorLog(err.Message, err.StackTrace, "Error")
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", _
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If Not bwerror_company.IsBusy Then bwerror_company.RunWorkerAsync()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
            WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", _
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If Not bwerror_company.IsBusy Then bwerror_company.RunWorkerAsync()
            End If

        End Try
    End Sub

    Public Sub retriveData()
        ' FileMode.Create truncates any earlier comlogo.jpg before the query runs, so a company
        ' with no logo cannot show an old one.
        Dim outFile As New FileStream("comlogo.jpg", FileMode.Create, FileAccess.ReadWrite)
        Dim tempArr() As Byte = Nothing
        Dim dr As SqlCeDataReader
        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            sql = "Select * from company"
            cmd = New SqlCeCommand(sql, con)
            ' The scrollable result set only tests HasRows; it is closed and the query runs again
            ' as a forward-only reader for the actual reads.
            dr = cmd.ExecuteResultSet(ResultSetOptions.Scrollable)
            If dr.HasRows Then
                dr.Close()
                dr = cmd.ExecuteReader
                While dr.Read
                    ' Ordinals 0 to 8 assume the table's column order is comid, cname, Licence_no,
                    ' phone_no, fax, email, website, address, clogo, the same order as the insert
                    ' in btnnext.
                    txtname.Text = dr.GetString(1)
                    txtlicenseno.Text = dr.GetString(2)
                    txtphone.Text = dr.GetString(3)
                    txtfax.Text = dr.GetString(4)
                    txtemail.Text = dr.GetString(5)
                    txtwebsite.Text = dr.GetString(6)
                    rtxtaddress.Text = dr.GetString(7)
                    comid = dr.GetString(0)
                    ' A company saved without a logo has none to write.
                    If Not IsDBNull(dr.GetValue(8)) Then
                        tempArr = CType(dr.GetValue(8), Byte())
                        outFile.Write(tempArr, 0, tempArr.Length)
                    End If
                    outFile.Close()
                    outFile = Nothing
                End While
                ' tempArr is set only when a non-null logo was written, so the file is loaded only
                ' when it holds image bytes.
                If tempArr IsNot Nothing Then
                    ' Image.FromFile keeps comlogo.jpg locked until the image is disposed, which
                    ' is why closing disposes before deleting.
                    pbimage.Image = System.Drawing.Image.FromFile("comlogo.jpg")
                    pbimage.SizeMode = PictureBoxSizeMode.StretchImage
                    pbimage.Refresh()
                End If
            Else
                ' With an empty table the user may open a fresh form in "New" mode. Exit Sub still
                ' runs the Finally but skips the reopen at the end, so the connection is left
                ' closed.
                If MessageBox.Show("No Company has been stored yet." & vbNewLine & "Do you want add one.", "REMS", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    Dim newcompany As New company("New")
                    newcompany.MdiParent = m
                    newcompany.Show()
                End If
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", _
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If Not bwerror_company.IsBusy Then bwerror_company.RunWorkerAsync()
            End If

        Finally
            ' The loop sets outFile to Nothing after closing it, so this closes the file only when
            ' no row was read or an error came first.
            If outFile IsNot Nothing Then
                outFile.Close()
            End If
            cmd.Dispose()
            con.Close()
        End Try
        ' After the Finally has closed it, the shared connection is reopened, so a normal return
        ' leaves it open.
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The browse button and the logo flag always change together, so a picked image is saved
        ' only while the box stays ticked.
        If CheckBox1.Checked = True Then
            btnbrowse.Enabled = True
            logo = True
        Else
            btnbrowse.Enabled = False
            logo = False
        End If
    End Sub

    Private Sub txtphone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtphone.KeyPress
        ' A True result from validnumkey marks the key handled, which suppresses the character and
        ' shows the hint; False lets the key through and clears the hint.
        e.Handled = validnumkey(Asc(e.KeyChar))
        If e.Handled Then
            lblcompany.Text = "Enter Numbers only"
        Else
            lblcompany.Text = ""
        End If
    End Sub

    Private Sub txtfax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtfax.KeyPress
        e.Handled = validnumkey(Asc(e.KeyChar))
        If e.Handled Then
            lblcompany.Text = "Enter Numbers only"
        Else
            lblcompany.Text = ""
        End If
    End Sub

    Private Sub txtemail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtemail.Leave
        ' A blank field leaves emailcheck as it was, but btnnext's required-field test still
        ' rejects a blank email.
        If txtemail.Text <> "" Then
            If Not EmailAddressCheck(txtemail.Text) Then
                emailcheck = False
            Else
                emailcheck = True
            End If
        End If

    End Sub

    Private Sub txtname_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtname.KeyPress
        ' Uses validcharkey, the letters-only counterpart of the phone check, with the same
        ' suppress-and-hint pattern.
        e.Handled = validcharkey(Asc(e.KeyChar))
        If e.Handled Then
            lblcompany.Text = "Enter Alphabets only"
        Else
            lblcompany.Text = ""
        End If
    End Sub

    Private Sub txtlicenseno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtlicenseno.KeyPress
        e.Handled = validnumcharkey(Asc(e.KeyChar))
        If e.Handled Then
            lblcompany.Text = "Enter AlphaNumeric Char only"
        Else
            lblcompany.Text = ""
        End If
    End Sub

    Private Sub txtname_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtname.Leave
        If txtname.Text = "" Then
            lblcompany.Text = "Please Enter Company Name"
        Else
            lblcompany.Text = ""
        End If
        ' Trimming happens after the emptiness test, so a name of only spaces passes here, becomes
        ' blank, and is then rejected by btnnext.
        txtname.Text = txtname.Text.Trim
    End Sub

    Private Sub txtlicenseno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtlicenseno.Leave
        txtlicenseno.Text = txtlicenseno.Text.Trim
    End Sub

    Private Sub txtphone_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtphone.Leave
        If txtphone.Text = "" Then
            lblcompany.Text = "Enter a phone number"
        ElseIf txtphone.Text.Length < 10 Then
            lblcompany.Text = "Enter atleast 10 digit"
        Else
            lblcompany.Text = ""
        End If
        txtphone.Text = txtphone.Text.Trim
    End Sub

    Private Sub txtfax_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtfax.Leave
        txtfax.Text = txtfax.Text.Trim
    End Sub

    Private Sub txtwebsite_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwebsite.Leave
        If txtwebsite.Text <> "" Then
            If validwebaddress(txtwebsite.Text) Then
                lblcompany.Text = ""
                webcheck = True
            Else
                MessageBox.Show("Please Enter a valid Web site" & vbNewLine & "E.g http://www.yourdomain.com")
                webcheck = False
            End If
        Else
            ' An empty website counts as valid, so it resets the flag that a previous invalid
            ' entry may have cleared.
            webcheck = True
        End If
    End Sub

    ''' <summary>
    ''' Covers only the text fields; the logo controls are disabled or hidden separately in the load
    ''' handler.
    ''' </summary>
    Public Sub txtreadOnly(ByVal flag As Boolean)
        txtname.ReadOnly = flag
        txtemail.ReadOnly = flag
        txtlicenseno.ReadOnly = flag
        rtxtaddress.ReadOnly = flag
        txtwebsite.ReadOnly = flag
        txtfax.ReadOnly = flag
        txtphone.ReadOnly = flag
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        If Not IsNothing(pbimage.Image) Then
            pbimage.Image.Dispose()
            IO.File.Delete("comlogo.jpg")
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker's thread. Callers check IsBusy first because RunWorkerAsync throws if the
    ''' worker is already running.
    ''' </summary>
    Private Sub bwerror_company_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_company.DoWork
        sendErrorReport()
    End Sub

    Private Sub company_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing first releases the lock Image.FromFile holds on comlogo.jpg, so the delete can
        ' succeed. In "New" mode the image came from the user's own file, and only comlogo.jpg in
        ' the working directory is deleted.
        If Not IsNothing(pbimage.Image) Then
            pbimage.Image.Dispose()
            IO.File.Delete("comlogo.jpg")
        End If
    End Sub

End Class
