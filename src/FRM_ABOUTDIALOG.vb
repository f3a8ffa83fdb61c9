''' <summary>
''' Help > About: names the program; OK closes it.
''' </summary>
Public Class FRM_ABOUTDIALOG
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_About As System.Windows.Forms.Label
    Friend WithEvents btn_OK As System.Windows.Forms.Button

    Public Sub New()
        Me.lbl_About = New System.Windows.Forms.Label()
        Me.btn_OK = New System.Windows.Forms.Button()
        ' Layout is held from here until ResumeLayout(False) at the end, so the property changes
        ' below do not each trigger a layout pass.
        Me.SuspendLayout()
        '
        'lbl_About
        '
        Me.lbl_About.ForeColor = System.Drawing.Color.Lime
        Me.lbl_About.Location = New System.Drawing.Point(12, 12)
        Me.lbl_About.Name = "lbl_About"
        Me.lbl_About.Size = New System.Drawing.Size(296, 60)
        ' The two vbCrLf pairs put a blank line between the program name and the description.
        Me.lbl_About.Text = "Stocks LanriDor" & vbCrLf & vbCrLf & "Stock quotes, statistics and split calendars in a Firebird database."
        '
        'btn_OK
        '
        Me.btn_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn_OK.ForeColor = System.Drawing.Color.White
        ' The button's right edge, 233 + 75 = 308, lines up with the label's right edge, 12 + 296
        ' = 308, inside the 320-pixel client width.
        Me.btn_OK.Location = New System.Drawing.Point(233, 80)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(75, 23)
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'FRM_ABOUTDIALOG
        '
        Me.AcceptButton = Me.btn_OK
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(320, 115)
        Me.Controls.Add(Me.lbl_About)
        Me.Controls.Add(Me.btn_OK)
        ' A fixed border with no maximize or minimize box keeps the dialog at its 320 by 115
        ' client size.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM_ABOUTDIALOG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stocks LanriDor"
        Me.ResumeLayout(False)
    End Sub

End Class
