''' <summary>
''' Shows text in a rich text box that the user can copy, save as RTF or plain text, or search; each
''' Enter in the find box marks every match bold red. Saving borrows the save dialog held by
''' frmgarvirio, and any key press on the form closes it.
''' </summary>
Public Class frmviewsource
    ''' <summary>
    ''' The handler takes plain EventArgs and never checks the key, so any key that reaches the form
    ''' closes it.
    ''' </summary>
    Private Sub frmviewsource_KeyDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.KeyDown
        Me.Close()
    End Sub


    Private Sub ToolStripbtnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripbtnsave.Click
        Dim strfilename As String
        ' The dialog belongs to frmgarvirio, so these settings stay on it after this form closes.
        With frmgarvirio
            .SetSaveFileDialog.DefaultExt = "rtf"
            .SetSaveFileDialog.OverwritePrompt = True
            .SetSaveFileDialog.Filter = "Text (*.rtf)|*.rtf|Plain Text (*.txt)|*.txt"
            If .SetSaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                strfilename = .SetSaveFileDialog.FileName
                ' FilterIndex counts from 1 in filter order, so 1 is the RTF entry and 2 the plain
                ' text entry.
                If .SetSaveFileDialog.FilterIndex = 1 Then
                    txtrichbox.SaveFile(strfilename, RichTextBoxStreamType.RichText)
                ElseIf .SetSaveFileDialog.FilterIndex = 2 Then
                    txtrichbox.SaveFile(strfilename, RichTextBoxStreamType.PlainText)
                End If
            End If
        End With
    End Sub

    Private Sub ToolStripbtncopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripbtncopy.Click
        txtrichbox.Copy()
    End Sub

    Private Sub ToolStripTxtfind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTxtfind.KeyDown
        Dim Found As Integer = 0
        Dim i As Integer
        Try
            If e.KeyCode = Keys.Enter Then
                'Find the first occurrence
                Found = txtrichbox.Find(ToolStripTxtfind.Text, 0, txtrichbox.Text.Length, RichTextBoxFinds.None)
                If Found >= 0 Then
                    txtrichbox.Select(Found, ToolStripTxtfind.Text.Length)

                    'Color the first occurrence
                    txtrichbox.SelectionFont = New Font("Tahoma", 12, FontStyle.Bold)
                    txtrichbox.SelectionColor = Color.Red

                    'Loop through the text until it finds no more matches (Found = -1)
                    For i = Found To txtrichbox.Text.Length
                        Found = txtrichbox.Find(ToolStripTxtfind.Text, i, txtrichbox.Text.Length, RichTextBoxFinds.None)
                        txtrichbox.Select(Found, ToolStripTxtfind.Text.Length)
                        txtrichbox.SelectionFont = New Font("Tahoma", 12, FontStyle.Bold)
                        txtrichbox.SelectionColor = Color.Red
                        ' Next then adds 1, so each search starts one character past the last
                        ' match's start; "aa" in "aaaa" is marked at 0, 1 and 2.
                        i = Found
                        If Found = -1 Then Exit For
                    Next
                End If
            End If
        Catch ex As Exception
            'An error will occur at the end of the loop 
            'when there is no text left to search.
        End Try
    End Sub
End Class
