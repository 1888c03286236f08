''' <summary>
''' The main window and the screens its menu opens: company, email setup, login details, backup and
''' restore, bug report, error log and the update check.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' A company is entered when none is stored, then shown read-only. The logo is a 20 by 10
    ''' bitmap painted red and saved as logo.bmp in the current directory. Reset makes that
    ''' directory Folder, so FileAnswer at 154 names the same file.
    ''' </summary>
    <Fact>
    Public Sub ACompanyIsSavedThenShownReadOnlyWithItsLogo()
        Run(Sub()
                Dim logo As New Bitmap(20, 10)
                Graphics.FromImage(logo).Clear(Color.Red)
                logo.Save("logo.bmp", Imaging.ImageFormat.Bmp)
                m.Show()
                ' This disposes whatever child screens showing the main window opened, so only the
                ' screens the company menu item opens are open below.
                For Each child As Form In m.MdiChildren
                    child.Dispose()
                Next
                ' This is the answer to the "No Company has been stored yet" box. Without it, the
                ' box would be answered No and no entry screen would open.
                Replies.Enqueue(DialogResult.Yes)
                m.CompanyDetailsToolStripMenuItem.PerformClick()
                Assert.Equal("REMS: No Company has been stored yet." & vbNewLine & "Do you want add one.", Boxes.Single())
                ' Two company screens are now open. The one already shown is read-only and empty,
                ' and the one the Yes opened is editable. Each is picked by its name box's
                ' ReadOnly flag.
                Dim empty As company = Application.OpenForms.OfType(Of company)().First(Function(c) c.txtname.ReadOnly)
                Dim entry As company = Application.OpenForms.OfType(Of company)().Single(Function(c) Not c.txtname.ReadOnly)
                entry.txtname.Text = "Acme Homes"
                entry.txtphone.Text = "0123456789"
                entry.txtemail.Text = "info@acme.example"
                ' Focus is moved out of the email box so its leave handling runs as it would after
                ' a user typed there.
                Leave(entry.txtemail, entry.txtname)
                entry.CheckBox1.Checked = True
                ' The UI timer waits about a second (20 ticks of 50 ms) before it types this name
                ' into the open dialog and presses its button.
                FileAnswer = Path.Combine(Folder, "logo.bmp")
                entry.btnbrowse.PerformClick()
                ' Saving shows the success box, sets compname to "Acme Homes", comid to "COM1" and
                ' compflag to False, and opens email setup inside the main window.
                entry.btnnext.PerformClick()
                Assert.Contains("RealEstate Management: Company successfully saved.", Boxes)
                Assert.Equal({"Acme Homes", "COM1"}, {compname, comid})
                Assert.False(compflag)
                Assert.Same(m, Opened(Of emailSetup)().MdiParent)

                ' The read-only screen opened before the save is closed, so the next opening shows
                ' the stored company in a fresh screen.
                empty.Button1.PerformClick()
                m.CompanyDetailsToolStripMenuItem.PerformClick()
                Dim shown As company = Opened(Of company)()
                Assert.True(shown.txtname.ReadOnly)
                Assert.Equal({"Acme Homes", "0123456789", "info@acme.example"}, {shown.txtname.Text, shown.txtphone.Text, shown.txtemail.Text})
                ' Pixel (5, 5) lies inside the 20 by 10 logo. It matches red only if the saved
                ' bitmap was loaded into the picture box.
                Assert.Equal(Color.Red.ToArgb(), CType(shown.pbimage.Image, Bitmap).GetPixel(5, 5).ToArgb())
                shown.Button1.PerformClick()
            End Sub)
    End Sub

    ''' <summary>
    ''' A company stored with a NULL last column is shown with no picture.
    ''' </summary>
    <Fact>
    Public Sub ACompanyWithoutALogoIsShownAndNoLogoFileIsLeftOpen()
        Run(Sub()
                m.Show()
                For Each child As Form In m.MdiChildren
                    child.Dispose()
                Next
                ' No company is stored yet, so the box is shown. With no replies queued it is
                ' answered No.
                m.CompanyDetailsToolStripMenuItem.PerformClick()
                ' FileMode.Open throws if comlogo.jpg is missing, and FileShare.None throws if the
                ' company screen still holds it open. Either one fails the test here.
                Using logoFile As New FileStream("comlogo.jpg", FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                End Using
                Opened(Of company)().Button1.PerformClick()
                Sql("insert into company values('COM1','Acme Homes','','0123456789','','info@acme.example','','1 High Street',NULL)")
                m.CompanyDetailsToolStripMenuItem.PerformClick()
                Dim shown As company = Opened(Of company)()
                Assert.Equal({"Acme Homes", "1 High Street"}, {shown.txtname.Text, shown.rtxtaddress.Text})
                Assert.Null(shown.pbimage.Image)
                ' The same single box is the only one over both openings, so opening a stored
                ' company asks nothing.
                Assert.Equal({"REMS: No Company has been stored yet." & vbNewLine & "Do you want add one."}, Boxes)
            End Sub)
    End Sub

    ''' <summary>
    ''' A Gmail profile is saved both as a row in the email table and as a section of the email ini
    ''' file.
    ''' </summary>
    <Fact>
    Public Sub AnEmailProfileIsSavedToTheDatabaseAndEmailIni()
        Run(Sub()
                m.Show()
                m.EmailSetupToolStripMenuItem.PerformClick()
                Dim setup As emailSetup = Opened(Of emailSetup)()
                setup.txtname.Text = "Office"
                setup.cmbprovider.SelectedItem = "Gmail"
                setup.txtemailfrom.Text = "office@acme.example"
                setup.txttest_email.Text = "test@acme.example"
                setup.txtusername.Text = "office"
                setup.txtpassword.Text = "pw"
                ' The Leave calls run the leave handling of the sender and test address boxes, as
                ' a user moving between fields would.
                Leave(setup.txtemailfrom, setup.txttest_email)
                Leave(setup.txttest_email, setup.txtusername)
                setup.btnsave.PerformClick()
                Assert.Equal("REMS: Email setting saved successfully.", Boxes.Last())
                ' The first profile gets eid 'E1', and its [delete] flag is 'No'.
                Assert.Equal("Office|No", Sql("select ename||'|'||[delete] from email where eid='E1'"))
                ' Picking Gmail as the provider leads to smtp.gmail.com on port 587 in the ini
                ' file.
                Assert.Equal("smtp.gmail.com:587", ReadIni(strEmailFilePath, "Office", "smtp", "") & ":" & ReadIni(strEmailFilePath, "office", "port", ""))
                Assert.Equal("office@acme.example", ReadIni(strEmailFilePath, "Office", "emailfrom", ""))
                ' The password is stored as Base64 of UTF-8 bytes protected with ProtectedData for
                ' the current user, with no extra entropy. The test undoes both steps to get "pw"
                ' back.
                Dim password As Byte() = Convert.FromBase64String(ReadIni(strEmailFilePath, "Office", "password", ""))
                Assert.Equal("pw", Text.Encoding.UTF8.GetString(Security.Cryptography.ProtectedData.Unprotect(password, Nothing, Security.Cryptography.DataProtectionScope.CurrentUser)))
                ' Boxes is cleared so the reopening can be shown to raise no box.
                Boxes.Clear()
                m.EmailSetupToolStripMenuItem.PerformClick()
                Opened(Of emailSetup)()
                Assert.Empty(Boxes)
                ' Reopening the screen leaves one email row and the same smtp value, so opening
                ' alone writes nothing new.
                Assert.Equal("Office|No", Sql("select ename||'|'||[delete] from email"))
                Assert.Equal("smtp.gmail.com", ReadIni(strEmailFilePath, "Office", "smtp", ""))
            End Sub)
    End Sub

    ''' <summary>
    ''' Two login rows are listed, then narrowed to one user, then deleted after two confirmations.
    ''' </summary>
    <Fact>
    Public Sub LoginDetailsAreListedFilteredAndDeletedAfterBothConfirmations()
        Run(Sub()
                Sql("insert into login_det values('admin','Admin','2026-12-01 09:00:00')")
                Sql("insert into login_det values('clerk','User','2026-12-02 10:00:00')")
                m.Show()
                m.LoginDetailsToolStripMenuItem.PerformClick()
                Dim details As viewlogin_det = Opened(Of viewlogin_det)()
                Assert.Equal(2, details.dglogin_det.Rows.Count)
                ' The user combo lists each user once, in the order shown.
                Assert.Equal({"admin", "clerk"}, details.cmbuser.Items.Cast(Of String)())
                details.cmbuser.SelectedItem = "clerk"
                details.btnshow.PerformClick()
                Assert.Equal(1, details.dglogin_det.Rows.Count)
                ' The first cell shows the user name and also carries it as its tooltip.
                Dim cell As DataGridViewCell = details.dglogin_det.Rows(0).Cells(0)
                Assert.Equal("clerk", cell.FormattedValue)
                Assert.Equal("clerk", cell.ToolTipText)

                ' The Yes then No pair answers the two confirmations. The second refusal cancels
                ' the delete, so both rows remain.
                Replies.Enqueue(DialogResult.Yes)
                Replies.Enqueue(DialogResult.No)
                details.btndelete.PerformClick()
                Assert.Equal(2L, Sql("select count(*) from login_det"))
                Replies.Enqueue(DialogResult.Yes)
                Replies.Enqueue(DialogResult.Yes)
                ' After two Yes answers the count goes from 2 to 0. The delete removes both rows
                ' even though the grid showed only "clerk".
                details.btndelete.PerformClick()
                Assert.Equal(0L, Sql("select count(*) from login_det"))
                ' With no rows left, the screen shows its empty message and an empty grid.
                Assert.Equal("No Record to Display", details.lblmessage.Text)
                Assert.Equal(0, details.dglogin_det.Rows.Count)
            End Sub)
    End Sub

    ''' <summary>
    ''' Dropping login_det after the screen opens makes the delete and the reload fail. Each failure
    ''' offers an error report.
    ''' </summary>
    <Fact>
    Public Sub AFailedDeleteAndReloadOfferReportsWhileOneIsStillSent()
        Run(Sub()
                m.Show()
                m.LoginDetailsToolStripMenuItem.PerformClick()
                Dim details As viewlogin_det = Opened(Of viewlogin_det)()
                Sql("drop table login_det")
                ' The boxes take these answers in the order they appear. Any box after the sixth
                ' is answered No.
                For Each answer As DialogResult In {DialogResult.Yes, DialogResult.Yes, DialogResult.OK, DialogResult.Yes, DialogResult.OK, DialogResult.Yes}
                    Replies.Enqueue(answer)
                Next
                ' While this is set, a box shown by a background worker is left unanswered. This
                ' keeps the first report's worker busy while the second offer is made.
                HoldWorkerBoxes = True
                Try
                    details.btndelete.PerformClick()
                    Assert.Equal(2, Boxes.Where(Function(box) box = "Error reporting: Send an error report to the developer?").Count())
                Finally
                    ' The hold is released in Finally so the worker's box gets answered. The wait
                    ' makes the worker finish before the next test resets the program.
                    HoldWorkerBoxes = False
                    WaitFor(Function() Not details.bwerror_login_det.IsBusy)
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' The database is backed up through Button1 and restored through Button2, each to or from the
    ''' file named in FileAnswer.
    ''' </summary>
    <Fact>
    Public Sub TheDatabaseIsBackedUpAndRestored()
        Run(Sub()
                Dim backup As String = Path.Combine(Folder, "backup.sdf")
                ' Any earlier backup is removed, so File.Exists proves that this run wrote the
                ' file.
                File.Delete(backup)
                Sql("insert into customer values('C1','Ann','Buyer','No','No')")
                m.Show()
                m.BackupRestoreToolStripMenuItem.PerformClick()
                Dim screen As bacup_restore = Opened(Of bacup_restore)()
                FileAnswer = backup
                screen.Button1.PerformClick()
                Assert.True(File.Exists(backup))
                ' The row is deleted after the backup, so its return after the restore shows that
                ' the backup was read back.
                Sql("delete from customer")
                screen.Button2.PerformClick()
                Assert.Equal({"REMS DB: DataBase backup successfully", "REMS DB: Database restored successfully"}, Boxes)
                Assert.Equal("Ann", Sql("select cname from customer where cid='C1'"))
                ' Restoring from REMS.sdf, the live database file itself, still reports success
                ' and keeps the data.
                FileAnswer = Path.Combine(Folder, "REMS.sdf")
                screen.Button2.PerformClick()
                Assert.Equal("REMS DB: Database restored successfully", Boxes.Last())
                Assert.Equal("Ann", Sql("select cname from customer where cid='C1'"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AFailedBackupIsWrittenToTheErrorLog()
        Run(Sub()
                m.Show()
                m.BackupRestoreToolStripMenuItem.PerformClick()
                ' A file cannot be created under /proc, so the backup copy fails.
                FileAnswer = "/proc/backup.sdf"
                Opened(Of bacup_restore)().Button1.PerformClick()
                ' The failure box is followed by the report offer. Both are answered No because no
                ' replies are queued.
                Assert.Equal({"REMS DB: Backup not successfull. Please try again later", "Error reporting: Send an error report to the developer?"}, Boxes)
                ' Reset deletes the Errors folder, so this log entry can only come from this
                ' failed backup.
                Assert.Contains("Title: Error", File.ReadAllText(Path.Combine(Folder, "Errors", "errlog.txt")))
            End Sub)
    End Sub

    ''' <summary>
    ''' The bug report screen writes each field to bugReport.dat, one line each.
    ''' </summary>
    <Fact>
    Public Sub ABugReportIsWrittenWithEveryField()
        Run(Sub()
                ' UI points http_proxy at its local server, which answers this URL with 200 and
                ' "ok". Any URL missing from Pages gets 404.
                Pages("http://www.google.com/") = "ok"
                m.Show()
                m.ReportBugToolStripMenuItem.PerformClick()
                Dim report As report_bug = Opened(Of report_bug)()
                report.cmbos.SelectedItem = "Windows 7"
                report.txtoneliner.Text = "Sale not saved"
                report.rtxtrpsteps.Text = "Open a sale and save"
                report.rtxtnrpdetail.Text = "Now and then"
                report.rtxtifeel.Text = "Annoyed"
                report.btnsubmit.PerformClick()
                ' Sending ends when the progress bar is hidden, and the submit button is enabled
                ' again.
                WaitFor(Function() Not report.pbsending.Visible)
                Assert.True(report.btnsubmit.Enabled)
                Dim text As String = File.ReadAllText("bugReport.dat")
                ' Each line must end with CRLF. For the machine id only the label is checked,
                ' since its value varies by machine.
                For Each line As String In {"Operating System: Windows 7", "One liner: Sale not saved", "Reproducible problem: Open a sale and save", "Non-Reproducible Problem: Now and then", "I Feel: Annoyed", "Machine ID: "}
                    Assert.Contains(line & vbCrLf, text)
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' The update check compares the served version text and reports the size of the served setup
    ''' file.
    ''' </summary>
    <Fact>
    Public Sub TheUpdateCheckTellsOfANewerVersionAndOfNone()
        Run(Sub()
                Pages("http://downloads.example/REMS/updates/version.txt") = "1.2.0.0"
                ' 3072 'x' characters are 3072 UTF-8 bytes, and the box reports them as 3 KB.
                Pages("http://downloads.example/REMS/updates/REMS Setup.msi") = New String("x"c, 3072)
                m.Show()
                m.CheckForUpdatesToolStripMenuItem.PerformClick()
                ' The offer is answered No since no reply is queued, so nothing is downloaded.
                Assert.Equal("REMS Update: REMS 1.2.0.0 (3 KB) is available." & vbNewLine & "Do you want to download and install it now?", Boxes.Single())
                Pages("http://downloads.example/REMS/updates/version.txt") = "1.1.0.0"
                m.CheckForUpdatesToolStripMenuItem.PerformClick()
                Assert.Equal("REMS Update: REMS is up to date.", Boxes.Last())
                ' No update-checking screen is left open after either check.
                Assert.False(Application.OpenForms.OfType(Of checking_updates)().Any())
            End Sub)
    End Sub

    ''' <summary>
    ''' The close is asked about while a child screen is open. The No answer keeps both windows
    ''' visible.
    ''' </summary>
    <Fact>
    Public Sub ClosingTheMainWindowWithScreensOpenAsksFirst()
        Run(Sub()
                m.Show()
                m.LoginDetailsToolStripMenuItem.PerformClick()
                m.Close()
                Assert.Equal({"Confirm: Some screens are still open." & vbNewLine & "Do you want to close REMS?"}, Boxes)
                Assert.True(m.Visible)
                Assert.True(Opened(Of viewlogin_det)().Visible)
            End Sub)
    End Sub
End Class
