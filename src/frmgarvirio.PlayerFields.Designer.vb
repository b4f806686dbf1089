Partial Class frmgarvirio
    Inherits System.Windows.Forms.Form

    Public WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Private WithEvents SetTreeImageList As System.Windows.Forms.ImageList
    Friend WithEvents PlayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnumediaplayer As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExtraTabPage As System.Windows.Forms.TabPage
    Friend WithEvents TrackLabel As System.Windows.Forms.Label
    Public WithEvents collength As System.Windows.Forms.ColumnHeader
    Public WithEvents colfileName As System.Windows.Forms.ColumnHeader
    Public WithEvents colLocation As System.Windows.Forms.ColumnHeader
    Friend WithEvents RateColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents TypeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents PlaySelectedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListSubMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
