''' <summary>
''' Shows properties of the tracks selected in the list from frmgarvirio.SetMusicList. On load it
''' joins each selected row's fourth-column folder and item text into a path, passes them to
''' AppSettings.fillfiledetails to fill the details list and total-time label, or warns and closes
''' when nothing is selected.
''' </summary>
Public Class frminfo
    Private Sub frminfo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim wmpplayname As String = String.Empty
        Dim wmpplaypath As String = String.Empty
        Dim lv As ListView
        Dim plstitem As New ArrayList
        infoListView.View = View.Details

        lv = frmgarvirio.SetMusicList
        If lv.SelectedItems.Count > 0 Then
            For j As Integer = 0 To lv.SelectedItems.Count - 1

                wmpplayname = lv.SelectedItems.Item(j).Text
                ' SubItems(3) is read as the folder, so "C:\Music" with text "a.mp3" gives
                ' "C:\Music\a.mp3".
                wmpplaypath = lv.SelectedItems.Item(j).SubItems(3).Text
                plstitem.Add(wmpplaypath & "\" & wmpplayname)
            Next
            AppSettings.fillfiledetails(plstitem, infoListView, labtotaltime)
        Else
            MsgBox("Select some file for getting properties", MsgBoxStyle.Information, Title:="information ")
            Me.Close()
        End If
    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        infoListView.Items.Clear()
        Me.Close()
    End Sub
End Class
