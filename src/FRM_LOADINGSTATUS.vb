''' <summary>
''' Small status window shown, refreshed and closed around every long database load.
''' </summary>
Public Class FRM_LOADINGSTATUS
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_LoadingStatus As System.Windows.Forms.Label

    Public Sub New()
        Me.lbl_LoadingStatus = New System.Windows.Forms.Label()
        ' Layout is held until the ResumeLayout(False) call below.
        Me.SuspendLayout()
        '
        'lbl_LoadingStatus
        '
        Me.lbl_LoadingStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_LoadingStatus.ForeColor = System.Drawing.Color.Lime
        Me.lbl_LoadingStatus.Name = "lbl_LoadingStatus"
        Me.lbl_LoadingStatus.Text = "Loading data, please wait..."
        ' Docked to fill, the label covers the whole 260 by 60 client area, so MiddleCenter keeps
        ' the message centred in the window.
        Me.lbl_LoadingStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FRM_LOADINGSTATUS
        '
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(260, 60)
        Me.Controls.Add(Me.lbl_LoadingStatus)
        ' The tool-window border gives a small title bar and no resizing.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FRM_LOADINGSTATUS"
        Me.ShowInTaskbar = False
        ' This window is centred on the screen rather than on a parent, unlike the About dialog.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stocks LanriDor"
        Me.ResumeLayout(False)
    End Sub

End Class
