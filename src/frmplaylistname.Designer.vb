<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmplaylistname
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtmusiclstname = New System.Windows.Forms.TextBox()
        Me.chkaddfiles = New System.Windows.Forms.CheckBox()
        Me.btncreatemuslist = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Music List Name: "
        '
        'txtmusiclstname
        '
        Me.txtmusiclstname.Location = New System.Drawing.Point(171, 39)
        Me.txtmusiclstname.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtmusiclstname.Name = "txtmusiclstname"
        Me.txtmusiclstname.Size = New System.Drawing.Size(156, 22)
        Me.txtmusiclstname.TabIndex = 1
        '
        'chkaddfiles
        '
        Me.chkaddfiles.AutoSize = True
        Me.chkaddfiles.Location = New System.Drawing.Point(5, 103)
        Me.chkaddfiles.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkaddfiles.Name = "chkaddfiles"
        Me.chkaddfiles.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkaddfiles.Size = New System.Drawing.Size(243, 21)
        Me.chkaddfiles.TabIndex = 2
        Me.chkaddfiles.Text = "Add selected files to playlist"
        Me.chkaddfiles.UseVisualStyleBackColor = True
        '
        'btncreatemuslist
        '
        Me.btncreatemuslist.Location = New System.Drawing.Point(112, 160)
        Me.btncreatemuslist.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btncreatemuslist.Name = "btncreatemuslist"
        Me.btncreatemuslist.Size = New System.Drawing.Size(75, 30)
        Me.btncreatemuslist.TabIndex = 3
        Me.btncreatemuslist.Text = "Create"
        Me.btncreatemuslist.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancel.Location = New System.Drawing.Point(212, 160)
        Me.btncancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 30)
        Me.btncancel.TabIndex = 4
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'frmplaylistname
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancel
        Me.ClientSize = New System.Drawing.Size(353, 202)
        Me.ControlBox = False
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.btncreatemuslist)
        Me.Controls.Add(Me.chkaddfiles)
        Me.Controls.Add(Me.txtmusiclstname)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmplaylistname"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Music List Name"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtmusiclstname As System.Windows.Forms.TextBox
    Friend WithEvents chkaddfiles As System.Windows.Forms.CheckBox
    Friend WithEvents btncreatemuslist As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
End Class
