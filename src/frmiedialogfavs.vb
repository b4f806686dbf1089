''' <summary>
''' Asks for a display name and passes a non-empty one to frmgarvirio.SaveIEFavourite, then closes.
''' An empty name shows a message and leaves the dialog open, while Cancel just closes it.
''' </summary>
Public Class frmiedialogfavs


    Private Sub btnsaveiebookmarks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If Me.DisplayNameTextBox.Text <> String.Empty Then
            My.Forms.frmgarvirio.SaveIEFavourite(Me.DisplayNameTextBox.Text)
            Me.Close()
        Else
            MsgBox("Name is empty please type in a name")
        End If

    End Sub

    Private Sub btncanceliebookmarks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub
End Class
