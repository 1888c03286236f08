''' <summary>
''' Collects a user's name, email and country, saves them under the UserInfo section of the INI file
''' at strfilepath through writeIni, and then opens a new Splash form and hides itself. Button1
''' starts disabled and is switched on or off by the email box handlers, which test the text with
''' EmailAddressCheck. Name keystrokes are filtered through validcharkey. Choosing Others reveals a
''' free-text country box. The click handler checks every field again before writing, and closing
''' this form ends the whole application.
''' </summary>
Public Class Enter_info

    
    Private Sub Enter_info_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button1.Enabled = False
        ' Preselects an entry by position, so this index must stay within the combo box's item
        ' list or setting it throws.
        cbccountry.SelectedIndex = 47
        Label5.Hide()
        txtcountry.Hide()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim fromsplash As New Splash

        ' Blocks saving when name or email is empty, or when Others is chosen with no typed
        ' country; every other combination passes.
        If txtname.Text <> "" And txtemail.Text <> "" And Not (cbccountry.Text = "Others" And txtcountry.Text = "") Then
            ' If the address fails this second check, the click does nothing and shows no message.
            If EmailAddressCheck(txtemail.Text) = True Then
                If cbccountry.Text = "Others" Then
                    ' With Others selected, the saved country comes from the free-text box.
                    writeIni(strfilepath, "UserInfo", "Name", txtname.Text)
                    writeIni(strfilepath, "UserInfo", "Email", txtemail.Text)
                    writeIni(strfilepath, "UserInfo", "Country", txtcountry.Text)
                    writeIni(strfilepath, "UserInfo", "Date", Date.Now.ToString)
                    ' Sent is written as 0 with each save, so a new entry always starts out
                    ' unsent.
                    writeIni(strfilepath, "UserInfo", "Sent", 0)
                    fromsplash.Show()
                    Me.Hide()
                Else
                    writeIni(strfilepath, "UserInfo", "Name", txtname.Text)
                    writeIni(strfilepath, "UserInfo", "Email", txtemail.Text)
                    writeIni(strfilepath, "UserInfo", "Country", cbccountry.Text)
                    writeIni(strfilepath, "UserInfo", "Date", Date.Now.ToString)
                    writeIni(strfilepath, "UserInfo", "Sent", 0)
                    fromsplash.Show()
                    Me.Hide()
                End If
            End If
        Else
            MessageBox.Show("Please Enter Details First", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub


    Private Sub cbccountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbccountry.SelectedIndexChanged
        If cbccountry.Text = "Others" Then
            Label5.Show()
            txtcountry.Show()
        End If
    End Sub

    

    ''' <summary>
    ''' End stops the whole process, so closing this form quits the application rather than
    ''' returning to another form.
    ''' </summary>
    Private Sub Enter_info_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub

    Private Sub txtemail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtemail.Leave
        If txtemail.Text <> "" Then
            If EmailAddressCheck(txtemail.Text) = False Then
                lblmessage.Text = "Please enter a valid email"
                Button1.Enabled = False
            Else
                Button1.Enabled = True
                lblmessage.Text = ""
            End If
        Else
            Button1.Enabled = False
            lblmessage.Text = "Please enter an email"
        End If

    End Sub

    Private Sub txtname_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtname.KeyPress
        ' Setting Handled to True discards the keystroke, so whatever validcharkey flags never
        ' reaches the box.
        e.Handled = validcharkey(Asc(e.KeyChar))
        If e.Handled = True Then
            lblmessage.Text = "Enter Alphabets only"
        Else
            lblmessage.Text = ""
        End If
    End Sub

    Private Sub txtname_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtname.Leave
        ' Trimming here means a name made only of spaces becomes empty and gets the prompt below.
        txtname.Text = Trim(txtname.Text)
        If txtname.Text = "" Then
            lblmessage.Text = "Please enter a name"
        Else
            lblmessage.Text = ""
        End If
    End Sub

    

    Private Sub txtemail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtemail.KeyPress
        ' KeyPress fires before the typed character is added, so the check sees the text without
        ' the new key; this handler only ever enables the button.
        If EmailAddressCheck(txtemail.Text) = True Then
            Button1.Enabled = True
        End If
    End Sub


End Class
