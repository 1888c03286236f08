''' <summary>
''' Its cancel button calls CancelAsync on bw_updates_explicit, then closes this form.
''' </summary>
Public Class checking_updates
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        RealEstate.m.bw_updates_explicit.CancelAsync()
        Me.Close()
    End Sub
End Class
