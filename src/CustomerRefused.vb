' Records why a customer refused a pickup: choosing a reason option copies its caption into an
' editable description, and submitting writes that description, prefixed with "Refused: ", into
' CustomerPickup's checkout notes before closing.
Imports CommonCode
Imports CommonMsgBox

Public Class CustomerRefused

    Private Sub CustomerRefused_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Prefills the description only when the damaged option is already checked as the form
        ' loads.
        If optDamaged.Checked Then txtReasonDesc.Text = optDamaged.Text
    End Sub

    Private Sub optReason_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        optNotOrdered.CheckedChanged, optLateDelivery.CheckedChanged, optOrderCanceled.CheckedChanged, optOrderDuplicated.CheckedChanged, optOrderIncorrect.CheckedChanged, _
        optDamaged.CheckedChanged, optShipperRequested.CheckedChanged, optUnwanted.CheckedChanged, optWrongItem.CheckedChanged, optOther.CheckedChanged

        Try
            Dim radio As RadioButton = sender
            ' CheckedChanged fires for the option being cleared as well as the one being set, so
            ' only the newly checked option overwrites the description.
            If radio.Checked Then
                txtReasonDesc.Text = radio.Text
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to select a Reason...", "")
        End Try

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancelling wipes any existing checkout notes, not just text written by this dialog.
        CustomerPickup.txtCheckOutNotes.Text = String.Empty
        Me.Close()
    End Sub

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Try
            ' A description of only spaces still passes this check and is submitted.
            If Not String.IsNullOrEmpty(txtReasonDesc.Text) Then
                CustomerPickup.txtCheckOutNotes.Text = String.Format("Refused: {0}", txtReasonDesc.Text)
                Me.Close()
            Else
                _MyMsgBox.Exclamational("Reason Description is the required field!", "Required Field!")
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to submit a Reason...", "")
        End Try

    End Sub
End Class
