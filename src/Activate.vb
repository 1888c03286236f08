''' <summary>
''' Opened by Registration's Register Now: takes the activation key, or sends a purchase request.
''' </summary>
Public Class Activate
    Private Sub Activate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CheckKey tests the key against the machine ID that Registration stores.
        mid = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS\rtier", "MachineID", "")
    End Sub

    ''' <summary>
    ''' A right key is stored as "reg", which Registration reads as registered. Moving on to Login
    ''' hides this form, because closing it ends the program.
    ''' </summary>
    Private Sub btnactivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnactivate.Click
        If CheckKey(txtkey.Text) Then
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS\rtier", "reg", txtkey.Text, RegistryValueKind.String)
                registered = True
                MessageBox.Show("REMS is activated. Thank you!", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim login As New Login
                login.Show()
                Me.Hide()
            Catch ex As Exception
                MessageBox.Show("Error " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
                If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    bwerror_activate.RunWorkerAsync()
                End If
            End Try
        Else
            MessageBox.Show("Invalid activation key", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtkey.Focus()
        End If
    End Sub

    Private Sub btnsend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsend.Click
        If EmailAddressCheck(txtemail.Text) Then
            SendPurchaseReq(txtemail.Text, rtxtremark.Text)
        Else
            MessageBox.Show("Please enter a valid email ID" & vbNewLine & "e.g abc@xyz.com", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub Activate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub

    Private Sub bwerror_activate_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_activate.DoWork
        sendErrorReport()
    End Sub
End Class
