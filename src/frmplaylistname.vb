''' <summary>
''' Saves a playlist under the typed name, built from the songs selected in the main form's music
''' list, then closes.
''' </summary>
Public Class frmplaylistname

    Private Sub btncreatemuslist_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btncreatemuslist.Click
        Dim i As Integer
        Dim filename As String = String.Empty
        Dim dirname As String = String.Empty
        Dim sSongList As New ArrayList
        Try
            ' A blank or whitespace-only name skips saving and the message but still reaches
            ' Close.
            If txtmusiclstname.Text.Trim.Length > 0 Then
                If chkaddfiles.Checked AndAlso frmgarvirio.SetMusicList.SelectedItems.Count > 0 Then
                    For i = 0 To frmgarvirio.SetMusicList.SelectedItems.Count - 1
                        filename = frmgarvirio.SetMusicList.SelectedItems(i).Text
                        ' SubItems(3) is read as the song's folder and joined to the item text
                        ' with a backslash to form the full path.
                        dirname = frmgarvirio.SetMusicList.SelectedItems(i).SubItems(3).Text
                        sSongList.Add(dirname & "\" & filename)
                    Next
                End If
                ' Saves even an empty list when the box is unchecked or nothing is selected.
                AppSettings.SavePlaylist(txtmusiclstname.Text.Trim, sSongList)
                MsgBox(ResourceStrings2.cl(1477218084) & txtmusiclstname.Text & ResourceStrings2.cl(1477218102), MsgBoxStyle.Information, ResourceStrings2.cl(1477218143))
            End If
            Close()
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, ResourceStrings2.cl(1477218144))
        End Try
    End Sub

    Private Sub btncancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btncancel.Click
        Close()
    End Sub

End Class
