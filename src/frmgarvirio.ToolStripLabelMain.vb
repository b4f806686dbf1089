Partial Public Class frmgarvirio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that methods with a Handles clause receive this label's events.
    ''' </summary>
    Friend WithEvents ToolStripLabelMain As System.Windows.Forms.ToolStripLabel

End Class
