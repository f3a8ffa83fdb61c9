<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_DBTASKSDIALOG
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
        Me.components = New System.ComponentModel.Container()
        Me.setsbkchedule_weekly = New System.Windows.Forms.CheckBox()
        Me.setsbkchedule_dayofweek = New System.Windows.Forms.ComboBox()
        Me.setsbkchedule_hour = New System.Windows.Forms.ComboBox()
        Me.setsbkchedule_minute = New System.Windows.Forms.ComboBox()
        Me.setsbkchedule_AMPM = New System.Windows.Forms.ComboBox()
        Me.currentbkschedule_AMPM = New System.Windows.Forms.Label()
        Me.currentbkschedule_weekly = New System.Windows.Forms.CheckBox()
        Me.currentbkschedule_minute = New System.Windows.Forms.Label()
        Me.currentbkschedule_hour = New System.Windows.Forms.Label()
        Me.currentsbkchedule_dayofweek = New System.Windows.Forms.Label()
        Me.currentupdateschedule_weekly = New System.Windows.Forms.CheckBox()
        Me.currentupdateschedule_dayofweek = New System.Windows.Forms.Label()
        Me.currentupdateschedule_hour = New System.Windows.Forms.Label()
        Me.currentupdateschedule_minute = New System.Windows.Forms.Label()
        Me.currentupdateschedule_AMPM = New System.Windows.Forms.Label()
        Me.setsupdatechedule_weekly = New System.Windows.Forms.CheckBox()
        Me.setsupdatechedule_dayofweek = New System.Windows.Forms.ComboBox()
        Me.setsupdatechedule_hour = New System.Windows.Forms.ComboBox()
        Me.setsupdatechedule_minute = New System.Windows.Forms.ComboBox()
        Me.setsupdatechedule_AMPM = New System.Windows.Forms.ComboBox()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'setsbkchedule_weekly
        '
        Me.setsbkchedule_weekly.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.setsbkchedule_weekly.ForeColor = System.Drawing.Color.Lime
        Me.setsbkchedule_weekly.Location = New System.Drawing.Point(7, 57)
        Me.setsbkchedule_weekly.Name = "setsbkchedule_weekly"
        Me.setsbkchedule_weekly.Size = New System.Drawing.Size(67, 21)
        Me.setsbkchedule_weekly.TabIndex = 2
        Me.setsbkchedule_weekly.Text = "Weekly"
        Me.setsbkchedule_weekly.UseVisualStyleBackColor = False
        '
        'setsbkchedule_dayofweek
        '
        Me.setsbkchedule_dayofweek.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.setsbkchedule_dayofweek.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.setsbkchedule_dayofweek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.setsbkchedule_dayofweek.ForeColor = System.Drawing.Color.Lime
        Me.setsbkchedule_dayofweek.FormattingEnabled = True
        Me.setsbkchedule_dayofweek.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"})
        Me.setsbkchedule_dayofweek.Location = New System.Drawing.Point(78, 57)
        Me.setsbkchedule_dayofweek.MaxLength = 10
        Me.setsbkchedule_dayofweek.Name = "setsbkchedule_dayofweek"
        Me.setsbkchedule_dayofweek.Size = New System.Drawing.Size(85, 21)
        Me.setsbkchedule_dayofweek.TabIndex = 6
        '
        'setsbkchedule_hour
        '
        Me.setsbkchedule_hour.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.setsbkchedule_hour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.setsbkchedule_hour.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.setsbkchedule_hour.ForeColor = System.Drawing.Color.Lime
        Me.setsbkchedule_hour.FormattingEnabled = True
        Me.setsbkchedule_hour.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.setsbkchedule_hour.Location = New System.Drawing.Point(164, 57)
        Me.setsbkchedule_hour.MaxLength = 2
        Me.setsbkchedule_hour.Name = "setsbkchedule_hour"
        Me.setsbkchedule_hour.Size = New System.Drawing.Size(45, 21)
        Me.setsbkchedule_hour.Sorted = True
        Me.setsbkchedule_hour.TabIndex = 7
        '
        'setsbkchedule_minute
        '
        Me.setsbkchedule_minute.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.setsbkchedule_minute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.setsbkchedule_minute.ForeColor = System.Drawing.Color.Lime
        Me.setsbkchedule_minute.FormattingEnabled = True
        Me.setsbkchedule_minute.Items.AddRange(New Object() {"00", "15", "30", "45"})
        Me.setsbkchedule_minute.Location = New System.Drawing.Point(209, 57)
        Me.setsbkchedule_minute.MaxLength = 2
        Me.setsbkchedule_minute.Name = "setsbkchedule_minute"
        Me.setsbkchedule_minute.Size = New System.Drawing.Size(45, 21)
        Me.setsbkchedule_minute.TabIndex = 8
        '
        'setsbkchedule_AMPM
        '
        Me.setsbkchedule_AMPM.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.setsbkchedule_AMPM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.setsbkchedule_AMPM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.setsbkchedule_AMPM.ForeColor = System.Drawing.Color.Lime
        Me.setsbkchedule_AMPM.FormattingEnabled = True
        Me.setsbkchedule_AMPM.Items.AddRange(New Object() {"AM", "PM"})
        Me.setsbkchedule_AMPM.Location = New System.Drawing.Point(256, 57)
        Me.setsbkchedule_AMPM.MaxLength = 2
        Me.setsbkchedule_AMPM.Name = "setsbkchedule_AMPM"
        Me.setsbkchedule_AMPM.Size = New System.Drawing.Size(45, 21)
        Me.setsbkchedule_AMPM.TabIndex = 13
        '
        'currentbkschedule_AMPM
        '
        Me.currentbkschedule_AMPM.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.currentbkschedule_AMPM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.currentbkschedule_AMPM.ForeColor = System.Drawing.Color.Black
        Me.currentbkschedule_AMPM.Location = New System.Drawing.Point(256, 33)
        Me.currentbkschedule_AMPM.Name = "currentbkschedule_AMPM"
        Me.currentbkschedule_AMPM.Size = New System.Drawing.Size(26, 22)
        Me.currentbkschedule_AMPM.TabIndex = 21
        Me.currentbkschedule_AMPM.Text = "AM"
        Me.currentbkschedule_AMPM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'currentbkschedule_weekly
        '
        Me.currentbkschedule_weekly.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.currentbkschedule_weekly.Enabled = False
        Me.currentbkschedule_weekly.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.currentbkschedule_weekly.ForeColor = System.Drawing.Color.Black
        Me.currentbkschedule_weekly.Location = New System.Drawing.Point(7, 34)
        Me.currentbkschedule_weekly.Name = "currentbkschedule_weekly"
        Me.currentbkschedule_weekly.Size = New System.Drawing.Size(66, 21)
        Me.currentbkschedule_weekly.TabIndex = 20
        Me.currentbkschedule_weekly.Text = "Weekly"
        Me.currentbkschedule_weekly.UseVisualStyleBackColor = False
        '
        'currentbkschedule_minute
        '
        Me.currentbkschedule_minute.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.currentbkschedule_minute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.currentbkschedule_minute.ForeColor = System.Drawing.Color.Black
        Me.currentbkschedule_minute.Location = New System.Drawing.Point(209, 33)
        Me.currentbkschedule_minute.Name = "currentbkschedule_minute"
        Me.currentbkschedule_minute.Size = New System.Drawing.Size(26, 22)
        Me.currentbkschedule_minute.TabIndex = 19
        Me.currentbkschedule_minute.Text = "00"
        Me.currentbkschedule_minute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'currentbkschedule_hour
        '
        Me.currentbkschedule_hour.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.currentbkschedule_hour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.currentbkschedule_hour.ForeColor = System.Drawing.Color.Black
        Me.currentbkschedule_hour.Location = New System.Drawing.Point(164, 33)
        Me.currentbkschedule_hour.Name = "currentbkschedule_hour"
        Me.currentbkschedule_hour.Size = New System.Drawing.Size(26, 22)
        Me.currentbkschedule_hour.TabIndex = 18
        Me.currentbkschedule_hour.Text = "12"
        Me.currentbkschedule_hour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'currentsbkchedule_dayofweek
        '
        Me.currentsbkchedule_dayofweek.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.currentsbkchedule_dayofweek.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.currentsbkchedule_dayofweek.ForeColor = System.Drawing.Color.Black
        Me.currentsbkchedule_dayofweek.Location = New System.Drawing.Point(78, 33)
        Me.currentsbkchedule_dayofweek.Name = "currentsbkchedule_dayofweek"
        Me.currentsbkchedule_dayofweek.Size = New System.Drawing.Size(66, 22)
        Me.currentsbkchedule_dayofweek.TabIndex = 17
        Me.currentsbkchedule_dayofweek.Text = "Wednesday"
        Me.currentsbkchedule_dayofweek.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'currentupdateschedule_weekly
        '
        Me.currentupdateschedule_weekly.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.currentupdateschedule_weekly.Enabled = False
        Me.currentupdateschedule_weekly.ForeColor = System.Drawing.Color.Black
        Me.currentupdateschedule_weekly.Location = New System.Drawing.Point(7, 34)
        Me.currentupdateschedule_weekly.Name = "currentupdateschedule_weekly"
        Me.currentupdateschedule_weekly.Size = New System.Drawing.Size(67, 21)
        Me.currentupdateschedule_weekly.TabIndex = 23
        Me.currentupdateschedule_weekly.Text = "Weekly"
        Me.currentupdateschedule_weekly.UseVisualStyleBackColor = False
        '
        'currentupdateschedule_dayofweek
        '
        Me.currentupdateschedule_dayofweek.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.currentupdateschedule_dayofweek.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.currentupdateschedule_dayofweek.ForeColor = System.Drawing.Color.Black
        Me.currentupdateschedule_dayofweek.Location = New System.Drawing.Point(78, 33)
        Me.currentupdateschedule_dayofweek.Name = "currentupdateschedule_dayofweek"
        Me.currentupdateschedule_dayofweek.Size = New System.Drawing.Size(66, 22)
        Me.currentupdateschedule_dayofweek.TabIndex = 24
        Me.currentupdateschedule_dayofweek.Text = "Wednesday"
        Me.currentupdateschedule_dayofweek.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'currentupdateschedule_hour
        '
        Me.currentupdateschedule_hour.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.currentupdateschedule_hour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.currentupdateschedule_hour.ForeColor = System.Drawing.Color.Black
        Me.currentupdateschedule_hour.Location = New System.Drawing.Point(164, 33)
        Me.currentupdateschedule_hour.Name = "currentupdateschedule_hour"
        Me.currentupdateschedule_hour.Size = New System.Drawing.Size(26, 22)
        Me.currentupdateschedule_hour.TabIndex = 25
        Me.currentupdateschedule_hour.Text = "12"
        Me.currentupdateschedule_hour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'currentupdateschedule_minute
        '
        Me.currentupdateschedule_minute.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.currentupdateschedule_minute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.currentupdateschedule_minute.ForeColor = System.Drawing.Color.Black
        Me.currentupdateschedule_minute.Location = New System.Drawing.Point(209, 33)
        Me.currentupdateschedule_minute.Name = "currentupdateschedule_minute"
        Me.currentupdateschedule_minute.Size = New System.Drawing.Size(26, 22)
        Me.currentupdateschedule_minute.TabIndex = 26
        Me.currentupdateschedule_minute.Text = "00"
        Me.currentupdateschedule_minute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'currentupdateschedule_AMPM
        '
        Me.currentupdateschedule_AMPM.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.currentupdateschedule_AMPM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.currentupdateschedule_AMPM.ForeColor = System.Drawing.Color.Black
        Me.currentupdateschedule_AMPM.Location = New System.Drawing.Point(256, 33)
        Me.currentupdateschedule_AMPM.Name = "currentupdateschedule_AMPM"
        Me.currentupdateschedule_AMPM.Size = New System.Drawing.Size(26, 22)
        Me.currentupdateschedule_AMPM.TabIndex = 27
        Me.currentupdateschedule_AMPM.Text = "AM"
        Me.currentupdateschedule_AMPM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'setsupdatechedule_weekly
        '
        Me.setsupdatechedule_weekly.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.setsupdatechedule_weekly.ForeColor = System.Drawing.Color.Lime
        Me.setsupdatechedule_weekly.Location = New System.Drawing.Point(7, 57)
        Me.setsupdatechedule_weekly.Name = "setsupdatechedule_weekly"
        Me.setsupdatechedule_weekly.Size = New System.Drawing.Size(67, 21)
        Me.setsupdatechedule_weekly.TabIndex = 28
        Me.setsupdatechedule_weekly.Text = "Weekly"
        Me.setsupdatechedule_weekly.UseVisualStyleBackColor = False
        '
        'setsupdatechedule_dayofweek
        '
        Me.setsupdatechedule_dayofweek.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.setsupdatechedule_dayofweek.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.setsupdatechedule_dayofweek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.setsupdatechedule_dayofweek.ForeColor = System.Drawing.Color.Lime
        Me.setsupdatechedule_dayofweek.FormattingEnabled = True
        Me.setsupdatechedule_dayofweek.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"})
        Me.setsupdatechedule_dayofweek.Location = New System.Drawing.Point(78, 57)
        Me.setsupdatechedule_dayofweek.MaxLength = 10
        Me.setsupdatechedule_dayofweek.Name = "setsupdatechedule_dayofweek"
        Me.setsupdatechedule_dayofweek.Size = New System.Drawing.Size(85, 21)
        Me.setsupdatechedule_dayofweek.TabIndex = 29
        '
        'setsupdatechedule_hour
        '
        Me.setsupdatechedule_hour.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.setsupdatechedule_hour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.setsupdatechedule_hour.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.setsupdatechedule_hour.ForeColor = System.Drawing.Color.Lime
        Me.setsupdatechedule_hour.FormattingEnabled = True
        Me.setsupdatechedule_hour.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.setsupdatechedule_hour.Location = New System.Drawing.Point(164, 57)
        Me.setsupdatechedule_hour.MaxLength = 2
        Me.setsupdatechedule_hour.Name = "setsupdatechedule_hour"
        Me.setsupdatechedule_hour.Size = New System.Drawing.Size(45, 21)
        Me.setsupdatechedule_hour.TabIndex = 30
        '
        'setsupdatechedule_minute
        '
        Me.setsupdatechedule_minute.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.setsupdatechedule_minute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.setsupdatechedule_minute.ForeColor = System.Drawing.Color.Lime
        Me.setsupdatechedule_minute.FormattingEnabled = True
        Me.setsupdatechedule_minute.Items.AddRange(New Object() {"00", "15", "30", "45"})
        Me.setsupdatechedule_minute.Location = New System.Drawing.Point(209, 57)
        Me.setsupdatechedule_minute.MaxLength = 2
        Me.setsupdatechedule_minute.Name = "setsupdatechedule_minute"
        Me.setsupdatechedule_minute.Size = New System.Drawing.Size(45, 21)
        Me.setsupdatechedule_minute.TabIndex = 31
        '
        'setsupdatechedule_AMPM
        '
        Me.setsupdatechedule_AMPM.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.setsupdatechedule_AMPM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.setsupdatechedule_AMPM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.setsupdatechedule_AMPM.ForeColor = System.Drawing.Color.Lime
        Me.setsupdatechedule_AMPM.FormattingEnabled = True
        Me.setsupdatechedule_AMPM.Items.AddRange(New Object() {"AM", "PM"})
        Me.setsupdatechedule_AMPM.Location = New System.Drawing.Point(256, 57)
        Me.setsupdatechedule_AMPM.MaxLength = 2
        Me.setsupdatechedule_AMPM.Name = "setsupdatechedule_AMPM"
        Me.setsupdatechedule_AMPM.Size = New System.Drawing.Size(45, 21)
        Me.setsupdatechedule_AMPM.TabIndex = 32
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(15, 262)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(57, 23)
        Me.btn_OK.TabIndex = 36
        Me.btn_OK.Text = "&OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(78, 262)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(57, 23)
        Me.btn_Cancel.TabIndex = 37
        Me.btn_Cancel.Text = "&Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(78, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 17)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Week Day"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(164, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 17)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "hh"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(209, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 17)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "mm"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(256, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 17)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "ap"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(256, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 17)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "ap"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(209, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 17)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "mm"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gray
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(164, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 17)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "hh"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Gray
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(78, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 17)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Week Day"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.ForeColor = System.Drawing.Color.Lime
        Me.Label11.Location = New System.Drawing.Point(12, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(305, 68)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "To schedule a weekly database backup, check the ""Weekly"" checkbox and set all the " & _
    "fields in blue." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To schedule " & _
    "a weekly database update, check the ""Weekly"" checkbox and set all the fields in bl" & _
    "ue."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgv1
        '
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Enabled = False
        Me.dgv1.Location = New System.Drawing.Point(366, 75)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(240, 74)
        Me.dgv1.TabIndex = 48
        Me.dgv1.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.setsbkchedule_weekly)
        Me.GroupBox1.Controls.Add(Me.setsbkchedule_dayofweek)
        Me.GroupBox1.Controls.Add(Me.setsbkchedule_hour)
        Me.GroupBox1.Controls.Add(Me.setsbkchedule_minute)
        Me.GroupBox1.Controls.Add(Me.setsbkchedule_AMPM)
        Me.GroupBox1.Controls.Add(Me.currentsbkchedule_dayofweek)
        Me.GroupBox1.Controls.Add(Me.currentbkschedule_hour)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.currentbkschedule_minute)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.currentbkschedule_weekly)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.currentbkschedule_AMPM)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox1.Location = New System.Drawing.Point(15, 82)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(307, 85)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Current Weekly Database Backup Schedule"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.currentupdateschedule_weekly)
        Me.GroupBox2.Controls.Add(Me.currentupdateschedule_dayofweek)
        Me.GroupBox2.Controls.Add(Me.currentupdateschedule_hour)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.currentupdateschedule_minute)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.currentupdateschedule_AMPM)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.setsupdatechedule_weekly)
        Me.GroupBox2.Controls.Add(Me.setsupdatechedule_dayofweek)
        Me.GroupBox2.Controls.Add(Me.setsupdatechedule_hour)
        Me.GroupBox2.Controls.Add(Me.setsupdatechedule_minute)
        Me.GroupBox2.Controls.Add(Me.setsupdatechedule_AMPM)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox2.Location = New System.Drawing.Point(15, 172)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(307, 85)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Current Weekly Database Update Schedule"
        '
        'FRM_DBTASKSDIALOG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(337, 291)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM_DBTASKSDIALOG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure Database Server Tasks"
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents setsbkchedule_weekly As System.Windows.Forms.CheckBox
    Friend WithEvents setsbkchedule_dayofweek As System.Windows.Forms.ComboBox
    Friend WithEvents setsbkchedule_hour As System.Windows.Forms.ComboBox
    Friend WithEvents setsbkchedule_minute As System.Windows.Forms.ComboBox
    Friend WithEvents setsbkchedule_AMPM As System.Windows.Forms.ComboBox
    Friend WithEvents currentbkschedule_AMPM As System.Windows.Forms.Label
    Friend WithEvents currentbkschedule_weekly As System.Windows.Forms.CheckBox
    Friend WithEvents currentbkschedule_minute As System.Windows.Forms.Label
    Friend WithEvents currentbkschedule_hour As System.Windows.Forms.Label
    Friend WithEvents currentsbkchedule_dayofweek As System.Windows.Forms.Label
    Friend WithEvents currentupdateschedule_weekly As System.Windows.Forms.CheckBox
    Friend WithEvents currentupdateschedule_dayofweek As System.Windows.Forms.Label
    Friend WithEvents currentupdateschedule_hour As System.Windows.Forms.Label
    Friend WithEvents currentupdateschedule_minute As System.Windows.Forms.Label
    Friend WithEvents currentupdateschedule_AMPM As System.Windows.Forms.Label
    Friend WithEvents setsupdatechedule_weekly As System.Windows.Forms.CheckBox
    Friend WithEvents setsupdatechedule_dayofweek As System.Windows.Forms.ComboBox
    Friend WithEvents setsupdatechedule_hour As System.Windows.Forms.ComboBox
    Friend WithEvents setsupdatechedule_minute As System.Windows.Forms.ComboBox
    Friend WithEvents setsupdatechedule_AMPM As System.Windows.Forms.ComboBox
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
