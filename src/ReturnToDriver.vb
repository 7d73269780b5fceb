' Lets the user choose a reason for returning a listed item to a driver, and writes the result
' onto the CustomerPickup form's fields. The caller sets lvItem before the form loads, and Load
' shows the item's second column in the group caption. Process sets the picked-up-by field and
' copies the checked option's caption into the checkout notes, while Cancel only clears the notes.
' Both buttons then close the form.
Imports CommonCode

Public Class ReturnToDriver
    Public lvItem As ListViewItem

    Private Sub ReturnToDriver_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' If no item was set, the caption keeps its designer text.
            If lvItem IsNot Nothing Then
                grbReason.Text = "Select a reason for return of " & lvItem.SubItems(1).Text 'TrackingNo
            End If

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to load Return to Driver form...", "")
        End Try
    End Sub
    Private ReadOnly Property SelectedReturnReason() As String
        Get
            If optDropOff.Checked Then
                Return optDropOff.Text
            ElseIf optRefusedDamaged.Checked Then
                Return optRefusedDamaged.Text
            ElseIf optRefusedOther.Checked Then
                Return optRefusedOther.Text
            ElseIf optReturnToHUB.Checked Then
                Return optReturnToHUB.Text
            End If
            ' This is reached when no option is checked, so Process then writes empty notes.
            Return String.Empty
        End Get
    End Property

    Private Sub cmdProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcess.Click
        Try
            CustomerPickup.txtPickedupBy.Text = "driver"
            CustomerPickup.txtCheckOutNotes.Text = SelectedReturnReason
            Me.Close()
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to process...", "")
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            ' txtPickedupBy is left unchanged here.
            CustomerPickup.txtCheckOutNotes.Text = String.Empty
            Me.Close()
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to process...", "")
        End Try
    End Sub
End Class
