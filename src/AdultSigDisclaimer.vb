''' <summary>
''' Asks the user to choose Adult or Non-Adult and reports the choice as DialogResult Yes or No.
''' Only Yes copies the typed remarks into CustomerPickup's checkout notes.
''' </summary>
Public Class AdultSigDisclaimer
    Private Sub cmdAdult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdult.Click
        CustomerPickup.txtCheckOutNotes.Text = txtRemarks.Text
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub cmdNonAdult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNonAdult.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()

    End Sub
End Class
