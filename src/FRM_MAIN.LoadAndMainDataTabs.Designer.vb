Partial Class FRM_MAIN
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_MAIN))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btn_UpdateAdvanceDBTable.Location = New System.Drawing.Point(6, 60)
        Me.btn_UpdateAdvanceDBTable.Name = "btn_UpdateAdvanceDBTable"
        Me.btn_UpdateAdvanceDBTable.Size = New System.Drawing.Size(141, 20)
        Me.btn_UpdateAdvanceDBTable.TabIndex = 96
        Me.btn_UpdateAdvanceDBTable.Text = "Update"
        '
        'gb_BasicDataTable
        '
        Me.gb_BasicDataTable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb_BasicDataTable.BackColor = System.Drawing.Color.Transparent
        Me.gb_BasicDataTable.Controls.Add(Me.pb_LoadData_BTAddSymbolsData)
        Me.gb_BasicDataTable.Controls.Add(Me.pb_LoadData_BTAddSymbols)
        Me.gb_BasicDataTable.Controls.Add(Me.Label80)
        Me.gb_BasicDataTable.Controls.Add(Me.btn_BTAddSymbols)
        Me.gb_BasicDataTable.Controls.Add(Me.btn_BTAddSymbolsData)
        Me.gb_BasicDataTable.Controls.Add(Me.lbl_BTAddSymbolsDataMessage)
        Me.gb_BasicDataTable.Controls.Add(Me.Label81)
        Me.gb_BasicDataTable.Controls.Add(Me.lbl_BTAddSymbolsMessage)
        Me.gb_BasicDataTable.Controls.Add(Me.lbl_BTAddSymbolsSource)
        Me.gb_BasicDataTable.Controls.Add(Me.lbl_BTAddSymbolsDataSource)
        Me.gb_BasicDataTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb_BasicDataTable.ForeColor = System.Drawing.Color.Yellow
        Me.gb_BasicDataTable.Location = New System.Drawing.Point(-1, 0)
        Me.gb_BasicDataTable.Name = "gb_BasicDataTable"
        Me.gb_BasicDataTable.Size = New System.Drawing.Size(1356, 89)
        Me.gb_BasicDataTable.TabIndex = 26
        Me.gb_BasicDataTable.TabStop = False
        Me.gb_BasicDataTable.Text = "Basic Data Table"
        '
        'pb_LoadData_BTAddSymbolsData
        '
        Me.pb_LoadData_BTAddSymbolsData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb_LoadData_BTAddSymbolsData.ColorBackGround = System.Drawing.Color.Black
        Me.pb_LoadData_BTAddSymbolsData.ColorBarBorder = System.Drawing.Color.Lime
        Me.pb_LoadData_BTAddSymbolsData.ColorBarCenter = System.Drawing.Color.Lime
        Me.pb_LoadData_BTAddSymbolsData.ColorText = System.Drawing.Color.Red
        Me.pb_LoadData_BTAddSymbolsData.GradientStyle = Framework.Controls.GradientMode.Vertical
        Me.pb_LoadData_BTAddSymbolsData.Location = New System.Drawing.Point(1139, 60)
        Me.pb_LoadData_BTAddSymbolsData.Name = "pb_LoadData_BTAddSymbolsData"
        Me.pb_LoadData_BTAddSymbolsData.Position = 0
        Me.pb_LoadData_BTAddSymbolsData.PositionMax = 100
        Me.pb_LoadData_BTAddSymbolsData.PositionMin = 0
        Me.pb_LoadData_BTAddSymbolsData.Size = New System.Drawing.Size(211, 21)
        Me.pb_LoadData_BTAddSymbolsData.SteepDistance = CType(0, Byte)
        Me.pb_LoadData_BTAddSymbolsData.SteepWidth = CType(1, Byte)
        Me.pb_LoadData_BTAddSymbolsData.TabIndex = 108
        Me.pb_LoadData_BTAddSymbolsData.TextShadowAlpha = CType(0, Byte)
        '
        'pb_LoadData_BTAddSymbols
        '
        Me.pb_LoadData_BTAddSymbols.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb_LoadData_BTAddSymbols.ColorBackGround = System.Drawing.Color.Black
        Me.pb_LoadData_BTAddSymbols.ColorBarBorder = System.Drawing.Color.Lime
        Me.pb_LoadData_BTAddSymbols.ColorBarCenter = System.Drawing.Color.Lime
        Me.pb_LoadData_BTAddSymbols.ColorText = System.Drawing.Color.Red
        Me.pb_LoadData_BTAddSymbols.GradientStyle = Framework.Controls.GradientMode.Vertical
        Me.pb_LoadData_BTAddSymbols.Location = New System.Drawing.Point(1139, 36)
        Me.pb_LoadData_BTAddSymbols.Name = "pb_LoadData_BTAddSymbols"
        Me.pb_LoadData_BTAddSymbols.Position = 0
        Me.pb_LoadData_BTAddSymbols.PositionMax = 100
        Me.pb_LoadData_BTAddSymbols.PositionMin = 0
        Me.pb_LoadData_BTAddSymbols.Size = New System.Drawing.Size(211, 21)
        Me.pb_LoadData_BTAddSymbols.SteepDistance = CType(0, Byte)
        Me.pb_LoadData_BTAddSymbols.SteepWidth = CType(1, Byte)
        Me.pb_LoadData_BTAddSymbols.TabIndex = 107
        Me.pb_LoadData_BTAddSymbols.TextShadowAlpha = CType(0, Byte)
        '
        'Label80
        '
        Me.Label80.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.ForeColor = System.Drawing.Color.Yellow
        Me.Label80.Location = New System.Drawing.Point(149, 14)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(728, 21)
        Me.Label80.TabIndex = 35
        Me.Label80.Text = "Source"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_BTAddSymbols
        '
        Me.btn_BTAddSymbols.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_BTAddSymbols.BackgroundImage = CType(resources.GetObject("btn_BTAddSymbols.BackgroundImage"), System.Drawing.Image)
        Me.btn_BTAddSymbols.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_BTAddSymbols.GlowColor = System.Drawing.Color.Lime
        Me.btn_BTAddSymbols.Location = New System.Drawing.Point(6, 36)
        Me.btn_BTAddSymbols.Name = "btn_BTAddSymbols"
        Me.btn_BTAddSymbols.Size = New System.Drawing.Size(141, 20)
        Me.btn_BTAddSymbols.TabIndex = 94
        Me.btn_BTAddSymbols.Text = "Add Symbols"
        '
        'btn_BTAddSymbolsData
        '
        Me.btn_BTAddSymbolsData.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_BTAddSymbolsData.BackgroundImage = CType(resources.GetObject("btn_BTAddSymbolsData.BackgroundImage"), System.Drawing.Image)
        Me.btn_BTAddSymbolsData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_BTAddSymbolsData.GlowColor = System.Drawing.Color.Lime
        Me.btn_BTAddSymbolsData.Location = New System.Drawing.Point(6, 60)
        Me.btn_BTAddSymbolsData.Name = "btn_BTAddSymbolsData"
        Me.btn_BTAddSymbolsData.Size = New System.Drawing.Size(141, 20)
        Me.btn_BTAddSymbolsData.TabIndex = 92
        Me.btn_BTAddSymbolsData.Text = "Add Symbols && Data"
        '
        'lbl_BTAddSymbolsDataMessage
        '
        Me.lbl_BTAddSymbolsDataMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_BTAddSymbolsDataMessage.BackColor = System.Drawing.Color.Black
        Me.lbl_BTAddSymbolsDataMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_BTAddSymbolsDataMessage.ForeColor = System.Drawing.Color.Lime
        Me.lbl_BTAddSymbolsDataMessage.Location = New System.Drawing.Point(879, 60)
        Me.lbl_BTAddSymbolsDataMessage.Name = "lbl_BTAddSymbolsDataMessage"
        Me.lbl_BTAddSymbolsDataMessage.Size = New System.Drawing.Size(260, 21)
        Me.lbl_BTAddSymbolsDataMessage.TabIndex = 33
        Me.lbl_BTAddSymbolsDataMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label81
        '
        Me.Label81.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label81.ForeColor = System.Drawing.Color.Yellow
        Me.Label81.Location = New System.Drawing.Point(879, 14)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(471, 21)
        Me.Label81.TabIndex = 34
        Me.Label81.Text = "Status"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_BTAddSymbolsMessage
        '
        Me.lbl_BTAddSymbolsMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_BTAddSymbolsMessage.BackColor = System.Drawing.Color.Black
        Me.lbl_BTAddSymbolsMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_BTAddSymbolsMessage.ForeColor = System.Drawing.Color.Lime
        Me.lbl_BTAddSymbolsMessage.Location = New System.Drawing.Point(879, 36)
        Me.lbl_BTAddSymbolsMessage.Name = "lbl_BTAddSymbolsMessage"
        Me.lbl_BTAddSymbolsMessage.Size = New System.Drawing.Size(260, 21)
        Me.lbl_BTAddSymbolsMessage.TabIndex = 32
        Me.lbl_BTAddSymbolsMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_BTAddSymbolsSource
        '
        Me.lbl_BTAddSymbolsSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_BTAddSymbolsSource.BackColor = System.Drawing.Color.Black
        Me.lbl_BTAddSymbolsSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_BTAddSymbolsSource.ForeColor = System.Drawing.Color.Lime
        Me.lbl_BTAddSymbolsSource.Location = New System.Drawing.Point(149, 36)
        Me.lbl_BTAddSymbolsSource.Name = "lbl_BTAddSymbolsSource"
        Me.lbl_BTAddSymbolsSource.Size = New System.Drawing.Size(728, 21)
        Me.lbl_BTAddSymbolsSource.TabIndex = 23
        Me.lbl_BTAddSymbolsSource.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_BTAddSymbolsDataSource
        '
        Me.lbl_BTAddSymbolsDataSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_BTAddSymbolsDataSource.BackColor = System.Drawing.Color.Black
        Me.lbl_BTAddSymbolsDataSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_BTAddSymbolsDataSource.ForeColor = System.Drawing.Color.Lime
        Me.lbl_BTAddSymbolsDataSource.Location = New System.Drawing.Point(149, 60)
        Me.lbl_BTAddSymbolsDataSource.Name = "lbl_BTAddSymbolsDataSource"
        Me.lbl_BTAddSymbolsDataSource.Size = New System.Drawing.Size(728, 21)
        Me.lbl_BTAddSymbolsDataSource.TabIndex = 24
        Me.lbl_BTAddSymbolsDataSource.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb_MainDataTable
        '
        Me.gb_MainDataTable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb_MainDataTable.BackColor = System.Drawing.Color.Transparent
        Me.gb_MainDataTable.Controls.Add(Me.pb_LoadData_ATAddSymbols)
        Me.gb_MainDataTable.Controls.Add(Me.pb_LoadData_ATAddSymbolsData)
        Me.gb_MainDataTable.Controls.Add(Me.btn_ATAddSymbols)
        Me.gb_MainDataTable.Controls.Add(Me.btn_ATAddSymbolsData)
        Me.gb_MainDataTable.Controls.Add(Me.Label79)
        Me.gb_MainDataTable.Controls.Add(Me.Label55)
        Me.gb_MainDataTable.Controls.Add(Me.lbl_ATAddSymbolsDataMessage)
        Me.gb_MainDataTable.Controls.Add(Me.lbl_ATAddSymbolsMessage)
        Me.gb_MainDataTable.Controls.Add(Me.lbl_ATAddSymbolsSource)
        Me.gb_MainDataTable.Controls.Add(Me.lbl_ATAddSymbolsDataSource)
        Me.gb_MainDataTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb_MainDataTable.ForeColor = System.Drawing.Color.Yellow
        Me.gb_MainDataTable.Location = New System.Drawing.Point(-1, 92)
        Me.gb_MainDataTable.Name = "gb_MainDataTable"
        Me.gb_MainDataTable.Size = New System.Drawing.Size(1356, 89)
        Me.gb_MainDataTable.TabIndex = 25
        Me.gb_MainDataTable.TabStop = False
        Me.gb_MainDataTable.Text = "Advance Data Table"
        '
        'pb_LoadData_ATAddSymbols
        '
        Me.pb_LoadData_ATAddSymbols.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb_LoadData_ATAddSymbols.ColorBackGround = System.Drawing.Color.Black
        Me.pb_LoadData_ATAddSymbols.ColorBarBorder = System.Drawing.Color.Lime
        Me.pb_LoadData_ATAddSymbols.ColorBarCenter = System.Drawing.Color.Lime
        Me.pb_LoadData_ATAddSymbols.ColorText = System.Drawing.Color.Red
        Me.pb_LoadData_ATAddSymbols.GradientStyle = Framework.Controls.GradientMode.Vertical
        Me.pb_LoadData_ATAddSymbols.Location = New System.Drawing.Point(1139, 36)
        Me.pb_LoadData_ATAddSymbols.Name = "pb_LoadData_ATAddSymbols"
        Me.pb_LoadData_ATAddSymbols.Position = 0
        Me.pb_LoadData_ATAddSymbols.PositionMax = 100
        Me.pb_LoadData_ATAddSymbols.PositionMin = 0
        Me.pb_LoadData_ATAddSymbols.Size = New System.Drawing.Size(211, 21)
        Me.pb_LoadData_ATAddSymbols.SteepDistance = CType(0, Byte)
        Me.pb_LoadData_ATAddSymbols.SteepWidth = CType(1, Byte)
        Me.pb_LoadData_ATAddSymbols.TabIndex = 106
        Me.pb_LoadData_ATAddSymbols.TextShadowAlpha = CType(0, Byte)
        '
        'pb_LoadData_ATAddSymbolsData
        '
        Me.pb_LoadData_ATAddSymbolsData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb_LoadData_ATAddSymbolsData.ColorBackGround = System.Drawing.Color.Black
        Me.pb_LoadData_ATAddSymbolsData.ColorBarBorder = System.Drawing.Color.Lime
        Me.pb_LoadData_ATAddSymbolsData.ColorBarCenter = System.Drawing.Color.Lime
        Me.pb_LoadData_ATAddSymbolsData.ColorText = System.Drawing.Color.Red
        Me.pb_LoadData_ATAddSymbolsData.GradientStyle = Framework.Controls.GradientMode.Vertical
        Me.pb_LoadData_ATAddSymbolsData.Location = New System.Drawing.Point(1139, 60)
        Me.pb_LoadData_ATAddSymbolsData.Name = "pb_LoadData_ATAddSymbolsData"
        Me.pb_LoadData_ATAddSymbolsData.Position = 0
        Me.pb_LoadData_ATAddSymbolsData.PositionMax = 100
        Me.pb_LoadData_ATAddSymbolsData.PositionMin = 0
        Me.pb_LoadData_ATAddSymbolsData.Size = New System.Drawing.Size(211, 21)
        Me.pb_LoadData_ATAddSymbolsData.SteepDistance = CType(0, Byte)
        Me.pb_LoadData_ATAddSymbolsData.SteepWidth = CType(1, Byte)
        Me.pb_LoadData_ATAddSymbolsData.TabIndex = 105
        Me.pb_LoadData_ATAddSymbolsData.TextShadowAlpha = CType(0, Byte)
        '
        'btn_ATAddSymbols
        '
        Me.btn_ATAddSymbols.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_ATAddSymbols.BackgroundImage = CType(resources.GetObject("btn_ATAddSymbols.BackgroundImage"), System.Drawing.Image)
        Me.btn_ATAddSymbols.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_ATAddSymbols.GlowColor = System.Drawing.Color.Lime
        Me.btn_ATAddSymbols.Location = New System.Drawing.Point(6, 36)
        Me.btn_ATAddSymbols.Name = "btn_ATAddSymbols"
        Me.btn_ATAddSymbols.Size = New System.Drawing.Size(141, 20)
        Me.btn_ATAddSymbols.TabIndex = 95
        Me.btn_ATAddSymbols.Text = "Add Symbols"
        '
        'btn_ATAddSymbolsData
        '
        Me.btn_ATAddSymbolsData.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_ATAddSymbolsData.BackgroundImage = CType(resources.GetObject("btn_ATAddSymbolsData.BackgroundImage"), System.Drawing.Image)
        Me.btn_ATAddSymbolsData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_ATAddSymbolsData.GlowColor = System.Drawing.Color.Lime
        Me.btn_ATAddSymbolsData.Location = New System.Drawing.Point(6, 60)
        Me.btn_ATAddSymbolsData.Name = "btn_ATAddSymbolsData"
        Me.btn_ATAddSymbolsData.Size = New System.Drawing.Size(141, 20)
        Me.btn_ATAddSymbolsData.TabIndex = 93
        Me.btn_ATAddSymbolsData.Text = "Add Symbols && Data"
        '
        'Label79
        '
        Me.Label79.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.ForeColor = System.Drawing.Color.Yellow
        Me.Label79.Location = New System.Drawing.Point(149, 14)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(728, 21)
        Me.Label79.TabIndex = 33
        Me.Label79.Text = "Source"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.ForeColor = System.Drawing.Color.Yellow
        Me.Label55.Location = New System.Drawing.Point(879, 14)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(471, 21)
        Me.Label55.TabIndex = 32
        Me.Label55.Text = "Status"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ATAddSymbolsDataMessage
        '
        Me.lbl_ATAddSymbolsDataMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ATAddSymbolsDataMessage.BackColor = System.Drawing.Color.Black
        Me.lbl_ATAddSymbolsDataMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ATAddSymbolsDataMessage.ForeColor = System.Drawing.Color.Lime
        Me.lbl_ATAddSymbolsDataMessage.Location = New System.Drawing.Point(879, 60)
        Me.lbl_ATAddSymbolsDataMessage.Name = "lbl_ATAddSymbolsDataMessage"
        Me.lbl_ATAddSymbolsDataMessage.Size = New System.Drawing.Size(260, 21)
        Me.lbl_ATAddSymbolsDataMessage.TabIndex = 31
        Me.lbl_ATAddSymbolsDataMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ATAddSymbolsMessage
        '
        Me.lbl_ATAddSymbolsMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ATAddSymbolsMessage.BackColor = System.Drawing.Color.Black
        Me.lbl_ATAddSymbolsMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ATAddSymbolsMessage.ForeColor = System.Drawing.Color.Lime
        Me.lbl_ATAddSymbolsMessage.Location = New System.Drawing.Point(879, 36)
        Me.lbl_ATAddSymbolsMessage.Name = "lbl_ATAddSymbolsMessage"
        Me.lbl_ATAddSymbolsMessage.Size = New System.Drawing.Size(260, 21)
        Me.lbl_ATAddSymbolsMessage.TabIndex = 30
        Me.lbl_ATAddSymbolsMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ATAddSymbolsSource
        '
        Me.lbl_ATAddSymbolsSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ATAddSymbolsSource.BackColor = System.Drawing.Color.Black
        Me.lbl_ATAddSymbolsSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ATAddSymbolsSource.ForeColor = System.Drawing.Color.Lime
        Me.lbl_ATAddSymbolsSource.Location = New System.Drawing.Point(149, 36)
        Me.lbl_ATAddSymbolsSource.Name = "lbl_ATAddSymbolsSource"
        Me.lbl_ATAddSymbolsSource.Size = New System.Drawing.Size(728, 21)
        Me.lbl_ATAddSymbolsSource.TabIndex = 23
        Me.lbl_ATAddSymbolsSource.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ATAddSymbolsDataSource
        '
        Me.lbl_ATAddSymbolsDataSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ATAddSymbolsDataSource.BackColor = System.Drawing.Color.Black
        Me.lbl_ATAddSymbolsDataSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ATAddSymbolsDataSource.ForeColor = System.Drawing.Color.Lime
        Me.lbl_ATAddSymbolsDataSource.Location = New System.Drawing.Point(149, 60)
        Me.lbl_ATAddSymbolsDataSource.Name = "lbl_ATAddSymbolsDataSource"
        Me.lbl_ATAddSymbolsDataSource.Size = New System.Drawing.Size(728, 21)
        Me.lbl_ATAddSymbolsDataSource.TabIndex = 24
        Me.lbl_ATAddSymbolsDataSource.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tab_ManageMainData
        '
        Me.tab_ManageMainData.BackColor = System.Drawing.Color.Black
        Me.tab_ManageMainData.BackgroundImage = CType(resources.GetObject("tab_ManageMainData.BackgroundImage"), System.Drawing.Image)
        Me.tab_ManageMainData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tab_ManageMainData.Controls.Add(Me.Label2)
        Me.tab_ManageMainData.Controls.Add(Me.pb_Main_UpdateJob)
        Me.tab_ManageMainData.Controls.Add(Me.pb_Main_AddJob)
        Me.tab_ManageMainData.Controls.Add(Me.DGV_SingleView)
        Me.tab_ManageMainData.Controls.Add(Me.GroupBox4)
        Me.tab_ManageMainData.Controls.Add(Me.Label78)
        Me.tab_ManageMainData.Controls.Add(Me.GroupBox1)
        Me.tab_ManageMainData.Controls.Add(Me.Label77)
        Me.tab_ManageMainData.Controls.Add(Me.DGV_Main)
        Me.tab_ManageMainData.Location = New System.Drawing.Point(4, 22)
        Me.tab_ManageMainData.Name = "tab_ManageMainData"
        Me.tab_ManageMainData.Size = New System.Drawing.Size(1354, 552)
        Me.tab_ManageMainData.TabIndex = 6
        Me.tab_ManageMainData.Text = "Manage Main Data"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(642, 531)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 21)
        Me.Label2.TabIndex = 110
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pb_Main_UpdateJob
        '
        Me.pb_Main_UpdateJob.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb_Main_UpdateJob.ColorBackGround = System.Drawing.Color.Black
        Me.pb_Main_UpdateJob.ColorBarBorder = System.Drawing.Color.Lime
        Me.pb_Main_UpdateJob.ColorBarCenter = System.Drawing.Color.Lime
        Me.pb_Main_UpdateJob.ColorText = System.Drawing.Color.Red
        Me.pb_Main_UpdateJob.GradientStyle = Framework.Controls.GradientMode.Vertical
        Me.pb_Main_UpdateJob.Location = New System.Drawing.Point(822, 531)
        Me.pb_Main_UpdateJob.Name = "pb_Main_UpdateJob"
        Me.pb_Main_UpdateJob.Position = 0
        Me.pb_Main_UpdateJob.PositionMax = 100
        Me.pb_Main_UpdateJob.PositionMin = 0
        Me.pb_Main_UpdateJob.Size = New System.Drawing.Size(535, 21)
        Me.pb_Main_UpdateJob.SteepDistance = CType(0, Byte)
        Me.pb_Main_UpdateJob.SteepWidth = CType(1, Byte)
        Me.pb_Main_UpdateJob.TabIndex = 109
        Me.pb_Main_UpdateJob.TextShadowAlpha = CType(0, Byte)
        '
        'pb_Main_AddJob
        '
        Me.pb_Main_AddJob.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pb_Main_AddJob.ColorBackGround = System.Drawing.Color.Black
        Me.pb_Main_AddJob.ColorBarBorder = System.Drawing.Color.Lime
        Me.pb_Main_AddJob.ColorBarCenter = System.Drawing.Color.Lime
        Me.pb_Main_AddJob.ColorText = System.Drawing.Color.Red
        Me.pb_Main_AddJob.GradientStyle = Framework.Controls.GradientMode.Vertical
        Me.pb_Main_AddJob.Location = New System.Drawing.Point(66, 531)
        Me.pb_Main_AddJob.Name = "pb_Main_AddJob"
        Me.pb_Main_AddJob.Position = 0
        Me.pb_Main_AddJob.PositionMax = 100
        Me.pb_Main_AddJob.PositionMin = 0
        Me.pb_Main_AddJob.Size = New System.Drawing.Size(576, 21)
        Me.pb_Main_AddJob.SteepDistance = CType(0, Byte)
        Me.pb_Main_AddJob.SteepWidth = CType(1, Byte)
        Me.pb_Main_AddJob.TabIndex = 108
        Me.pb_Main_AddJob.TextShadowAlpha = CType(0, Byte)
        '
        'DGV_SingleView
        '
        Me.DGV_SingleView.AllowUserToAddRows = False
        Me.DGV_SingleView.AllowUserToDeleteRows = False
        Me.DGV_SingleView.AllowUserToOrderColumns = True
        Me.DGV_SingleView.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Lime
        Me.DGV_SingleView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_SingleView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_SingleView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGV_SingleView.BackgroundColor = System.Drawing.Color.Black
        Me.DGV_SingleView.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DGV_SingleView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_SingleView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_SingleView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_SingleView.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_SingleView.GridColor = System.Drawing.Color.White
        Me.DGV_SingleView.Location = New System.Drawing.Point(1055, 118)
        Me.DGV_SingleView.Name = "DGV_SingleView"
        Me.DGV_SingleView.ReadOnly = True
        Me.DGV_SingleView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_SingleView.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_SingleView.RowHeadersVisible = False
        Me.DGV_SingleView.RowHeadersWidth = 20
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Lime
        Me.DGV_SingleView.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_SingleView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_SingleView.Size = New System.Drawing.Size(303, 413)
        Me.DGV_SingleView.TabIndex = 97
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.btn_BTAdvClearCriteria)
        Me.GroupBox4.Controls.Add(Me.btn_SaveAdvanceSearch)
        Me.GroupBox4.Controls.Add(Me.btn_OpenAdvanceSearch)
        Me.GroupBox4.Controls.Add(Me.btn_AdvanceSearch)
        Me.GroupBox4.Controls.Add(Me.lbl_BTAdvQuery)
        Me.GroupBox4.Controls.Add(Me.rtxt_Search)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox4.Location = New System.Drawing.Point(796, 1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(558, 117)
        Me.GroupBox4.TabIndex = 96
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Advance Search"
        '
        'btn_BTAdvClearCriteria
        '
        Me.btn_BTAdvClearCriteria.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_BTAdvClearCriteria.BackgroundImage = CType(resources.GetObject("btn_BTAdvClearCriteria.BackgroundImage"), System.Drawing.Image)
        Me.btn_BTAdvClearCriteria.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_BTAdvClearCriteria.GlowColor = System.Drawing.Color.Lime
        Me.btn_BTAdvClearCriteria.Location = New System.Drawing.Point(465, 82)
        Me.btn_BTAdvClearCriteria.Name = "btn_BTAdvClearCriteria"
        Me.btn_BTAdvClearCriteria.Size = New System.Drawing.Size(85, 20)
        Me.btn_BTAdvClearCriteria.TabIndex = 97
        Me.btn_BTAdvClearCriteria.Text = "Clear Criteria"
        '
        'btn_SaveAdvanceSearch
        '
        Me.btn_SaveAdvanceSearch.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_SaveAdvanceSearch.BackgroundImage = CType(resources.GetObject("btn_SaveAdvanceSearch.BackgroundImage"), System.Drawing.Image)
        Me.btn_SaveAdvanceSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_SaveAdvanceSearch.GlowColor = System.Drawing.Color.Lime
        Me.btn_SaveAdvanceSearch.Location = New System.Drawing.Point(465, 60)
        Me.btn_SaveAdvanceSearch.Name = "btn_SaveAdvanceSearch"
        Me.btn_SaveAdvanceSearch.Size = New System.Drawing.Size(85, 20)
        Me.btn_SaveAdvanceSearch.TabIndex = 96
        Me.btn_SaveAdvanceSearch.Text = "Save Search"
        '
        'btn_OpenAdvanceSearch
        '
        Me.btn_OpenAdvanceSearch.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_OpenAdvanceSearch.BackgroundImage = CType(resources.GetObject("btn_OpenAdvanceSearch.BackgroundImage"), System.Drawing.Image)
        Me.btn_OpenAdvanceSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_OpenAdvanceSearch.GlowColor = System.Drawing.Color.Lime
        Me.btn_OpenAdvanceSearch.Location = New System.Drawing.Point(465, 38)
        Me.btn_OpenAdvanceSearch.Name = "btn_OpenAdvanceSearch"
        Me.btn_OpenAdvanceSearch.Size = New System.Drawing.Size(85, 20)
        Me.btn_OpenAdvanceSearch.TabIndex = 95
        Me.btn_OpenAdvanceSearch.Text = "Open Search"
        '
        'btn_AdvanceSearch
        '
        Me.btn_AdvanceSearch.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_AdvanceSearch.BackgroundImage = CType(resources.GetObject("btn_AdvanceSearch.BackgroundImage"), System.Drawing.Image)
        Me.btn_AdvanceSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_AdvanceSearch.GlowColor = System.Drawing.Color.Lime
        Me.btn_AdvanceSearch.Location = New System.Drawing.Point(465, 16)
        Me.btn_AdvanceSearch.Name = "btn_AdvanceSearch"
        Me.btn_AdvanceSearch.Size = New System.Drawing.Size(85, 20)
        Me.btn_AdvanceSearch.TabIndex = 94
        Me.btn_AdvanceSearch.Text = "Search"
        '
        'lbl_BTAdvQuery
        '
        Me.lbl_BTAdvQuery.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_BTAdvQuery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_BTAdvQuery.ForeColor = System.Drawing.Color.Lime
        Me.lbl_BTAdvQuery.Location = New System.Drawing.Point(6, 96)
        Me.lbl_BTAdvQuery.Name = "lbl_BTAdvQuery"
        Me.lbl_BTAdvQuery.Size = New System.Drawing.Size(455, 15)
        Me.lbl_BTAdvQuery.TabIndex = 61
        Me.lbl_BTAdvQuery.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rtxt_Search
        '
        Me.rtxt_Search.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtxt_Search.BackColor = System.Drawing.Color.White
        Me.rtxt_Search.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxt_Search.Location = New System.Drawing.Point(6, 14)
        Me.rtxt_Search.Name = "rtxt_Search"
        Me.rtxt_Search.Size = New System.Drawing.Size(455, 80)
        Me.rtxt_Search.TabIndex = 0
        Me.rtxt_Search.Text = ""
        '
        'Label78
        '
        Me.Label78.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label78.BackColor = System.Drawing.Color.Black
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label78.ForeColor = System.Drawing.Color.Yellow
        Me.Label78.Location = New System.Drawing.Point(755, 531)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(67, 21)
        Me.Label78.TabIndex = 90
        Me.Label78.Text = "Update Job:"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btn_ClearBasicDataCriteriaFields)
        Me.GroupBox1.Controls.Add(Me.btn_ShowAllBTData)
        Me.GroupBox1.Controls.Add(Me.btn_BasicSearch)
        Me.GroupBox1.Controls.Add(Me.cb_TableName)
        Me.GroupBox1.Controls.Add(Me.lbl_TableName)
        Me.GroupBox1.Controls.Add(Me.Label71)
        Me.GroupBox1.Controls.Add(Me.lbl_BTSQLCommandResult)
        Me.GroupBox1.Controls.Add(Me.Label76)
        Me.GroupBox1.Controls.Add(Me.Label63)
        Me.GroupBox1.Controls.Add(Me.Label75)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Controls.Add(Me.Label74)
        Me.GroupBox1.Controls.Add(Me.Label70)
        Me.GroupBox1.Controls.Add(Me.qt_attribute1)
        Me.GroupBox1.Controls.Add(Me.qt_attribute2)
        Me.GroupBox1.Controls.Add(Me.Label72)
        Me.GroupBox1.Controls.Add(Me.qt_attribute3)
        Me.GroupBox1.Controls.Add(Me.Label73)
        Me.GroupBox1.Controls.Add(Me.qt_operator1)
        Me.GroupBox1.Controls.Add(Me.qt_logic2)
        Me.GroupBox1.Controls.Add(Me.qt_value1)
        Me.GroupBox1.Controls.Add(Me.qt_value3)
        Me.GroupBox1.Controls.Add(Me.qt_logic1)
        Me.GroupBox1.Controls.Add(Me.qt_value2)
        Me.GroupBox1.Controls.Add(Me.qt_operator2)
        Me.GroupBox1.Controls.Add(Me.qt_operator3)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox1.Location = New System.Drawing.Point(0, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(793, 117)
        Me.GroupBox1.TabIndex = 89
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Basic Search"
        '
        'btn_ClearBasicDataCriteriaFields
        '
        Me.btn_ClearBasicDataCriteriaFields.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_ClearBasicDataCriteriaFields.BackgroundImage = CType(resources.GetObject("btn_ClearBasicDataCriteriaFields.BackgroundImage"), System.Drawing.Image)
        Me.btn_ClearBasicDataCriteriaFields.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_ClearBasicDataCriteriaFields.GlowColor = System.Drawing.Color.Lime
        Me.btn_ClearBasicDataCriteriaFields.Location = New System.Drawing.Point(701, 38)
        Me.btn_ClearBasicDataCriteriaFields.Name = "btn_ClearBasicDataCriteriaFields"
        Me.btn_ClearBasicDataCriteriaFields.Size = New System.Drawing.Size(85, 20)
        Me.btn_ClearBasicDataCriteriaFields.TabIndex = 93
        Me.btn_ClearBasicDataCriteriaFields.Text = "Clear Criteria"
        '
        'btn_ShowAllBTData
        '
        Me.btn_ShowAllBTData.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_ShowAllBTData.BackgroundImage = CType(resources.GetObject("btn_ShowAllBTData.BackgroundImage"), System.Drawing.Image)
        Me.btn_ShowAllBTData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_ShowAllBTData.GlowColor = System.Drawing.Color.Lime
        Me.btn_ShowAllBTData.Location = New System.Drawing.Point(6, 72)
        Me.btn_ShowAllBTData.Name = "btn_ShowAllBTData"
        Me.btn_ShowAllBTData.Size = New System.Drawing.Size(110, 20)
        Me.btn_ShowAllBTData.TabIndex = 92
        Me.btn_ShowAllBTData.Text = "Show All Data"
        '
        'btn_BasicSearch
        '
        Me.btn_BasicSearch.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_BasicSearch.BackgroundImage = CType(resources.GetObject("btn_BasicSearch.BackgroundImage"), System.Drawing.Image)
        Me.btn_BasicSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_BasicSearch.GlowColor = System.Drawing.Color.Lime
        Me.btn_BasicSearch.Location = New System.Drawing.Point(701, 16)
        Me.btn_BasicSearch.Name = "btn_BasicSearch"
        Me.btn_BasicSearch.Size = New System.Drawing.Size(85, 20)
        Me.btn_BasicSearch.TabIndex = 91
        Me.btn_BasicSearch.Text = "Search"
        '
        'cb_TableName
        '
        Me.cb_TableName.BackColor = System.Drawing.Color.White
        Me.cb_TableName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_TableName.ForeColor = System.Drawing.Color.Black
        Me.cb_TableName.FormattingEnabled = True
        Me.cb_TableName.Items.AddRange(New Object() {"ADVANCETABLE", "BASICTABLE"})
        Me.cb_TableName.Location = New System.Drawing.Point(6, 32)
        Me.cb_TableName.Name = "cb_TableName"
        Me.cb_TableName.Size = New System.Drawing.Size(110, 21)
        Me.cb_TableName.Sorted = True
        Me.cb_TableName.TabIndex = 90
        '
        'lbl_TableName
        '
        Me.lbl_TableName.BackColor = System.Drawing.Color.Gray
        Me.lbl_TableName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TableName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TableName.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_TableName.Location = New System.Drawing.Point(6, 16)
        Me.lbl_TableName.Name = "lbl_TableName"
        Me.lbl_TableName.Size = New System.Drawing.Size(110, 15)
        Me.lbl_TableName.TabIndex = 89
        Me.lbl_TableName.Text = "Data Source"
        Me.lbl_TableName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Gray
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Yellow
        Me.Label71.Location = New System.Drawing.Point(460, 16)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(189, 15)
        Me.Label71.TabIndex = 81
        Me.Label71.Text = "Value"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_BTSQLCommandResult
        '
        Me.lbl_BTSQLCommandResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_BTSQLCommandResult.ForeColor = System.Drawing.Color.Lime
        Me.lbl_BTSQLCommandResult.Location = New System.Drawing.Point(120, 96)
        Me.lbl_BTSQLCommandResult.Name = "lbl_BTSQLCommandResult"
        Me.lbl_BTSQLCommandResult.Size = New System.Drawing.Size(577, 15)
        Me.lbl_BTSQLCommandResult.TabIndex = 64
        Me.lbl_BTSQLCommandResult.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Gray
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Yellow
        Me.Label76.Location = New System.Drawing.Point(120, 31)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(62, 21)
        Me.Label76.TabIndex = 65
        Me.Label76.Text = "Criterion 1:"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Gray
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Yellow
        Me.Label63.Location = New System.Drawing.Point(648, 73)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(49, 21)
        Me.Label63.TabIndex = 84
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Gray
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Yellow
        Me.Label75.Location = New System.Drawing.Point(120, 52)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(62, 21)
        Me.Label75.TabIndex = 66
        Me.Label75.Text = "Criterion 2:"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Gray
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Yellow
        Me.Label69.Location = New System.Drawing.Point(120, 16)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(62, 15)
        Me.Label69.TabIndex = 83
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Gray
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Yellow
        Me.Label74.Location = New System.Drawing.Point(120, 73)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(62, 21)
        Me.Label74.TabIndex = 67
        Me.Label74.Text = "Criterion 3:"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Gray
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Yellow
        Me.Label70.Location = New System.Drawing.Point(648, 16)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(49, 15)
        Me.Label70.TabIndex = 82
        Me.Label70.Text = "Logic"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'qt_attribute1
        '
        Me.qt_attribute1.BackColor = System.Drawing.Color.White
        Me.qt_attribute1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qt_attribute1.ForeColor = System.Drawing.Color.Black
        Me.qt_attribute1.FormattingEnabled = True
        Me.qt_attribute1.Location = New System.Drawing.Point(181, 31)
        Me.qt_attribute1.MaxLength = 30
        Me.qt_attribute1.Name = "qt_attribute1"
        Me.qt_attribute1.Size = New System.Drawing.Size(173, 21)
        Me.qt_attribute1.Sorted = True
        Me.qt_attribute1.TabIndex = 68
        '
        'qt_attribute2
        '
        Me.qt_attribute2.BackColor = System.Drawing.Color.White
        Me.qt_attribute2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qt_attribute2.ForeColor = System.Drawing.Color.Black
        Me.qt_attribute2.FormattingEnabled = True
        Me.qt_attribute2.Location = New System.Drawing.Point(181, 52)
        Me.qt_attribute2.Name = "qt_attribute2"
        Me.qt_attribute2.Size = New System.Drawing.Size(173, 21)
        Me.qt_attribute2.Sorted = True
        Me.qt_attribute2.TabIndex = 69
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Gray
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Yellow
        Me.Label72.Location = New System.Drawing.Point(354, 16)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(106, 15)
        Me.Label72.TabIndex = 80
        Me.Label72.Text = "Operator"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'qt_attribute3
        '
        Me.qt_attribute3.BackColor = System.Drawing.Color.White
        Me.qt_attribute3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qt_attribute3.ForeColor = System.Drawing.Color.Black
        Me.qt_attribute3.FormattingEnabled = True
        Me.qt_attribute3.Location = New System.Drawing.Point(181, 73)
        Me.qt_attribute3.Name = "qt_attribute3"
        Me.qt_attribute3.Size = New System.Drawing.Size(173, 21)
        Me.qt_attribute3.Sorted = True
        Me.qt_attribute3.TabIndex = 70
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Gray
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Yellow
        Me.Label73.Location = New System.Drawing.Point(181, 16)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(173, 15)
        Me.Label73.TabIndex = 79
        Me.Label73.Text = "Attribute"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'qt_operator1
        '
        Me.qt_operator1.BackColor = System.Drawing.Color.White
        Me.qt_operator1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qt_operator1.ForeColor = System.Drawing.Color.Black
        Me.qt_operator1.FormattingEnabled = True
        Me.qt_operator1.Items.AddRange(New Object() {"", "<", "<=", "<>", "=", ">", ">=", "LIKE", "STARTS WITH"})
    End Sub

End Class
