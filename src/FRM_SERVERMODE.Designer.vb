<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_SERVERMODE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_SERVERMODE))
        Me.RadioButton_Embedded = New System.Windows.Forms.RadioButton
        Me.RadioButton_ClientServer = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_ConfigureServerMode_OK = New System.Windows.Forms.Button
        Me.btn_ConfigureServerMode_Cancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'RadioButton_Embedded
        '
        Me.RadioButton_Embedded.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RadioButton_Embedded.ForeColor = System.Drawing.Color.Lime
        Me.RadioButton_Embedded.Location = New System.Drawing.Point(12, 143)
        Me.RadioButton_Embedded.Name = "RadioButton_Embedded"
        Me.RadioButton_Embedded.Size = New System.Drawing.Size(354, 17)
        Me.RadioButton_Embedded.TabIndex = 0
        Me.RadioButton_Embedded.Text = "Embedded Firebird SQL Server Mode"
        Me.RadioButton_Embedded.UseVisualStyleBackColor = False
        '
        'RadioButton_ClientServer
        '
        Me.RadioButton_ClientServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RadioButton_ClientServer.ForeColor = System.Drawing.Color.Lime
        Me.RadioButton_ClientServer.Location = New System.Drawing.Point(12, 165)
        Me.RadioButton_ClientServer.Name = "RadioButton_ClientServer"
        Me.RadioButton_ClientServer.Size = New System.Drawing.Size(354, 17)
        Me.RadioButton_ClientServer.TabIndex = 1
        Me.RadioButton_ClientServer.Text = "Dedicated Firebird SQL Server Mode"
        Me.RadioButton_ClientServer.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Lime
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(354, 123)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.UseCompatibleTextRendering = True
        '
        'btn_ConfigureServerMode_OK
        '
        Me.btn_ConfigureServerMode_OK.Location = New System.Drawing.Point(12, 193)
        Me.btn_ConfigureServerMode_OK.Name = "btn_ConfigureServerMode_OK"
        Me.btn_ConfigureServerMode_OK.Size = New System.Drawing.Size(54, 23)
        Me.btn_ConfigureServerMode_OK.TabIndex = 3
        Me.btn_ConfigureServerMode_OK.Text = "&OK"
        Me.btn_ConfigureServerMode_OK.UseVisualStyleBackColor = True
        '
        'btn_ConfigureServerMode_Cancel
        '
        Me.btn_ConfigureServerMode_Cancel.Location = New System.Drawing.Point(72, 193)
        Me.btn_ConfigureServerMode_Cancel.Name = "btn_ConfigureServerMode_Cancel"
        Me.btn_ConfigureServerMode_Cancel.Size = New System.Drawing.Size(54, 23)
        Me.btn_ConfigureServerMode_Cancel.TabIndex = 4
        Me.btn_ConfigureServerMode_Cancel.Text = "&Cancel"
        Me.btn_ConfigureServerMode_Cancel.UseVisualStyleBackColor = True
        '
        'FRM_SERVERMODE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(379, 225)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_ConfigureServerMode_Cancel)
        Me.Controls.Add(Me.btn_ConfigureServerMode_OK)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RadioButton_ClientServer)
        Me.Controls.Add(Me.RadioButton_Embedded)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM_SERVERMODE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure Database Server Mode"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RadioButton_Embedded As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ClientServer As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_ConfigureServerMode_OK As System.Windows.Forms.Button
    Friend WithEvents btn_ConfigureServerMode_Cancel As System.Windows.Forms.Button
End Class
