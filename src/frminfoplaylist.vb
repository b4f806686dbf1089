''' <summary>
''' Turns each line of the playlist info file into one column header of the details-view list, and
''' closes when OK is clicked.
''' </summary>
Public Class frminfoplaylist

    Private Sub frminfoplaylist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sArray As ArrayList
        playlistinfoListView.View = View.Details
        sArray = AppSettings.ReadListFile(AppSettings.PlaylistInfoFile)
        For Each line As String In sArray
            Dim fields() As String = line.Split("^")
            Select Case fields(0)
                Case ResourceStrings2.cl(1477217840)
                Case ResourceStrings2.cl(1477217867)
            End Select
            ' Split always returns at least one element, so fields(0) always exists; every line
            ' adds a column, duplicates and empty headers included.
            playlistinfoListView.Columns.Add(fields(0))
        Next
    End Sub

    Private Sub btnokplaylist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnokplaylist.Click
        Close()
    End Sub
End Class
