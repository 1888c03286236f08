''' <summary>
''' The main window: an MDI container whose menu opens each screen once, inside it.
''' </summary>
Public Class RealEstate_Main
    ''' <summary>
    ''' cu is kept in a field so that the worker's completion handler, which runs later, closes the
    ''' same dialog instance that the menu click showed.
    ''' </summary>
    Dim cu As checking_updates

    ''' <summary>
    ''' With no company stored yet, the company form opens first; it leads on to Email setup.
    ''' </summary>
    Private Sub RealEstate_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' getcomp must run before the compflag test, because getcomp is what sets compflag.
        getcomp()
        If compflag Then
            openChild(New company("New"))
        End If
        ' Any value other than the exact text "True" in the UserInfo section's Send entry starts
        ' the worker, and this check happens each time this window loads.
        If ReadIni(strfilepath, "UserInfo", "Send", "") <> "True" Then
            bw_userinfo.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Reads the stored company into the module's comp fields; compflag is set when there is none.
    ''' </summary>
    Public Shared Sub getcomp()
        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            sql = "select comid,cname,address,phone_no,Licence_no,website,email,fax,clogo from company"
            cmd = New SqlCeCommand(sql, con)
            Dim dr As SqlCeDataReader = cmd.ExecuteReader()
            ' compflag is set True before the loop and cleared by each row read, so it stays True
            ' only when the company table has no rows. With several rows, the last row read
            ' supplies the comp fields.
            compflag = True
            While dr.Read
                comid = dr.GetString(0)
                compname = dr.GetString(1)
                compadd = dr.GetString(2)
                compmob = dr.GetString(3)
                complicense = dr.GetString(4)
                compweb = dr.GetString(5)
                compemail = dr.GetString(6)
                compfax = dr.GetString(7)
                ' TryCast gives Nothing instead of throwing when clogo is not a byte array, for
                ' example a DBNull, so a company without a logo leaves compblob as Nothing.
                compblob = TryCast(dr.GetValue(8), Byte())
                compflag = False
            End While
            dr.Close()
            cmd.Dispose()
        Catch ex As Exception
            MessageBox.Show("Error " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' getcomp is Shared, so it reaches the error worker through m and not through Me.
                ' The IsBusy test keeps RunWorkerAsync from throwing while a report is already
                ' being sent.
                If Not m.bwerror_main.IsBusy Then m.bwerror_main.RunWorkerAsync()
            End If
        Finally
            con.Close()
        End Try
    End Sub

    Private Sub openChild(ByVal child As Form)
        ' The child is given this window as its MDI parent and shown only when IsOpen returns
        ' False for it. Otherwise the new instance is never shown.
        If Not IsOpen(child) Then
            child.MdiParent = Me
            child.Show()
        End If
    End Sub

    Private Sub CompanyDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyDetailsToolStripMenuItem.Click
        openChild(New company("Main"))
    End Sub

    Private Sub EmailSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailSetupToolStripMenuItem.Click
        openChild(New emailSetup())
    End Sub

    Private Sub BackupRestoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupRestoreToolStripMenuItem.Click
        openChild(New bacup_restore())
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub NewSaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSaleToolStripMenuItem.Click
        openChild(New sale())
    End Sub

    Private Sub RentDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RentDetailsToolStripMenuItem.Click
        openChild(New view_rent_detail())
    End Sub

    Private Sub RentPaymentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RentPaymentToolStripMenuItem.Click
        openChild(New Rent_Payment())
    End Sub

    Private Sub ViewRentPaymentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewRentPaymentsToolStripMenuItem.Click
        openChild(New View_Rent_Payment())
    End Sub

    Private Sub LoginDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoginDetailsToolStripMenuItem.Click
        openChild(New viewlogin_det())
    End Sub

    Private Sub ReportBugToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportBugToolStripMenuItem.Click
        openChild(New report_bug())
    End Sub

    ''' <summary>
    ''' The dialog stays up, modal, while the worker asks for the newest version; the worker's end
    ''' closes it, and so does its Cancel.
    ''' </summary>
    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        ' A new dialog is made on each click. The worker is started before ShowDialog because
        ' ShowDialog blocks until the dialog is closed.
        cu = New checking_updates()
        bw_updates_explicit.RunWorkerAsync()
        cu.ShowDialog(Me)
    End Sub

    Private Sub bw_updates_explicit_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bw_updates_explicit.DoWork
        ' The answer goes into the shared updateavail, not e.Result. CancellationPending is copied
        ' into e.Cancel so that the completion handler sees e.Cancelled when the dialog's Cancel
        ' asked for it.
        updateavail = Updater()
        e.Cancel = bw_updates_explicit.CancellationPending
    End Sub

    ''' <summary>
    ''' Yes downloads the setup into the program's folder and starts REMS again with /u=, which
    ''' mutexCheck hands to the installer.
    ''' </summary>
    Private Sub bw_updates_explicit_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_updates_explicit.RunWorkerCompleted
        ' cu.Close runs first on every completion, cancelled or not, and this is what returns the
        ' blocked ShowDialog call in the click handler.
        cu.Close()
        If e.Cancelled Then
            Return
        End If
        If updateavail Then
            If MessageBox.Show("REMS " & uversion & " (" & ksize & " KB) is available." & vbNewLine & "Do you want to download and install it now?", "REMS Update", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Try
                    ' The file name is fixed, so each download overwrites any earlier setup file
                    ' in the program's folder.
                    Dim setup As String = Application.StartupPath & "\REMS Setup.msi"
                    client.DownloadFile(downuri, setup)
                    ' The quotes keep a setup path that contains spaces together as one argument.
                    ' End then stops this process at once, leaving the new instance to run.
                    Process.Start(Application.ExecutablePath, "/u=""" & setup & """")
                    End
                Catch ex As Exception
                    MessageBox.Show("Error " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
                    If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' In this handler the window's own worker is used, with the same IsBusy
                        ' guard against a second start.
                        If Not bwerror_main.IsBusy Then bwerror_main.RunWorkerAsync()
                    End If
                End Try
            End If
        Else
            MessageBox.Show("REMS is up to date.", "REMS Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' SendMail calls this when the SMTP server refuses an error report; the report then goes by FTP.
    ''' </summary>
    Public Sub alternateEmail(ByVal kind As String)
        ' Only the kind "ErrorReport" is acted on; any other kind returns without doing anything.
        If kind = "ErrorReport" Then
            sendErrorReport()
        End If
    End Sub

    Private Sub bw_userinfo_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bw_userinfo.DoWork
        sendUserInfo()
    End Sub

    Private Sub bwerror_main_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_main.DoWork
        sendErrorReport()
    End Sub

    Private Sub RealEstate_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When exitIsOpen returns True, the user is asked to confirm. Answering No cancels the
        ' close, and every screen stays as it was.
        If exitIsOpen() Then
            If MessageBox.Show("Some screens are still open." & vbNewLine & "Do you want to close REMS?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Return
            End If
        End If
        ' The shared connection is closed and End stops the whole program, hidden forms included,
        ' so a close that is not cancelled always ends REMS.
        con.Close()
        End
    End Sub
End Class
